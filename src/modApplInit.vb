' Entry point of the program: reads the command line, may switch logging on, then shows the main
' form modally, and Main ends once that form closes.
Option Explicit On 

Module modApplInit

    Private frmM As New frmMain

    <STAThread()> _
    Friend Sub Main()
        Dim strProcName As String
        strProcName = "modApplInit.Main"
        Try
            BeginProc(strProcName)

            Try

                Dim strCommand As String
                ' Logging starts only when the first space-separated word equals DEBUG_TOKEN; the
                ' level is LOG_DEBUG unless a second word gives one.
                strCommand = Command()
                If strCommand.Length > 0 Then
                    Dim enuLevel As LogLevel = LogLevel.LOG_DEBUG
                    Dim strCommands() As String
                    strCommands = strCommand.Split(" ".ToCharArray)
                    If strCommands(0) = DEBUG_TOKEN Then
                        If strCommands.Length > 1 Then
                            ' The word is converted to its number, e.g. "2" gives LOG_INFO; a word
                            ' that is not a number throws, and the inner Catch leaves logging off.
                            enuLevel = strCommands(1)
                        End If
                        LogInit(enuLevel)
                    End If


                End If
            Catch
                ' Do nothing on this error
            End Try

            frmM.StartPosition = FormStartPosition.CenterScreen
            ' Blocks here until the main form is closed.
            frmM.ShowDialog()

            EndProc(strProcName)
        Catch er As Exception
            ErrorMessage(strProcName, er)
        End Try
    End Sub

End Module
