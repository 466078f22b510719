'************************************************************************************************************************************
' Module Name      : Daily Measure Calculator
'
' Version Number   : 1.0
'
' Responsibilities : A simple form based calculator for determining daily weight management measures based on science and medicine.
'
'
' Created          : 12/07/2003
'
'************************************************************************************************************************************
Option Strict On
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports Microsoft.VisualBasic
Imports System.Math
Imports CALDATO.clsSB

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#Region " Auto Generated Windows Form Designer Stuff "

#End Region

    ''' <summary>
    ''' Runs MyBase.New first, as a VB constructor requires, then InitializeComponent to build and
    ''' lay out the controls. Field initializers such as the splash form, bitmaps and tooltips run
    ''' between these two calls, so if any of them throws, the form fails before any control exists.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' When disposing is True, the call comes from Dispose and managed members may be released. On
    ''' the finalizer path it is False, and only the base class cleanup runs.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso short-circuits, so components is never dereferenced when the designer created no
        ' container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Called on both paths and last, so the base Form releases its window handle and child
        ' controls after this class's own cleanup.
        MyBase.Dispose(disposing)
    End Sub

    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes the designer controls visible to other code in the assembly. WithEvents lets
    ''' methods bind to their events with Handles clauses, and those bindings move with the field if
    ''' a control is reassigned.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents llbContact As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlName As System.Windows.Forms.Panel
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents lblAdditionalTopics As System.Windows.Forms.Label
    Friend WithEvents llbHowTo As System.Windows.Forms.LinkLabel
    Friend WithEvents cboHelpTopics As System.Windows.Forms.ComboBox
    Friend WithEvents lblNew As System.Windows.Forms.Label
    Friend WithEvents llbStep As System.Windows.Forms.LinkLabel
    Friend WithEvents lblTDEEOut As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents cboDAL As System.Windows.Forms.ComboBox
    Friend WithEvents lblUnitDHF As System.Windows.Forms.Label
    Friend WithEvents txtDHF As System.Windows.Forms.TextBox
    Friend WithEvents txtPWR As System.Windows.Forms.TextBox
    Friend WithEvents lblUnitTWL As System.Windows.Forms.Label
    Friend WithEvents txtTWL As System.Windows.Forms.TextBox
    Friend WithEvents lblUnitWeight As System.Windows.Forms.Label
    Friend WithEvents lblUnitHeight As System.Windows.Forms.Label
    Friend WithEvents lblUnitAge As System.Windows.Forms.Label
    Friend WithEvents txtWeight As System.Windows.Forms.TextBox
    Friend WithEvents llbTDEE As System.Windows.Forms.LinkLabel
    Friend WithEvents lblWeight As System.Windows.Forms.Label
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents lblHeight As System.Windows.Forms.Label
    Friend WithEvents txtAge As System.Windows.Forms.TextBox
    Friend WithEvents lblAge As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents radMetric As System.Windows.Forms.RadioButton
    Friend WithEvents radUS As System.Windows.Forms.RadioButton
    Friend WithEvents pnlSex As System.Windows.Forms.Panel
    Friend WithEvents radFemale As System.Windows.Forms.RadioButton
    Friend WithEvents radMale As System.Windows.Forms.RadioButton
    Friend WithEvents lblBMIOut As System.Windows.Forms.Label
    Friend WithEvents llbFats As System.Windows.Forms.LinkLabel
    Friend WithEvents lblLaFrame As System.Windows.Forms.Label
    Friend WithEvents lblLaMinOut As System.Windows.Forms.Label
    Friend WithEvents lblMeMinOut As System.Windows.Forms.Label
    Friend WithEvents lblSmMinOut As System.Windows.Forms.Label
    Friend WithEvents lblMin As System.Windows.Forms.Label
    Friend WithEvents lblMax As System.Windows.Forms.Label
    Friend WithEvents lblLaMaxOut As System.Windows.Forms.Label
    Friend WithEvents lblMeMaxOut As System.Windows.Forms.Label
    Friend WithEvents lblSmMaxOut As System.Windows.Forms.Label
    Friend WithEvents lblBEEOut As System.Windows.Forms.Label
    Friend WithEvents lblDCTOut As System.Windows.Forms.Label
    Friend WithEvents lblPercent As System.Windows.Forms.Label
    Friend WithEvents llbProtein As System.Windows.Forms.LinkLabel
    Friend WithEvents lblGrams As System.Windows.Forms.Label
    Friend WithEvents lblCalories As System.Windows.Forms.Label
    Friend WithEvents lblPPOut As System.Windows.Forms.Label
    Friend WithEvents lblGPOut As System.Windows.Forms.Label
    Friend WithEvents lblCPOut As System.Windows.Forms.Label
    Friend WithEvents lblPCOut As System.Windows.Forms.Label
    Friend WithEvents lblGCOut As System.Windows.Forms.Label
    Friend WithEvents lblCCOut As System.Windows.Forms.Label
    Friend WithEvents lblPFOut As System.Windows.Forms.Label
    Friend WithEvents lblGFOut As System.Windows.Forms.Label
    Friend WithEvents lblCFOut As System.Windows.Forms.Label
    Friend WithEvents lblUnitDWM As System.Windows.Forms.Label
    Friend WithEvents llbCarbs As System.Windows.Forms.LinkLabel
    Friend WithEvents lblDWMOut As System.Windows.Forms.Label
    Friend WithEvents lblMMDOut As System.Windows.Forms.Label
    Friend WithEvents pnlMovePad As System.Windows.Forms.Panel
    Friend WithEvents pnlMinimize As System.Windows.Forms.Panel
    Friend WithEvents pnlClose As System.Windows.Forms.Panel
    Friend WithEvents pnlHelp As System.Windows.Forms.Panel
    Friend WithEvents pnlAbout As System.Windows.Forms.Panel
    Friend WithEvents lblTipHelp As System.Windows.Forms.Label
    Friend WithEvents lblTipMove As System.Windows.Forms.Label
    Friend WithEvents lblTipMinimize As System.Windows.Forms.Label
    Friend WithEvents lblTipClose As System.Windows.Forms.Label
    Friend WithEvents llbTWL As System.Windows.Forms.LinkLabel
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents llbPWR As System.Windows.Forms.LinkLabel
    Friend WithEvents lblCurrent As System.Windows.Forms.Label
    Friend WithEvents llbDHF As System.Windows.Forms.LinkLabel
    Friend WithEvents llbDAL As System.Windows.Forms.LinkLabel
    Friend WithEvents llbBMI As System.Windows.Forms.LinkLabel
    Friend WithEvents llbBEE As System.Windows.Forms.LinkLabel
    Friend WithEvents llbDCT As System.Windows.Forms.LinkLabel
    Friend WithEvents llbTargetWeight As System.Windows.Forms.LinkLabel
    Friend WithEvents llbSmFrame As System.Windows.Forms.LinkLabel
    Friend WithEvents llbMeFrame As System.Windows.Forms.LinkLabel
    Friend WithEvents llbLaFrame As System.Windows.Forms.LinkLabel
    Friend WithEvents lblMeFrame As System.Windows.Forms.Label
    Friend WithEvents lblSmFrame As System.Windows.Forms.Label
    Friend WithEvents lblAbout As System.Windows.Forms.Label
    Friend WithEvents llbDailyBreakdown As System.Windows.Forms.LinkLabel
    Friend WithEvents llbDWM As System.Windows.Forms.LinkLabel
    Friend WithEvents llbMMD As System.Windows.Forms.LinkLabel
    Friend WithEvents llbFenredex As System.Windows.Forms.LinkLabel

#End Region

#Region " Declarations "
    ''' <summary>
    ''' Created as a field initializer, so a splash instance exists as soon as frmMain is built.
    ''' Constructing a Form does not show it.
    ''' </summary>
    Private frmSpl As frmSplash = New frmSplash
    ''' <summary>
    ''' The unit captions are ReadOnly instance fields rather than constants and are assigned once
    ''' at construction. They come in US/metric pairs for length, weight and liquid, for example
    ''' "(in)" against "(cm)" and "(lbs)" against "(kg)", each including its parentheses.
    ''' </summary>
    Private ReadOnly strUSLengthUnits As String = "(in)"
    Private ReadOnly strUSWeightUnits As String = "(lbs)"
    Private ReadOnly strUSLiquidUnits As String = "(oz)"
    Private ReadOnly strMetricLengthUnits As String = "(cm)"
    Private ReadOnly strMetricWeightUnits As String = "(kg)"
    Private ReadOnly strMetricLiquidUnits As String = "(lit)"
    '
    Private Const CLICK_HELP As String = "Click for help"
    ''' <summary>
    ''' Constants are concatenated at compile time. CLICK_VIEW_FORM becomes "Click to view form" and
    ''' CLICK_VIEW_ARTICLE becomes "Click to view this article", so editing CLICK_VIEW changes both.
    ''' </summary>
    Private Const CLICK_VIEW As String = "Click to view"
    Private Const CLICK_VIEW_FORM As String = CLICK_VIEW & " form"
    Private Const CLICK_VIEW_ARTICLE As String = CLICK_VIEW & " this article"
    Private Const CLICK_LIST_TOPICS As String = "Click to list topics"
    Private Const NEW_THIS_WEEK As String = "First topic is new this week!"
    ''' <summary>
    ''' The literal angle brackets are part of the message text itself and are not markup.
    ''' </summary>
    Private Const ENTER_VALUE As String = "Enter value, then press the <TAB> key."
    'local variables to minimize data access calls
    Private intAge As Integer = 0
    ''' <summary>
    ''' The F suffix types each literal as Single, so Option Strict On sees no Double-to-Single
    ''' conversion. Every cached value starts at zero, and code reading them before assignment
    ''' receives zero.
    ''' </summary>
    Private sngHeight As Single = 0.0F
    Private sngWeight As Single = 0.0F
    Private sngTargetWeeklyChange As Single = 0.0F
    Private sngProteinWeightRatio As Single = 0.0F
    Private sngDailyHealthyFats As Single = 0.0F

    ''' <summary>
    ''' This creates a separate clsSB instance. The Imports CALDATO.clsSB line at the top only
    ''' brings that class's shared members into scope unqualified, and it is independent of this
    ''' object.
    ''' </summary>
    Private clsS As New clsSB
    ''' <summary>
    ''' With WithEvents, any method declared with Handles clsW.SomeEvent is attached automatically.
    ''' Assigning a new object to clsW detaches those handlers from the old instance and attaches
    ''' them to the new one.
    ''' </summary>
    Private WithEvents clsW As New clsWS
    '
    Private blnLoaded As Boolean = False
    ' backgrounds
    Private objMainBMP As New Bitmap(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("CALDATO.640B.bmp"))
    ''' <summary>
    ''' Field initializers run before the constructor body, so these resources load when the form is
    ''' created. Each name must match the manifest resource name exactly, including the CALDATO
    ''' prefix. If a name is not found, GetManifestResourceStream returns Nothing, the Bitmap
    ''' constructor throws, and the form cannot be built.
    ''' </summary>
    Private objNameBMP As New Bitmap(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("CALDATO.Name3B.bmp"))
    ''' <summary>
    ''' A Bitmap built from a stream keeps using that stream, so the stream must stay open as long
    ''' as the bitmap is alive. These fields hold both for the form's lifetime.
    ''' </summary>
    Private objAboutBMP As New Bitmap(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("CALDATO.About4B.bmp"))
    Private objCloseBMP As New Bitmap(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("CALDATO.Close2B.bmp"))
    Private objHelpBMP As New Bitmap(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("CALDATO.Help4B.bmp"))
    Private objMinimizeBMP As New Bitmap(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("CALDATO.Minimize2B.bmp"))
    Private objMovePadBMP As New Bitmap(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("CALDATO.MovePad2B.bmp"))
    ' tooltips
    Private tltTWL As New ToolTip
    ''' <summary>
    ''' Each control gets its own ToolTip instance rather than sharing one, so settings changed on
    ''' one tooltip do not affect the others. All of them are created at construction, before
    ''' InitializeComponent runs.
    ''' </summary>
    Private tltPWR As New ToolTip
    Private tltDHF As New ToolTip
    Private tltDAL As New ToolTip
    Private tltDWM As New ToolTip
    Private tltMMD As New ToolTip
    Private tltBMI As New ToolTip
    Private tltBEE As New ToolTip
    Private tltTDEE As New ToolTip
    Private tltDCT As New ToolTip
    Private tltTW As New ToolTip
    Private tltDB As New ToolTip
    Private tltCarb As New ToolTip
    Private tltPro As New ToolTip
    Private tltFat As New ToolTip
    Private tltHowTo As New ToolTip
    Private tltContact As New ToolTip
    Private tltFenredex As New ToolTip
    Private tltStep As New ToolTip
    Private tltTopics As New ToolTip
    Private tltNew As New ToolTip
    ' avoid cascading updates when user changes a value
    Private blnUpdating As Boolean = False
    ' activity cursor
    Private objCC As Cursor
    ''' <summary>
    ''' Boolean fields default to False and a Point defaults to (0, 0). Until they are assigned,
    ''' these read as not pressed, not moving, and at the origin.
    ''' </summary>
    Private bMouseDown As Boolean
    Private blnMoving As Boolean
    Private pntMousePosition As Point
    'web
    Private startInfo As New System.Diagnostics.ProcessStartInfo("IExplore.exe")
    ''' <summary>
    ''' The ProcessStartInfo(fileName) constructor sets only FileName to IExplore.exe, and Arguments
    ''' is left unset here. objProcess holds Nothing until a Process is assigned to it.
    ''' </summary>
    Private objProcess As System.Diagnostics.Process
#End Region

End Class
