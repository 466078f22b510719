Imports System.Diagnostics
Imports System.IO

''' <summary>
''' The rules the jobs rest on: input ranges, unit conversion, the calculator's figures, the string
''' encoding, the temp folder and the debug log.
''' </summary>
Public Class RuleTests

    <Fact>
    Public Sub ValidationBoundsAreInclusive()
        Dim objV As New clsValidation
        ' Each pair checks both end values, which are accepted, and a value just outside each end,
        ' which is rejected.
        Assert.Equal({True, True, False, False}, {objV.ValidateAge(18), objV.ValidateAge(99), objV.ValidateAge(17), objV.ValidateAge(100)})
        Assert.Equal({True, True, False, False}, {objV.ValidateHeight(48), objV.ValidateHeight(250), objV.ValidateHeight(47.9), objV.ValidateHeight(250.1)})
        Assert.Equal({True, True, False, False}, {objV.ValidateWeight(35), objV.ValidateWeight(400), objV.ValidateWeight(34.9), objV.ValidateWeight(400.1)})
        Assert.Equal({True, True, False, False}, {objV.ValidateTargetWeeklyChange(-3), objV.ValidateTargetWeeklyChange(3), objV.ValidateTargetWeeklyChange(-3.1), objV.ValidateTargetWeeklyChange(3.1)})
        Assert.Equal({True, True, False, False}, {objV.ValidateProteinWeightRatio(0), objV.ValidateProteinWeightRatio(5), objV.ValidateProteinWeightRatio(-0.1), objV.ValidateProteinWeightRatio(5.1)})
        Assert.Equal({True, True, False, False}, {objV.ValidateDailyHealthyFats(0), objV.ValidateDailyHealthyFats(1), objV.ValidateDailyHealthyFats(-0.01), objV.ValidateDailyHealthyFats(1.01)})
        Assert.Equal({True, True, False, False}, {objV.ValidateDailyActivityLevel(1), objV.ValidateDailyActivityLevel(2), objV.ValidateDailyActivityLevel(0.99), objV.ValidateDailyActivityLevel(2.01)})
    End Sub

    <Fact>
    Public Sub FormatDataConvertsOnlyInMetric()
        ' The last argument is the number of decimal places compared. The figures are inches×2.54,
        ' pounds×0.4535924 and 132×0.02957 = 3.90324; the In units divide by the same factors.
        Assert.Equal(177.8F, sngFormatData(True, 70, UnitType.OutLength), 3)
        Assert.Equal(90.71848F, sngFormatData(True, 200, UnitType.OutWeight), 3)
        Assert.Equal(3.90324F, sngFormatData(True, 132, UnitType.OutLiquid), 4)
        Assert.Equal(70.0F, sngFormatData(True, 177.8, UnitType.InLength), 3)
        Assert.Equal(200.0F, sngFormatData(True, 90.71848, UnitType.InWeight), 3)
        Assert.Equal(132.0F, sngFormatData(True, 3.90324, UnitType.InLiquid), 3)
        ' A unit value outside the enum gives 0 rather than the input.
        Assert.Equal(0.0F, sngFormatData(True, 70, CType(7, UnitType)))
        ' When not metric, the value comes back unchanged for any unit.
        Assert.Equal(70.0F, sngFormatData(False, 70, UnitType.OutLength))
    End Sub

    ''' <summary>
    ''' BEE, TDEE and calorie target, then carb, protein and fat calories and grams.
    ''' </summary>
    Private Function intEnergyFigures(ByVal objSB As clsSB) As Integer()
        ' The order matches the expected arrays in CalculatorFiguresForMaleAndFemale.
        Return {objSB.BEE, objSB.TotalDailyEnergyExp, objSB.DailyCalorieTgt, objSB.DailyCarbCalories, objSB.DailyProteinCalories, objSB.DailyFatCalories, _
                objSB.DailyCarbGrams, objSB.DailyProteinGrams, objSB.DailyFatGrams}
    End Function

    <Fact>
    Public Sub CalculatorFiguresForMaleAndFemale()
        Dim objSB As New clsSB
        ' StartUp and then GetData load the same defaults the form shows, so the figures match
        ' FormTests.
        objSB.StartUp()
        objSB.GetData()
        Assert.Equal(28.7F, objSB.BMI, 2)
        Assert.Equal({1932, 2705, 2205, 964, 800, 441, 241, 200, 49}, intEnergyFigures(objSB))
        Assert.Equal(5, objSB.MinimumMealsDaily)
        Assert.Equal(132.0F, objSB.DailyWaterMinimum, 3)
        ' Seven levels fill the activity list, which is why FormTests can pick index 4.
        Assert.Equal(7, objSB.ActivityLevels.Length)

        ' Setting Female recalculates at once.
        objSB.Female = True
        ' For the female figures, protein stays at 800 cal (200 g), fats are 20% of 1831 (366 cal,
        ' 41 g), and carbs take the remaining 665 cal, which is 166 g.
        Assert.Equal({1665, 2331, 1831, 665, 800, 366, 166, 200, 41}, intEnergyFigures(objSB))
        Assert.Equal({133.0F, 149.0F, 144.0F, 163.0F, 158.0F, 180.0F}, _
                     {objSB.SmallFrameMinWeight, objSB.SmallFrameMaxWeight, objSB.MediumFrameMinWeight, objSB.MediumFrameMaxWeight, objSB.LargeFrameMinWeight, objSB.LargeFrameMaxWeight})
    End Sub

    <Fact>
    Public Sub EncodeWritesXorAsHexAndDecodeRestoresIt()
        ' Each character is XORed with the key and written as two upper-case hex digits: 0x41 xor
        ' 0x4B = 0x0A and 0x42 xor 0x4B = 0x09. The one-character key is reused for every
        ' character.
        Assert.Equal("0A09", strEncode("AB", "K"))
        Assert.Equal("Daily measures; 40 years", strDecode(strEncode("Daily measures; 40 years", "key"), "key"))
        ' An empty key gives an empty result rather than the plain text.
        Assert.Equal("", strEncode("AB", ""))
    End Sub

    <Fact>
    Public Sub TempFolderIsTempThenTmpThenTmpDir()
        ' The variables belong to the whole process, so they are saved here and restored in
        ' Finally for the other tests.
        Dim strSaved() As String = {Environment.GetEnvironmentVariable("TEMP"), Environment.GetEnvironmentVariable("TMP"), Environment.GetEnvironmentVariable("TMPDIR")}
        Try
            Environment.SetEnvironmentVariable("TEMP", "/t/temp")
            Environment.SetEnvironmentVariable("TMP", "/t/tmp")
            Environment.SetEnvironmentVariable("TMPDIR", "/t/tmpdir")
            Assert.Equal("/t/temp", strGetWinTempDir())
            ' Setting Nothing removes the variable, which exposes the next one in the order.
            Environment.SetEnvironmentVariable("TEMP", Nothing)
            Assert.Equal("/t/tmp", strGetWinTempDir())
            Environment.SetEnvironmentVariable("TMP", Nothing)
            Assert.Equal("/t/tmpdir", strGetWinTempDir())
        Finally
            Environment.SetEnvironmentVariable("TEMP", strSaved(0))
            Environment.SetEnvironmentVariable("TMP", strSaved(1))
            Environment.SetEnvironmentVariable("TMPDIR", strSaved(2))
        End Try
    End Sub

    ''' <summary>
    ''' Starts the program with the debug token and a level, as a user does, and waits for its log.
    ''' </summary>
    <Fact>
    Public Sub DebugTokenOnTheCommandLineWritesTheLogInTheTempFolder()
        Dim strDir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(strDir)
        ' Month and day are not zero-padded, so the name depends on how many digits they have.
        Dim strLog As String = Path.Combine(strDir, "SB_" & Date.Now.Year & Date.Now.Month & Date.Now.Day & ".log")
        Dim objStart As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CALDATO.exe") & """ " & modLog.DEBUG_TOKEN & " 1")
        objStart.UseShellExecute = False
        ' TEMP is redirected so the log is written into the private folder. MONO_IOMAP=all lets
        ' Mono resolve Windows-style paths case-insensitively and with backslashes.
        objStart.EnvironmentVariables("TEMP") = strDir
        objStart.EnvironmentVariables("MONO_IOMAP") = "all"
        Using objProc As Process = Process.Start(objStart)
            Try
                Dim datUntil As Date = Date.Now.AddSeconds(60)
                ' Polls for up to 60 seconds, and stops early if the program exits.
                Do Until File.Exists(strLog) OrElse objProc.HasExited OrElse Date.Now > datUntil
                    Threading.Thread.Sleep(100)
                Loop
                ' The extra half second gives the program time to write more than the first lines
                ' once the file exists.
                Threading.Thread.Sleep(500)
                Assert.Contains("modLog.LogInit", File.ReadAllText(strLog))
                Assert.Contains("LOG_DEBUG", File.ReadAllText(strLog))
            Finally
                ' The program keeps running after logging, so it is killed before its folder is
                ' deleted.
                If Not objProc.HasExited Then objProc.Kill()
                Directory.Delete(strDir, True)
            End Try
        End Using
    End Sub

End Class
