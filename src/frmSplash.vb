' Shows a splash window that stays up until two conditions both hold: a minimum display time has
' passed and the caller has reported that start-up is finished. SplashUp shows the form and starts
' the timer. The timer tick and SplashDown each set their own flag and then call SplashClose,
' which hides the form only once both flags are set, so whichever event comes second does the
' hiding. On load the form takes its background images from embedded bitmaps and shows the version
' text.
Option Strict On
Option Explicit On 

Public Class frmSplash

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Both bitmaps are read from embedded manifest resources when the form object is constructed,
    ''' before the Load event uses them.
    ''' </summary>
    Private objNameBMP As System.Drawing.Bitmap = New System.Drawing.Bitmap( _
                   System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("CALDATO.Name3B.bmp"))
    Private objAboutBMP As System.Drawing.Bitmap = New System.Drawing.Bitmap( _
                   System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("CALDATO.About4B.bmp"))

    ''' <summary>
    ''' Minimum time on screen in milliseconds, used as the timer interval; being a Short it cannot
    ''' exceed 32767.
    ''' </summary>
    Private shtMinShowMiliSec As Short = 3000
    ''' <summary>
    ''' Set by the timer tick; SplashClose needs this and blnAfterApplOK both True before hiding.
    ''' </summary>
    Private blnAfterMinShow As Boolean = False
    Private blnAfterApplOK As Boolean = False

    Public Sub SplashUp()
        Dim strProcName As String
        strProcName = "frmSplash.SplashUp"
        Try
            BeginProc(strProcName)

            Me.Show()
            ' Lets the form paint now, before the caller carries on with start-up work on the same
            ' thread.
            System.Windows.Forms.Application.DoEvents()
            tmrMinSplash.Interval = shtMinShowMiliSec
            tmrMinSplash.Enabled = True

            EndProc(strProcName)
        Catch er As Exception
            ErrorMessage(strProcName, er)
        End Try
    End Sub

    Public Sub SplashDown()
        Dim strProcName As String
        strProcName = "frmSplash.SplashDown"
        Try
            BeginProc(strProcName)

            ' Marks the application side as ready; if the minimum time has not yet passed, the
            ' later timer tick does the hiding instead.
            blnAfterApplOK = True
            SplashClose()

            EndProc(strProcName)
        Catch er As Exception
            ErrorMessage(strProcName, er)
        End Try

    End Sub

    Private Sub SplashClose()
        Dim strProcName As String
        strProcName = "frmSplash.SplashClose"
        Try
            BeginProc(strProcName)

            If blnAfterMinShow And blnAfterApplOK Then
                Me.Hide()
                System.Windows.Forms.Application.DoEvents()
            End If

            EndProc(strProcName)
        Catch er As Exception
            ErrorMessage(strProcName, er)
        End Try
    End Sub

    Private Sub tmrMinSplash_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrMinSplash.Tick
        Dim strProcName As String
        strProcName = "frmSplash.tmrMinSplash_Tick"
        Try
            BeginProc(strProcName)

            ' Disabled first so the tick runs only once.
            tmrMinSplash.Enabled = False
            blnAfterMinShow = True
            SplashClose()

            EndProc(strProcName)
        Catch er As Exception
            ErrorMessage(strProcName, er)
        End Try
    End Sub

    Private Sub frmSplash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strProcName As String
        strProcName = "frmSplash.frmSplash_Load"
        Try
            BeginProc(strProcName)

            Me.pnlName.BackgroundImage = objNameBMP
            Me.pnlAbout.BackgroundImage = objAboutBMP
            ' The about image's pixel at (1,1) becomes the form colour and the transparency key,
            ' so form areas painted in that colour show through.
            Me.BackColor = objAboutBMP.GetPixel(1, 1)
            Me.TransparencyKey = Me.BackColor

            Me.lblVersion.Text = strVersion

            EndProc(strProcName)
        Catch er As Exception
            ErrorMessage(strProcName, er)
        End Try
    End Sub

End Class
