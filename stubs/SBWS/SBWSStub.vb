' Stand-in for the SBWS SOAP web service that src/SBWS/SBWS.vb calls and that can't be had here.
' It answers NewArticles(Key) and HelpTopics(Key) over HTTP on 127.0.0.1 as SOAP 1.1
' document/literal, from the data files in a folder, and checks each Key with the program's own
' clsWS.bytCheckKey.
' Run: mono SBWSStub.exe <port> <data folder>
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Text
Imports System.Threading
Imports System.Xml
Imports CALDATO

Public Module modSBWSStub

    Private Const SOAP_NS As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Private Const SBWS_NS As String = "http://tempuri.org/SBServer/SBWS"

    Sub Main(ByVal args() As String)
        StartServer(CInt(args(0)), args(1))
        Console.WriteLine("SBWS stand-in listening on 127.0.0.1:" & args(0))
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''' <summary>
    ''' Serves one request a connection on a background thread until the returned listener is
    ''' stopped. A plain TCP listener: a proxied request names the service's own host, which Mono's
    ''' HttpListener refuses unless it listens on every address.
    ''' </summary>
    Public Function StartServer(ByVal intPort As Integer, ByVal strDataDir As String) As TcpListener
        Dim objListener As New TcpListener(IPAddress.Loopback, intPort)
        objListener.Start()
        Dim objThread As New Thread(Sub() Serve(objListener, strDataDir))
        objThread.IsBackground = True
        objThread.Start()
        Return objListener
    End Function

    Private Sub Serve(ByVal objListener As TcpListener, ByVal strDataDir As String)
        Do
            Dim objClient As TcpClient
            Try
                objClient = objListener.AcceptTcpClient()
            Catch
                Exit Do
            End Try
            Try
                Answer(objClient.GetStream(), strDataDir)
            Catch
            End Try
            objClient.Close()
        Loop
    End Sub

    ''' <summary>
    ''' Reads the call's name and Key from the SOAP body. The result is empty for a key that
    ''' bytCheckKey refuses.
    ''' </summary>
    Private Sub Answer(ByVal objStream As NetworkStream, ByVal strDataDir As String)
        Dim intLength As Integer = 0
        Dim strLine As String = strReadLine(objStream)
        Do
            strLine = strReadLine(objStream)
            If strLine.Length = 0 Then Exit Do
            If strLine.StartsWith("Content-Length:", StringComparison.OrdinalIgnoreCase) Then
                intLength = CInt(strLine.Substring(15).Trim)
            ElseIf strLine.StartsWith("Expect:", StringComparison.OrdinalIgnoreCase) Then
                Send(objStream, "100 Continue", Nothing)
            End If
        Loop
        Dim bytRequest(intLength - 1) As Byte
        Dim intRead As Integer = 0
        While intRead < intLength
            intRead += objStream.Read(bytRequest, intRead, intLength - intRead)
        End While
        Dim objDoc As New XmlDocument
        objDoc.Load(New MemoryStream(bytRequest))
        Dim objCall As XmlNode = objDoc.DocumentElement("Body", SOAP_NS).FirstChild
        Dim strFile As String
        Dim strMethod As String = objCall.LocalName
        Select Case strMethod
            Case "NewArticles"
                strFile = "articles.txt"
            Case "HelpTopics"
                strFile = "helptopics.txt"
            Case Else
                Send(objStream, "404 Not Found", New Byte() {})
                Return
        End Select
        Dim strResult As String = ""
        If New clsWS().bytCheckKey(CLng(objCall("Key", SBWS_NS).InnerText)) <> 0 Then
            strResult = strPack(File.ReadAllLines(Path.Combine(strDataDir, strFile)))
        End If
        Send(objStream, "200 OK", Encoding.UTF8.GetBytes( _
            "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""" & SOAP_NS & """><soap:Body>" & _
            "<" & strMethod & "Response xmlns=""" & SBWS_NS & """><" & strMethod & "Result>" & _
            System.Security.SecurityElement.Escape(strResult) & _
            "</" & strMethod & "Result></" & strMethod & "Response></soap:Body></soap:Envelope>"))
    End Sub

    ''' <summary>
    ''' Writes a status line, and with a body its headers and the body.
    ''' </summary>
    Private Sub Send(ByVal objStream As NetworkStream, ByVal strStatus As String, ByVal bytBody As Byte())
        Dim strHead As String = "HTTP/1.1 " & strStatus & vbCrLf
        If bytBody IsNot Nothing Then
            strHead &= "Content-Type: text/xml; charset=utf-8" & vbCrLf & "Content-Length: " & bytBody.Length & _
                vbCrLf & "Connection: close" & vbCrLf
        End If
        Dim bytHead As Byte() = Encoding.ASCII.GetBytes(strHead & vbCrLf)
        objStream.Write(bytHead, 0, bytHead.Length)
        If bytBody IsNot Nothing Then objStream.Write(bytBody, 0, bytBody.Length)
    End Sub

    Private Function strReadLine(ByVal objStream As NetworkStream) As String
        Dim objLine As New StringBuilder
        Dim intByte As Integer = objStream.ReadByte()
        While intByte >= 0 AndAlso intByte <> 10
            If intByte <> 13 Then objLine.Append(ChrW(intByte))
            intByte = objStream.ReadByte()
        End While
        Return objLine.ToString
    End Function

    ''' <summary>
    ''' "last row index;last column index;" then the fields joined by ";", behind the upper-case hex
    ''' MD5 of that data's ASCII bytes, as clsWS parses it.
    ''' </summary>
    Private Function strPack(ByVal strLines() As String) As String
        Dim colRows As New List(Of String)
        For Each strLine As String In strLines
            If strLine.Trim.Length > 0 Then colRows.Add(strLine.Trim)
        Next
        Dim strData As String = (colRows.Count - 1) & ";" & (colRows(0).Split(";"c).Length - 1) & ";" & _
            String.Join(";", colRows)
        Dim objHash As New StringBuilder
        For Each bytHash As Byte In MD5.Create().ComputeHash(Encoding.ASCII.GetBytes(strData))
            objHash.Append(bytHash.ToString("X2"))
        Next
        Return objHash.ToString & strData
    End Function

End Module
