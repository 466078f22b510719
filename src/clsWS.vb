' Fetches two tables from a web service, article listings and help-topic paths, and parses them
' into the array and hashtable the rest of the program reads. Each answer is accepted only when
' its first 32 characters equal the MD5 hex of the remainder. GetInternetData drives the sequence:
' it packs the version numbers into bytVersion, and each fetch sends a random key from lngGetKey
' that carries that byte. Articles are fetched first, and help topics only after articles succeed;
' either failure raises OnMessage. bytCheckKey reverses lngGetKey's bit rules to recover the
' version byte.
Imports System.Text
Imports System.Security.Cryptography
Imports CALDATO.modUtil
Imports CALDATO.modLog
Imports CALDATO.modTypes

Public Class clsWS

    ''' <summary>
    ''' Codes that callers pass to GetHelpURL; a code yields a path only if the server's help table
    ''' lists it in its first column.
    ''' </summary>
    Public Structure HelpTopicKey
        Public Const TargetWeeklyChange As String = "TWL"
        Public Const ProteinWeightRatio As String = "PWR"
        Public Const DailyHealthyFats As String = "DHF"
        Public Const BMI As String = "BMI"
        Public Const BEE As String = "BEE"
        Public Const TotalDailyEnergyExp As String = "TDEE"
        Public Const DailyCalorieTgt As String = "DCT"
        Public Const DailyWaterMinimum As String = "DWM"
        Public Const MinimumMealsDaily As String = "MMD"
        Public Const TargetWeight As String = "TW"
        Public Const DailyBreakdown As String = "DB"
        Public Const Carbs As String = "C"
        Public Const Protein As String = "P"
        Public Const Fats As String = "F"
        Public Const ActivityLevel As String = "AL"
        Public Const Fenredex As String = "Sb"
        Public Const ContactUs As String = "CU"
        Public Const How2 As String = "H2"
        Public Const StepbyStep As String = "Step"
        Private ignore As Boolean
    End Structure

    ''' <summary>
    ''' Base address of the site; every URL built by strBuildURL must fall under it.
    ''' </summary>
    Private ReadOnly Sb_WS As String = strD("214D33446E7F7F3F35367C2B275E3D5E2C5B22553A7E33272F")

    Public Event OnMessage(ByVal strMessage As String)
    Private objWebService As SBWS.SBWS
    ''' <summary>
    ''' Separator of the flat answer text: two count fields, then the cells row by row.
    ''' </summary>
    Dim strDelimiter As String = ";"
    ''' <summary>
    ''' Message raised through OnMessage when either fetch fails.
    ''' </summary>
    Dim strErrMsg As String _
       = strD("0857675D3A24353A2C2426782F502E573A4A675126223F3A" _
            & "6229332B6E5C2E513C4B3551307E7000272D22782F5D2912" _
            & "264D2F5126703926362420362B476D542C58334126352368" _
            & "2F202B78205C39122B5C67552231392423233E3D60")

    ''' <summary>
    ''' Maps a topic code to its path on the site; filled by blnSetHelpTopics.
    ''' </summary>
    Private colHelpTopics As Hashtable = New Hashtable
    ''' <summary>
    ''' Starts with one element so the offline text always has an index 0 to go into.
    ''' </summary>
    Private objWebSiteTopics(0) As WebSiteTopic
    ''' <summary>
    ''' Latest NewDate among the fetched articles, or MIN_DATE when there are none or the fetch
    ''' failed before any date was read.
    ''' </summary>
    Friend ReadOnly Property NewArticleDate() As Date
        Get
            Return datMaxDate
        End Get
    End Property
    ''' <summary>
    ''' Callers get the same array this class fills, so a later fetch that runs ReDim hands them a
    ''' new array.
    ''' </summary>
    Friend ReadOnly Property WebSiteTopics() As WebSiteTopic()
        Get
            Return objWebSiteTopics
        End Get
    End Property
    Friend ReadOnly Property HelpTopics() As Hashtable
        Get
            Return colHelpTopics
        End Get
    End Property

    ''' <summary>
    ''' Set by GetInternetData before any fetch, because both fetches embed it in the key.
    ''' </summary>
    Private bytVersion As Byte = 0
    Private datMaxDate As Date = MIN_DATE

    ''' <summary>
    ''' Redirects are not followed and a timeout is set, so an unreachable or redirecting server
    ''' fails the call, and the fetch methods catch that as a failure.
    ''' </summary>
    Public Sub New()
        objWebService = New SBWS.SBWS
        objWebService.AllowAutoRedirect = False
        objWebService.Timeout = 10000
    End Sub
    Private Function blnSetHelpTopics() As Boolean
        Dim strData As String
        Dim strHash As String
        Dim strStaticData As String
        Dim strLine() As String

        Dim intCols As Integer
        Dim intRows As Integer
        Dim intC As Integer
        Dim intR As Integer
        Dim intCount As Integer = 2
        Dim blnResult As Boolean = False
        Try

            ' Answer layout: 32 hex characters of hash, then "rows;cols;cell;cell;...".
            strData = objWebService.HelpTopics(lngGetKey(bytVersion))
            If strData.Length > 0 Then
                strHash = Mid(strData, 1, 32)
                strStaticData = Mid(strData, 33)
                ' ByteArrayToString emits uppercase hex and this comparison is case-sensitive, so
                ' the server's hash must be uppercase too.
                If strHash = strGetHash(strStaticData) Then
                    strLine = Split(strStaticData, strDelimiter)
                    ' The counts are last indexes, not sizes: the loops run 0 To intRows and 0 To
                    ' intCols. "1;1;A;x;B;y" gives two rows of two cells, A to x and B to y.
                    intRows = CInt(strLine(0))
                    intCols = CInt(strLine(1))
                    ' A new answer replaces the table, so a second fetch adds no repeated key.
                    colHelpTopics.Clear()
                    For intR = 0 To intRows
                        Dim strTopic As String
                        Dim strAddress As String
                        ' Columns past 1 are read past but not stored, so intCount stays in step
                        ' with the row layout.
                        For intC = 0 To intCols
                            If intC = 0 Then
                                strTopic = strLine(intCount)
                            ElseIf intC = 1 Then
                                strAddress = strLine(intCount)
                            End If
                            intCount += 1
                        Next
                        ' A duplicate topic code makes Add throw; the catch then returns False
                        ' with the table only partly filled.
                        colHelpTopics.Add(strTopic, strAddress)
                    Next
                    blnResult = True

                End If
            End If
        Catch ex As Exception
        End Try
        Return blnResult

    End Function
    ''' <summary>
    ''' A code missing from the table gives an empty path, so the result points at the base address.
    ''' </summary>
    Public Function GetHelpURL(ByVal strHelpTopic As String) As String
        Return strBuildURL(CStr(colHelpTopics(strHelpTopic)))
    End Function
    ''' <summary>
    ''' Joins a path to Sb_WS and returns the normalised absolute URL only if it still lies under
    ''' the base. A path that doesn't parse, or that resolves elsewhere such as through "../", gives
    ''' the bare Sb_WS instead.
    ''' </summary>
    Private Function strBuildURL(ByVal strPath As String) As String
        Dim strURL As String = Sb_WS & "/" & strPath
        Dim objBase As Uri = Nothing
        Dim objURL As Uri = Nothing
        If Not Uri.TryCreate(Sb_WS & "/", UriKind.Absolute, objBase) Then
            ' If the base itself isn't a valid absolute URI, the raw joined text is returned
            ' unchecked.
            Return strURL
        End If
        If Uri.TryCreate(strURL, UriKind.Absolute, objURL) AndAlso objBase.IsBaseOf(objURL) Then
            Return objURL.AbsoluteUri
        End If
        Return Sb_WS
    End Function
    ''' <summary>
    ''' Same answer layout and hash check as blnSetHelpTopics, with three used columns: description,
    ''' path and date. On any failure, element 0 holds an offline notice so callers still have one
    ''' entry to show.
    ''' </summary>
    Private Function blnSetWebSiteTopics() As Boolean
        Dim strData As String
        Dim strHash As String
        Dim strStaticData As String
        Dim strLine() As String

        Dim intCols As Integer
        Dim intRows As Integer
        Dim intC As Integer
        Dim intR As Integer
        Dim intCount As Integer = 2
        Dim blnResult As Boolean = False
        Try
            strData = objWebService.NewArticles(lngGetKey(bytVersion))
            If strData.Length > 0 Then
                strHash = Mid(strData, 1, 32)
                strStaticData = Mid(strData, 33)
                ' On a hash mismatch this falls through to the offline text below.
                If strHash = strGetHash(strStaticData) Then
                    strLine = Split(strStaticData, strDelimiter)
                    intRows = CInt(strLine(0))
                    intCols = CInt(strLine(1))
                    ' Replaces the whole array with intRows + 1 entries, dropping the previous
                    ' listing.
                    ReDim objWebSiteTopics(intRows)
                    ' Resets datMaxDate so the maximum covers only this answer's rows.
                    datMaxWSTDate("")
                    For intR = 0 To intRows
                        For intC = 0 To intCols
                            If intC = 0 Then
                                objWebSiteTopics(intR).Description = strLine(intCount)
                            ElseIf intC = 1 Then
                                ' Paths go through strBuildURL, so an article URL never points
                                ' outside the site.
                                objWebSiteTopics(intR).URL = strBuildURL(strLine(intCount))
                            ElseIf intC = 2 Then
                                objWebSiteTopics(intR).NewDate = strLine(intCount)
                                ' A date that Date.Parse rejects throws, and the catch below
                                ' replaces entry 0 with the offline notice and an empty URL.
                                datMaxWSTDate(objWebSiteTopics(intR).NewDate)
                            End If
                            intCount += 1
                        Next
                    Next
                    blnResult = True
                    ' This skips the offline text and goes straight to the Return.
                    Exit Try
                End If
            End If
            ' The webservice is unavailable offline
            objWebSiteTopics(0).Description = "Articles not available when offline."
            objWebSiteTopics(0).URL = Sb_WS
        Catch ex As Exception
            objWebSiteTopics(0).Description = "Articles not available when offline."
            objWebSiteTopics(0).URL = ""
        End Try
        Return blnResult
    End Function
    ''' <summary>
    ''' Keeps datMaxDate as the latest date seen; an empty string resets it to MIN_DATE instead of
    ''' parsing.
    ''' </summary>
    Private Function datMaxWSTDate(ByVal strDate As String) As Date
        Dim dtDate As Date
        If strDate.Length > 0 Then
            ' Parsing follows the current culture, so the server's date text must match the user's
            ' date format.
            dtDate = Date.Parse(strDate)
            If dtDate > datMaxDate Then
                datMaxDate = dtDate
            End If
        Else
            datMaxDate = MIN_DATE
        End If

    End Function
    Public Sub GetInternetData(ByVal intMajorVersionNum As Integer, ByVal intMinorVersionNum As Integer)

        Const cstrProcName As String = "clsArticles.GetInternetData"

        Try
            BeginProc(cstrProcName)
            ' Must come before either fetch, since both build their key from bytVersion.
            bytVersion = bytConvertVersion(intMajorVersionNum, intMinorVersionNum)
            ' The help fetch runs only after the article fetch succeeds, so a failed article fetch
            ' leaves the help table as it was.
            If Not blnSetWebSiteTopics() Then
                RaiseEvent OnMessage(strErrMsg)
            ElseIf Not blnSetHelpTopics() Then
                RaiseEvent OnMessage(strErrMsg)
            End If

            EndProc(cstrProcName)
        Catch excError As Exception
            ErrorMessage(cstrProcName, excError)
        End Try

    End Sub
    ''' <summary>
    ''' Hashes the ASCII bytes of the text with MD5 and returns 32 hex characters. Non-ASCII
    ''' characters encode as "?", so the server must hash the same bytes. If an error is caught, the
    ''' result is Nothing, and the hash check then fails.
    ''' </summary>
    Private Function strGetHash(ByVal strIn As String) As String

        Const cstrProcName As String = "clsArticles.strGetHash"

        Try
            BeginProc(cstrProcName)

            ' First convert the string to bytes
            Dim bytInput As Byte() = System.Text.Encoding.ASCII.GetBytes(strIn)

            ' Hash contents of this byte array
            Dim bytOutput As Byte() = New System.Security.Cryptography.MD5CryptoServiceProvider().ComputeHash(bytInput)

            ' Convert result back to string to display it
            strGetHash = ByteArrayToString(bytOutput)

            EndProc(cstrProcName)

        Catch excError As Exception
            ErrorMessage(cstrProcName, excError)
        End Try

    End Function

    Private Function ByteArrayToString(ByVal arrInput() As Byte) As String

        Const cstrProcName As String = "clsArticles.ByteArrayToString"

        Try

            BeginProc(cstrProcName)

            Dim objBuilder As New System.Text.StringBuilder(arrInput.Length)
            Dim intC As Integer
            For intC = 0 To arrInput.Length - 1
                ' "X2" gives two uppercase digits per byte, so a 16-byte MD5 becomes 32
                ' characters, matching the length split off the answer.
                objBuilder.Append(arrInput(intC).ToString("X2"))
            Next
            ByteArrayToString = objBuilder.ToString()

            EndProc(cstrProcName)

        Catch excError As Exception
            ErrorMessage(cstrProcName, excError)
        End Try


        Return ByteArrayToString

    End Function

    ''' <summary>
    ''' Builds an eight-byte key with the version in byte 1 and random values elsewhere. Later bytes
    ''' are cleared wherever earlier ones have certain bits set, so bytCheckKey can test the key by
    ''' the same rules.
    ''' </summary>
    Public Function lngGetKey(ByVal bytVer As Byte) As Long
        Const cstrProcName As String = "clsWS.lngGetKey"

        Try
            BeginProc(cstrProcName)

            Dim bytKey(7) As Integer
            Dim objRandom As Random

            bytKey(0) = 0
            bytKey(1) = 0
            bytKey(2) = 0
            bytKey(3) = 0
            bytKey(4) = 0
            bytKey(5) = 0
            bytKey(6) = 0
            bytKey(7) = 0
            objRandom = New Random
            ' Next(255) returns 0 to 254, so every part fits in one byte.
            bytKey(0) = objRandom.Next(255)
            bytKey(1) = bytVer
            bytKey(2) = objRandom.Next(255)
            bytKey(3) = objRandom.Next(255)
            bytKey(4) = objRandom.Next(255)
            bytKey(5) = objRandom.Next(255)
            bytKey(6) = objRandom.Next(255)
            bytKey(7) = objRandom.Next(255)
            ' 17 selects bits 0 and 4, and 68 selects bits 2 and 6. With byte 0 = 17 and byte 2 =
            ' 255, byte 2 becomes 255 And Not 17 = 238.
            bytKey(2) = bytKey(2) And Not (bytKey(0) And 17)
            bytKey(3) = bytKey(3) And Not (bytKey(1) And 17)
            bytKey(4) = bytKey(4) And Not (bytKey(0) And 68)
            bytKey(5) = bytKey(5) And Not (bytKey(1) And 68)
            ' Uses byte 2 after its own masking at the earlier line; bytCheckKey reads the stored
            ' byte, so this order keeps both sides in agreement.
            bytKey(6) = bytKey(6) And Not (bytKey(2) And 68)
            bytKey(7) = bytKey(7) And Not (bytKey(3) And 68)

            ' A byte 0 of 128 or more sets the sign bit, giving a negative Long. bytCheckKey masks
            ' each shifted value with 255, so the bytes still come back intact.
            lngGetKey = (CLng(bytKey(0)) << 56) _
                            Or (CLng(bytKey(1)) << 48) _
                            Or (CLng(bytKey(2)) << 40) _
                            Or (CLng(bytKey(3)) << 32) _
                            Or (CLng(bytKey(4)) << 24) _
                            Or (CLng(bytKey(5)) << 16) _
                            Or (CLng(bytKey(6)) << 8) _
                            Or (CLng(bytKey(7)))

            EndProc(cstrProcName)
        Catch excError As Exception
            ErrorMessage(cstrProcName, excError)
        End Try

    End Function
    Public Function bytCheckKey(ByVal lngKey As Long) As Byte
        Const cstrProcName As String = "clsWS.bytCheckKey"
        Try

            BeginProc(cstrProcName)

            Dim bytKey(7) As Byte


            bytKey(0) = 0
            bytKey(1) = 0
            bytKey(2) = 0
            bytKey(3) = 0
            bytKey(4) = 0
            bytKey(5) = 0
            bytKey(6) = 0
            bytKey(7) = 0

            bytKey(0) = CByte(((lngKey >> 56) And 255))
            bytKey(1) = CByte(((lngKey >> 48) And 255))
            bytKey(2) = CByte(((lngKey >> 40) And 255))
            bytKey(3) = CByte(((lngKey >> 32) And 255))
            bytKey(4) = CByte(((lngKey >> 24) And 255))
            bytKey(5) = CByte(((lngKey >> 16) And 255))
            bytKey(6) = CByte(((lngKey >> 8) And 255))
            bytKey(7) = CByte(((lngKey) And 255))


            ' Masking a valid byte again changes nothing, so each equality holds for any key from
            ' lngGetKey. For any other key, a clash in a masked bit returns 0.
            If bytKey(2) = (bytKey(2) And Not (bytKey(0) And 17)) _
                And bytKey(3) = (bytKey(3) And Not (bytKey(1) And 17)) _
                And bytKey(4) = (bytKey(4) And Not (bytKey(0) And 68)) _
                And bytKey(5) = (bytKey(5) And Not (bytKey(1) And 68)) _
                And bytKey(6) = (bytKey(6) And Not (bytKey(2) And 68)) _
                And bytKey(7) = (bytKey(7) And Not (bytKey(3) And 68)) Then
                bytCheckKey = bytKey(1)
            Else
                bytCheckKey = 0
            End If


            EndProc(cstrProcName)
        Catch excError As Exception
            ErrorMessage(cstrProcName, excError)
        End Try
    End Function
    Public Function bytConvertVersion(ByVal intMajor As Integer, ByVal intMinor As Integer) As Byte
        Const cstrProcName As String = "clsWS.bytConvertVersion"

        Try
            BeginProc(cstrProcName)
            ' Each part is reduced mod 15 to a nibble: major 2 and minor 3 give 2 << 4 Or 3 = 35.
            ' A part of 15 wraps to 0, and the largest result is 14 << 4 Or 14 = 238.
            bytConvertVersion = CByte((intMajor Mod 15) << 4 Or (intMinor Mod 15))
            EndProc(cstrProcName)
        Catch excError As Exception
            ErrorMessage(cstrProcName, excError)
        End Try

    End Function

End Class
