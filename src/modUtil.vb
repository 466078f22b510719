' Utility routines: locating the temp directory, building an unused temp file name, converting
' between English and metric units, and a reversible string encoding. strEncode XORs each
' character with the repeating key and then writes each result as two hex digits; strDecode undoes
' this in reverse order, turning hex back into characters and applying the same XOR, since XOR
' with the same key character cancels itself. strD decodes with the module-level key strK. Each
' routine traces through modLog, and on an exception it logs the error and returns whatever its
' result held at that point.
Option Explicit On 

Imports System.IO

Module modUtil
    Friend Function strGetWinTempDir() As String
        Dim strProcName As String
        strProcName = "modUntil.strGetWinTempDir"
        Try
            BeginProc(strProcName)

            ' Tries TEMP, then TMP, then TMPDIR, and falls back to the root of drive C when all of
            ' them are empty.
            strGetWinTempDir = Environment.GetEnvironmentVariable("TEMP")
            If String.IsNullOrEmpty(strGetWinTempDir) Then
                strGetWinTempDir = Environment.GetEnvironmentVariable("TMP")
            End If
            If String.IsNullOrEmpty(strGetWinTempDir) Then
                strGetWinTempDir = Environment.GetEnvironmentVariable("TMPDIR")
            End If
            If String.IsNullOrEmpty(strGetWinTempDir) Then
                strGetWinTempDir = "C:\"
            End If

            EndProc(strProcName)
        Catch er As Exception
            ErrorMessage(strProcName, er)
        End Try
    End Function

    Friend Function strGetTempFileName(ByVal strPath As String, ByVal strPre As String, ByVal strExt As String) As String
        Dim strProcName As String
        strProcName = "modUtil.strGetTempFileName"
        Try
            BeginProc(strProcName)

            Dim proc As Process = Process.GetCurrentProcess()
            Dim intPID As Integer = proc.Id
            Dim strFileName As String = ""
            Dim strNewF As String = ""
            ' Seeded from the current millisecond, 0 to 999.
            Dim objRan As New Random(DateTime.Now.Millisecond)
            Dim blnGoodName As Boolean = False
            While Not blnGoodName

                ' Check inputs
                If strPath.Length = 0 Then
                    ' Defaults are applied on the first pass only, because afterwards the
                    ' arguments are no longer empty; a Nothing argument throws on .Length, and the
                    ' Catch logs it and returns Nothing.
                    strPath = strGetWinTempDir()
                End If
                strFileName = strPath
                If Not strPath.EndsWith("\") Then
                    strFileName &= "\"
                End If

                If strPre.Length = 0 Then
                    strPre = "_T_"
                End If
                strNewF = strPre.Trim & "___"
                ' The prefix is padded or cut to exactly three characters: "ab" becomes "ab___"
                ' and then "ab_".
                strNewF = strNewF.Substring(0, 3)
                strFileName &= strNewF

                ' The process id is written in hex, e.g. 255 gives ".FF.".
                strNewF = "." & intPID.ToString("X") & "."
                strFileName &= strNewF

                ' Next(1048576) yields 0 to FFFFF, exactly the range of five hex digits; X5 pads,
                ' so 255 becomes "000FF".
                Dim intRand As Integer = objRan.Next(1048576)
                strNewF = intRand.ToString("X5")
                strFileName &= strNewF

                If strExt.Length = 0 Then
                    strExt = ".TMP"
                End If
                ' "log" becomes ".log"; path "C:\T", prefix "ab", PID 255 and random 255 give
                ' "C:\T\ab_.FF.000FF.log".
                If Not strExt.StartsWith(".") Then
                    strExt = "." & strExt
                End If
                strNewF = strExt
                strFileName &= strNewF

                ' An existing name sends the loop round again with a new random part; only
                ' existence is checked.
                If Not File.Exists(strFileName) Then
                    blnGoodName = True
                End If

            End While
            strGetTempFileName = strFileName

            EndProc(strProcName)
        Catch er As Exception
            ErrorMessage(strProcName, er)
        End Try
    End Function

    Public Function sngFormatData(ByVal blnMetric As Boolean, ByVal sngData As Single, ByVal enuFormat As UnitType) As Single
        Dim strProcName As String
        strProcName = "modUtil.sngFormatData"
        Try
            BeginProc(strProcName)

            ' Out* types multiply English values into metric (inch to cm 2.54, pound to kg
            ' 0.4535924, fluid ounce to litre 0.02957) and In* types divide back, e.g. 10 with
            ' OutLength gives 25.4. When blnMetric is False the value is returned unchanged.
            If blnMetric Then
                Select Case enuFormat
                    Case UnitType.OutLength
                        sngFormatData = sngData * 2.54
                    Case UnitType.OutWeight
                        sngFormatData = sngData * 0.4535924
                    Case UnitType.OutLiquid
                        sngFormatData = sngData * 0.02957
                    Case UnitType.InLength
                        sngFormatData = sngData * (1 / 2.54)
                    Case UnitType.InWeight
                        sngFormatData = sngData * (1 / 0.4535924)
                    Case UnitType.InLiquid
                        sngFormatData = sngData * (1 / 0.02957)
                End Select
            Else
                sngFormatData = sngData
            End If

            EndProc(strProcName)
        Catch er As Exception
            ErrorMessage(strProcName, er)
        End Try
    End Function

    Public Function strEncode(ByVal strData As String, ByVal strKey As String) As String
        Dim strProcName As String
        strProcName = "modUtil.strEncode"
        Try
            BeginProc(strProcName)

            Dim intcount As Integer
            Dim intASCI As Integer
            Dim intKASCI As Integer

            strEncode = ""

            For intcount = 1 To Len(strData)
                intASCI = Asc(Mid(strData, intcount, 1))

                ' Mid is 1-based and the key position wraps with Mod, so with a 16-character key,
                ' character 17 uses key character 1.
                intKASCI = Asc(Mid(strKey, ((intcount - 1) Mod strKey.Length) + 1, 1))

                ' XOR of the two character codes, e.g. 0x41 XOR 0x20 gives 0x61.
                strEncode &= Chr(intASCI Xor intKASCI)
            Next

            ' Each encoded character becomes two hex digits, so the output is twice as long as the
            ' input.
            strEncode = strConvertToHex(strEncode)

            EndProc(strProcName)
        Catch er As Exception
            ErrorMessage(strProcName, er)
        End Try
    End Function

    Public Function strDecode(ByVal strData As String, ByVal strKey As String) As String
        Dim strProcName As String
        strProcName = "modUtil.strDecode"
        Try
            BeginProc(strProcName)

            Dim intcount As Integer
            Dim intASCI As Integer
            Dim intKASCI As Integer

            ' Hex pairs must be turned back into characters before the XOR, which reverses the
            ' order used in strEncode.
            strData = strConvertFromHex(strData)

            strDecode = ""

            For intcount = 1 To Len(strData)
                intASCI = Asc(Mid(strData, intcount, 1))

                intKASCI = Asc(Mid(strKey, ((intcount - 1) Mod strKey.Length) + 1, 1))

                strDecode &= Chr(intASCI Xor intKASCI)
            Next

            EndProc(strProcName)
        Catch er As Exception
            ErrorMessage(strProcName, er)
        End Try
    End Function

    Private Function strConvertToHex(ByVal strBinary As String) As String
        Dim strProcName As String
        strProcName = "modUtil.strConvertToHex"
        Try
            BeginProc(strProcName)

            Dim intNowOn As Integer
            Dim intLength As Integer
            Dim strTemp As String
            Dim strTemp2 As String
            strTemp2 = ""

            intLength = Len(strBinary)

            For intNowOn = 1 To intLength
                strTemp = Hex(Asc(Mid(strBinary, intNowOn, 1)))
                ' Pads to two digits so that strConvertFromHex can read fixed pairs: 10 gives "A"
                ' and then "0A".
                strTemp = Right("00" & strTemp, 2)
                strTemp2 = strTemp2 & strTemp
            Next
            strConvertToHex = strTemp2

            EndProc(strProcName)
        Catch er As Exception
            ErrorMessage(strProcName, er)
        End Try
    End Function

    Private Function strConvertFromHex(ByVal strHex As String) As String
        Dim strProcName As String
        strProcName = "modUtil.strConvertFromHex"
        Try
            BeginProc(strProcName)

            Dim intNowOn As Integer
            Dim intLength As Integer
            Dim strTemp As String
            Dim strTemp2 As String
            strTemp2 = ""

            intLength = Len(strHex)

            For intNowOn = 1 To intLength Step 2
                ' Val parses each two-digit pair as hex, e.g. "0A" gives 10; with an odd length,
                ' the last single digit is parsed on its own.
                strTemp = Chr(Val("&H" & Mid(strHex, intNowOn, 2)))
                strTemp2 = strTemp2 & strTemp
            Next
            strConvertFromHex = strTemp2

            EndProc(strProcName)
        Catch er As Exception
            ErrorMessage(strProcName, er)
        End Try
    End Function

    Friend Function strD(ByVal strT As String) As String
        ' Decodes a hex string from strEncode using the module key strK.
        strD = strDecode(strT, strK)
    End Function

End Module
