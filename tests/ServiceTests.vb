Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

''' <summary>
''' Articles, help links and the service key, against the SBWS stand-in started on a free port with
''' this test's own data, reached through a proxy setting as http_proxy does for a run.
''' </summary>
Public Class ServiceTests
    Implements IDisposable

    ''' <summary>
    ''' The default proxy is saved because StartService replaces it for the whole process.
    ''' </summary>
    Private ReadOnly objProxy As IWebProxy = WebRequest.DefaultWebProxy
    Private ReadOnly strDir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private objService As TcpListener
    ''' <summary>
    ''' Counts OnMessage events from every clsWS made in one test, which is why AssertOffline takes
    ''' a running total.
    ''' </summary>
    Private intMessages As Integer

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseForms()
        ' Stopping the listener frees the port and ends its accept loop.
        If objService IsNot Nothing Then objService.Stop()
        WebRequest.DefaultWebProxy = objProxy
        If Directory.Exists(strDir) Then Directory.Delete(strDir, True)
    End Sub

    Private Sub StartService(ByVal intNewestAgeDays As Integer)
        Directory.CreateDirectory(strDir)
        ' Each row is description;relative path;date in yyyy-MM-dd form, and the newest row is
        ' dated intNewestAgeDays before today.
        File.WriteAllLines(Path.Combine(strDir, "articles.txt"), { _
            "Older article;a/older.htm;" & Date.Today.AddDays(-30).ToString("yyyy-MM-dd"), _
            "Newest article;a/newest.htm;" & Date.Today.AddDays(-intNewestAgeDays).ToString("yyyy-MM-dd")})
        File.WriteAllLines(Path.Combine(strDir, "helptopics.txt"), {"BMI;h/bmi.htm", "Step;a/step.htm"})
        Dim intPort As Integer = intFreePort()
        objService = SBWSStub.modSBWSStub.StartServer(intPort, strDir)
        ' Sends clsWS's requests for the service host to the local listener instead.
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", intPort)
    End Sub

    Private Function objFetch(ByVal intMajor As Integer, ByVal intMinor As Integer) As clsWS
        Dim objWS As New clsWS
        AddHandler objWS.OnMessage, Sub(strMessage) intMessages += 1
        objWS.GetInternetData(intMajor, intMinor)
        Return objWS
    End Function

    <Fact>
    Public Sub ArticlesFillTheTopicsAndARecentOneShowsNew()
        ' An article dated today makes NewArticleDate today and shows lblNew.
        StartService(0)
        Dim objWS As clsWS = objFetch(1, 0)
        Assert.Equal(0, intMessages)
        Assert.Equal({"Older article", "Newest article"}, objWS.WebSiteTopics.Select(Function(t) t.Description))
        ' Only the endings are checked, because the URL is the base address followed by the row's
        ' relative path.
        Assert.EndsWith("/a/older.htm", objWS.WebSiteTopics(0).URL)
        Assert.EndsWith("/a/newest.htm", objWS.WebSiteTopics(1).URL)
        Assert.Equal(Date.Today, objWS.NewArticleDate)

        Dim frm As frmMain = frmShowMain()
        Assert.True(frm.lblNew.Visible)
        Assert.Equal({"Older article", "Newest article"}, frm.cboHelpTopics.Items.Cast(Of String))
        Assert.True(frm.llbStep.Visible)
        Assert.Equal("", frm.lblMessage.Text)
    End Sub

    <Fact>
    Public Sub AnArticleEightDaysOldLeavesNewHidden()
        ' At eight days old the newest article no longer counts as new, while both topics are
        ' still listed.
        StartService(8)
        Dim frm As frmMain = frmShowMain()
        Assert.Equal(2, frm.cboHelpTopics.Items.Count)
        Assert.False(frm.lblNew.Visible)
    End Sub

    <Fact>
    Public Sub HelpUrlsComeFromTheTableAndAnUnknownKeyGivesTheBase()
        StartService(0)
        Dim objWS As clsWS = objFetch(1, 0)
        ' A key with no row returns just the base, which the expected values are built from.
        Dim strBase As String = objWS.GetHelpURL("unknown key")
        Assert.Equal(strBase & "h/bmi.htm", objWS.GetHelpURL(clsWS.HelpTopicKey.BMI))
        Assert.Equal(strBase & "a/step.htm", objWS.GetHelpURL(clsWS.HelpTopicKey.StepbyStep))
        ' Fats has no row in helptopics.txt, so it also gets the base.
        Assert.Equal(strBase, objWS.GetHelpURL(clsWS.HelpTopicKey.Fats))
    End Sub

    <Fact>
    Public Sub RefusedKeyWrongHashOrNoServiceFallBackOffline()
        ' Version 0.0 gives key byte 0, which bytCheckKey refuses: the stand-in answers empty.
        StartService(0)
        ' The base is taken from a good answer first, because the offline cases must still compare
        ' against it.
        Dim strBase As String = objFetch(1, 0).GetHelpURL("")
        AssertOffline(objFetch(0, 0), 1, strBase, strBase)
        objService.Stop()

        objService = StartWrongHashService()
        AssertOffline(objFetch(1, 0), 2, strBase, strBase)
        objService.Stop()

        ' Nothing listens on the port any more.
        AssertOffline(objFetch(1, 0), 3, strBase, "/")
        Dim frm As frmMain = frmShowMain()
        Assert.False(frm.llbStep.Visible)
        Assert.True(frm.lblMessage.Visible)
        Assert.NotEqual("", frm.lblMessage.Text)
        Assert.Equal("Articles not available when offline.", frm.cboHelpTopics.Items.Cast(Of String).Single())
    End Sub

    ''' <summary>
    ''' An answer that arrived leaves the base address as the entry's URL, a failed call none.
    ''' </summary>
    Private Sub AssertOffline(ByVal objWS As clsWS, ByVal intMessagesSoFar As Integer, ByVal strBase As String, ByVal strURL As String)
        Assert.Equal(intMessagesSoFar, intMessages)
        Assert.Equal("Articles not available when offline.", objWS.WebSiteTopics.Single().Description)
        ' The "/" is appended because the entry's URL is the base without its trailing slash,
        ' while a failed call leaves it empty.
        Assert.Equal(strURL, objWS.WebSiteTopics(0).URL & "/")
        Assert.Equal(strBase, objWS.GetHelpURL(clsWS.HelpTopicKey.BMI))
    End Sub

    ''' <summary>
    ''' Answers one call on the proxy's port with data whose hash does not match it.
    ''' </summary>
    Private Function StartWrongHashService() As TcpListener
        ' Reuses the port the proxy still names, which the stopped server has just freed.
        Dim objListener As New TcpListener(IPAddress.Loopback, CType(WebRequest.DefaultWebProxy, WebProxy).Address.Port)
        objListener.Start()
        Dim objThread As New Thread( _
            Sub()
                Using objClient As TcpClient = objListener.AcceptTcpClient()
                    Dim objReader As New StreamReader(objClient.GetStream(), Encoding.ASCII)
                    Dim strLine As String = objReader.ReadLine()
                    Dim intLength As Integer
                    ' The headers are read up to the blank line, and then the body, so that the
                    ' client has finished sending before the answer goes back.
                    Do While strLine <> ""
                        If strLine.StartsWith("Content-Length:") Then intLength = CInt(strLine.Substring(15))
                        strLine = objReader.ReadLine()
                    Loop
                    objReader.ReadBlock(New Char(intLength - 1) {}, 0, intLength)
                    Dim bytAnswer As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & _
                        "Content-Type: text/xml; charset=utf-8" & vbCrLf & "Connection: close" & vbCrLf & vbCrLf & _
                        "<soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>" & _
                        "<NewArticlesResponse xmlns=""http://tempuri.org/SBServer/SBWS""><NewArticlesResult>" & _
                        New String("0"c, 32) & "0;2;A;a.htm;2026-01-01</NewArticlesResult></NewArticlesResponse></soap:Body></soap:Envelope>")
                    objClient.GetStream().Write(bytAnswer, 0, bytAnswer.Length)
                End Using
            End Sub)
        objThread.IsBackground = True
        objThread.Start()
        Return objListener
    End Function

    <Fact>
    Public Sub KeysCarryTheVersionAndAMaskedBitFails()
        Dim objWS As New clsWS
        Dim bytVersion As Byte = objWS.bytConvertVersion(1, 5)
        ' The result fits the major number in the high nibble and the minor number in the low one.
        Assert.Equal(CByte(&H15), bytVersion)
        For intTry As Integer = 1 To 100
            ' Each of the 100 keys made for the version must check back to that same version.
            Assert.Equal(bytVersion, objWS.bytCheckKey(objWS.lngGetKey(bytVersion)))
        Next
        ' Byte 0 has bit 0 set, so bit 0 of byte 2 must be clear.
        Assert.Equal(CByte(&H15), objWS.bytCheckKey(&H115000000000000L))
        ' This key differs from the one above by a single bit, and bytCheckKey refuses it by
        ' returning 0.
        Assert.Equal(CByte(0), objWS.bytCheckKey(&H115010000000000L))
    End Sub

End Class
