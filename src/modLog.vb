' Writes timestamped trace lines to a log file in the temp directory. The level starts at
' LOG_NONE, so nothing is written until LogInit sets both the level and the file name. BeginProc
' and EndProc write only at exactly LOG_DEBUG, while ErrorMessage and LogMessage write at any
' level above none. Each line opens the file for append, writes, and closes it again, so no handle
' stays open between calls. Every entry point swallows its own exceptions, so a logging failure
' never reaches the caller.
Option Explicit On 

Imports System.IO

Module modLog

    Private swLogFile As StreamWriter

#Region "Module declarations"
    Private enuLogLevel As LogLevel = LogLevel.LOG_NONE

    ''' <summary>
    ''' Stays empty until LogInit; while empty, blnLogOpen does not open anything and nothing is
    ''' written.
    ''' </summary>
    Private strLogName As String = ""
    Private blnLogInitted As Boolean = False

    ''' <summary>
    ''' One buffer shared by every writer in the module.
    ''' </summary>
    Private strMessage As String = ""

    ''' <summary>
    ''' Values are powers of two but are compared with = and &gt;, not combined as flags.
    ''' </summary>
    Friend Enum LogLevel
        LOG_NONE = 0
        LOG_DEBUG = 1
        LOG_INFO = 2
        LOG_WARN = 4
        LOG_ERROR = 8
        LOG_FATAL = 16
    End Enum

    Friend ReadOnly DEBUG_TOKEN As String = strD("2D5C2541330F3C2D34243E")
#End Region


    Friend Sub BeginProc(ByVal strName As String)
        Try
            ' Equality, not a threshold: at LOG_INFO (2) or higher, entry and exit lines are
            ' skipped.
            If enuLogLevel = LogLevel.LOG_DEBUG Then
                strMessage = strNameDateTime(strName) & "Begin"
                blnWriteLog(strMessage)
            End If

        Catch er As Exception

        End Try

    End Sub

    Friend Sub EndProc(ByVal strName As String)
        Try
            If enuLogLevel = LogLevel.LOG_DEBUG Then
                strMessage = strNameDateTime(strName) & "End"
                blnWriteLog(strMessage)
            End If

        Catch er As Exception

        End Try
    End Sub

    Friend Sub ErrorMessage(ByVal strProcName As String, ByVal clsE As Exception)
        Try
            ' Any level other than LOG_NONE writes errors.
            If enuLogLevel > LogLevel.LOG_NONE Then
                strMessage = strNameDateTime(strProcName) & "ERROR! " & clsE.Message
                blnWriteLog(strMessage)
            End If

        Catch er As Exception
            'Can't do much
        End Try

    End Sub

    Friend Sub LogMessage(ByVal strProcName As String, ByVal strText As String)
        Try
            If enuLogLevel > LogLevel.LOG_NONE Then
                strMessage = strNameDateTime(strProcName) & strText
                blnWriteLog(strMessage)
            End If

        Catch er As Exception
            'Can't do much
        End Try
    End Sub

    Friend Sub LogInit(ByVal enuLevel As LogLevel)

        Dim dteNow As Date
        Dim strDate As String
        Dim strProcName As String

        Try
            strProcName = "modLog.LogInit"
            dteNow = Date.Now
            ' Parts are not zero-padded, so month 3 and day 7 contribute "37" after the year.
            strDate = dteNow.Year.ToString & dteNow.Month.ToString & dteNow.Day.ToString

            enuLogLevel = enuLevel
            ' Gives a name of the form <temp>\SB_<year><month><day>.log, so each day gets its own
            ' file.
            strLogName = strGetWinTempDir() & "\SB_" & strDate & ".log"

            ' Written after the level is set, so it is recorded at any level except LOG_NONE.
            LogMessage(strProcName, "Logging system intiialized at level " & System.Enum.GetName(GetType(LogLevel), enuLogLevel))

        Catch er As Exception
            ' Can't do anything about it anyway
        End Try
    End Sub


    Private Function blnLogOpen() As Boolean
        Try
            If strLogName.Length > 0 Then
                ' AppendText creates the file if it does not exist and otherwise adds to its end.
                swLogFile = File.AppendText(strLogName)
                blnLogOpen = True
            Else
                blnLogOpen = False
            End If
        Catch e As Exception
            blnLogOpen = False
        End Try
    End Function

    Private Function blnLogClose() As Boolean
        Try
            swLogFile.Close()
            swLogFile = Nothing
            blnLogClose = True
        Catch e As Exception
            blnLogClose = False
        End Try
    End Function

    ''' <summary>
    ''' Returns True only after a successful open and write; when the file name is empty it returns
    ''' the default False.
    ''' </summary>
    Private Function blnWriteLog(ByVal strText As String) As Boolean
        Try
            If blnLogOpen() Then
                swLogFile.WriteLine(strText)
                blnLogClose()
                blnWriteLog = True
            End If
        Catch e As Exception
            blnWriteLog = False
        End Try
    End Function

    Private Function strNameDateTime(ByVal strName As String) As String
        Try
            ' The date and time text follow the current culture's short formats and change with
            ' regional settings.
            strNameDateTime = "[" & strName & ":" & _
                        Date.Now.ToShortDateString & " " & _
                        Date.Now.ToShortTimeString & "] "
        Catch e As Exception
            ' Can't do anything about it either
        End Try
    End Function

End Module
