Imports Microsoft.VisualBasic
Imports System

Partial Public Class frmMain

#Region "Involves example from the book with modifications"
    Inherits System.Windows.Forms.Form
#End Region

#Region "Private Declarations"
#End Region

#Region "Event Procedures"
#Region "frmMain_Load"
    '''<summary>
    ''' Do things at program startup
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Const strThisProcedure As String = "frmMain.frmMain_Load"

        ' Every step of startup sits in this one Try, so an exception at any point skips
        ' everything after it, including ReadData, setting blnLoaded and SplashDown.
        Try
            'Enter the procedure
            BeginProc(strThisProcedure)

            Dim intCounter As Integer = 0
            Dim dtNewArticle As Date = modTypes.MIN_DATE

            'Give some splash
            frmSpl.StartPosition = FormStartPosition.CenterScreen
            ' The splash goes up before the web call and the file read, so it stays visible while
            ' they run.
            frmSpl.SplashUp()

            lblVersion.Text = modTypes.strVersion

            'Get the newest article date
            clsW.GetInternetData(FileVersionInfo.GetVersionInfo( _
                                 System.Reflection.Assembly.GetExecutingAssembly.Location).FileMajorPart, _
                                 FileVersionInfo.GetVersionInfo( _
                                 System.Reflection.Assembly.GetExecutingAssembly.Location).FileMinorPart)

            ' NewArticleDate is read only after GetInternetData has run. If it is left at
            ' MIN_DATE, the new flag stays hidden.
            dtNewArticle = clsW.NewArticleDate

            ' initialize member class
            clsS.StartUp()

            'Disable topics so that loading doesn't set off combo.selectedindex_change
            cboHelpTopics.Enabled = False

            ' The list is cleared first so the topics are never added twice.
            cboHelpTopics.Items.Clear()

            For intCounter = 0 To clsW.WebSiteTopics.Length - 1
                cboHelpTopics.Items.Add( _
                clsW.WebSiteTopics(intCounter).Description)
            Next

            ' With no topics this throws, and the Catch skips the rest of the load, so the web
            ' service must supply at least one topic.
            cboHelpTopics.SelectedIndex = 0

            'Enable topics control
            cboHelpTopics.Enabled = True

            'If it is only revised in less than a week, show the new image.
            If dtNewArticle > Date.Now.AddDays(-7) Then
                ' The flag shows only for a date within the last 7 days, e.g. an article dated 3
                ' days ago shows it and one dated 8 days ago does not.
                lblNew.Visible = True
            End If

            'Read in from file
            ReadData()

            'Apply bitmaps
            Me.BackgroundImage = objMainBMP
            'use topleft pixel for transparency color
            Me.TransparencyKey = _
                objMainBMP.GetPixel(10, 10)
            ' The form's TransparencyKey is taken from the pixel at (10,10) of objMainBMP, so that
            ' bitmap must be at least 11 by 11. Every pixel of that color in the form's background
            ' becomes see-through.
            pnlName.BackgroundImage = objNameBMP
            pnlAbout.BackgroundImage = objAboutBMP
            pnlClose.BackgroundImage = objCloseBMP
            pnlHelp.BackgroundImage = objHelpBMP
            pnlMinimize.BackgroundImage = objMinimizeBMP
            pnlMovePad.BackgroundImage = objMovePadBMP

            'Tighten up flickering on event procedures
            Me.SetStyle(ControlStyles.DoubleBuffer, True)

            'Assign tool tips to replace default click in event procedures
            Me.SetToolTip(tltTWL, llbTWL, CLICK_HELP)
            Me.SetToolTip(tltPWR, llbPWR, CLICK_HELP)
            Me.SetToolTip(tltDHF, llbDHF, CLICK_HELP)
            Me.SetToolTip(tltDAL, llbDAL, CLICK_HELP)
            Me.SetToolTip(tltDWM, llbDWM, CLICK_HELP)
            Me.SetToolTip(tltMMD, llbMMD, CLICK_HELP)
            Me.SetToolTip(tltBMI, llbBMI, CLICK_HELP)
            Me.SetToolTip(tltBEE, llbBEE, CLICK_HELP)
            Me.SetToolTip(tltTDEE, llbTDEE, CLICK_HELP)
            Me.SetToolTip(tltDCT, llbDCT, CLICK_HELP)
            Me.SetToolTip(tltTW, llbTargetWeight, CLICK_HELP)
            Me.SetToolTip(tltDB, llbDailyBreakdown, CLICK_HELP)
            Me.SetToolTip(tltCarb, llbCarbs, CLICK_HELP)
            Me.SetToolTip(tltPro, llbProtein, CLICK_HELP)
            Me.SetToolTip(tltFat, llbFats, CLICK_HELP)
            Me.SetToolTip(tltHowTo, llbHowTo, CLICK_VIEW_ARTICLE)
            Me.SetToolTip(tltContact, llbContact, CLICK_VIEW_FORM)
            Me.SetToolTip(tltFenredex, llbFenredex, CLICK_VIEW)
            Me.SetToolTip(tltStep, llbStep, CLICK_VIEW_ARTICLE)
            ' The topic list gets its own prompt instead of the help text that the labels above
            ' use.
            Me.SetToolTip(tltTopics, cboHelpTopics, CLICK_LIST_TOPICS)
            Me.SetToolTip(tltNew, lblNew, NEW_THIS_WEEK)

            'so it will not execute updatedata when loading
            blnLoaded = True

            'Take down the splash screen
            frmSpl.SplashDown()

            'Exit the procedure
            EndProc(strThisProcedure)
        Catch expError As Exception
            'An error has occurred.
            ErrorMessage(strThisProcedure, expError)
        End Try
    End Sub
#End Region

#Region "SetToolTip"
    ''' <summary>
    ''' This sets up one ToolTip component and attaches strTip to objControl. Every call resets that
    ''' ToolTip's delays.
    ''' </summary>
    Private Sub SetToolTip(ByRef tltIn As ToolTip, ByRef objControl As Control, _
                           Optional ByVal strTip As String = CLICK_HELP)
        With tltIn
            .AutoPopDelay = 5000  ' display for 5 seconds
            .InitialDelay = 500   ' display after half second
            .ReshowDelay = 500
            ' ShowAlways lets the tip appear even while the form is not the active window.
            .ShowAlways = True
        End With
        tltIn.SetToolTip(objControl, strTip)
    End Sub
#End Region

#Region "Menu Items"
    Private Sub ReadData()
        Const strThisProcedure As String = "frmMain.ReadData"
        Dim intCounter As Integer
        Try
            'Enter the procedure
            BeginProc(strThisProcedure)

            'Get data
            clsS.GetData()

            ' refresh form member variables
            intAge = clsS.Age
            sngHeight = clsS.Height
            sngWeight = clsS.Weight
            sngTargetWeeklyChange = clsS.TargetWeeklyChange
            sngProteinWeightRatio = clsS.ProteinWeightRatio
            sngDailyHealthyFats = clsS.DailyHealthyFats

            ' read data from class into controls
            txtAge.Text = clsS.Age.ToString
            ' "##0.#" keeps one decimal at most, e.g. 70.26 shows "70.3" and 70 shows "70".
            txtHeight.Text = Format(clsS.Height, "##0.#")
            txtWeight.Text = Format(clsS.Weight, "##0.#")
            ' "0.0#" always shows one decimal and at most two, e.g. 1 shows "1.0" and 1.234 shows
            ' "1.23".
            txtTWL.Text = Format(clsS.TargetWeeklyChange, "0.0#")
            txtPWR.Text = Format(clsS.ProteinWeightRatio, "0.0#")
            ' DailyHealthyFats is held as a fraction and shown as a percent, e.g. 0.25 displays as
            ' "25".
            txtDHF.Text = Format(clsS.DailyHealthyFats * 100, "##0.#")

            ' Clearing the list also clears its selection, so the saved level must be selected
            ' again below.
            cboDAL.Items.Clear()

            'Display the users' choices
            For intCounter = 0 To clsS.ActivityLevels.Length - 1
                cboDAL.Items.Add( _
                    clsS.ActivityLevels(intCounter).Description)
            Next

            'Be sure that the saved choice appears
            For intCounter = 0 To clsS.ActivityLevels.Length - 1
                If clsS.DailyActivityLevel = clsS.ActivityLevels(intCounter).Value Then
                    cboDAL.SelectedIndex = intCounter
                    Exit For
                End If
            Next

            ' display results from class into controls
            lblBMIOut.Text = Format(clsS.BMI, "##.00")
            lblSmMinOut.Text = Format(clsS.SmallFrameMinWeight, "##0.#")
            lblSmMaxOut.Text = Format(clsS.SmallFrameMaxWeight, "##0.#")
            lblMeMinOut.Text = Format(clsS.MediumFrameMinWeight, "##0.#")
            lblMeMaxOut.Text = Format(clsS.MediumFrameMaxWeight, "##0.#")

            lblLaMinOut.Text = Format(clsS.LargeFrameMinWeight, "##0.#")
            lblLaMaxOut.Text = Format(clsS.LargeFrameMaxWeight, "##0.#")
            ' "###0" rounds to a whole number, e.g. 1650.6 shows "1651".
            lblBEEOut.Text = Format(clsS.BEE, "###0")
            lblTDEEOut.Text = Format(clsS.TotalDailyEnergyExp, "###0")

            lblDCTOut.Text = Format(clsS.DailyCalorieTgt, "###0")
            lblCCOut.Text = Format(clsS.DailyCarbCalories, "###0")
            lblCPOut.Text = Format(clsS.DailyProteinCalories, "###0")
            lblCFOut.Text = Format(clsS.DailyFatCalories, "###0")
            lblGCOut.Text = Format(clsS.DailyCarbGrams, "###0")
            lblGPOut.Text = Format(clsS.DailyProteinGrams, "###0")
            lblGFOut.Text = Format(clsS.DailyFatGrams, "###0")
            ' The percentages come from clsS as fractions, e.g. 0.5 shows "50".
            lblPCOut.Text = Format(100 * clsS.DailyCarbPercent, "##0")
            lblPPOut.Text = Format(100 * clsS.DailyProteinPercent, "##0")
            lblPFOut.Text = Format(100 * clsS.DailyFatPercent, "##0")

            lblDWMOut.Text = Format(clsS.DailyWaterMinimum, "#0.#")
            lblMMDOut.Text = Format(clsS.MinimumMealsDaily, "#0")

            'Exit the procedure
            EndProc(strThisProcedure)
        Catch expError As Exception
            ErrorMessage(strThisProcedure, expError)
        End Try
    End Sub

#Region "radMetric_CheckedChanged"
    Private Sub radMetric_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radMetric.CheckedChanged
        Const strThisProcedure As String = "frmMain.radMetric_CheckedChanged"
        Try
            'Enter the procedure
            BeginProc(strThisProcedure)

            ' Switching units raises CheckedChanged on both radio buttons. Only the one that
            ' became checked acts.
            If radMetric.Checked Then
                lblUnitHeight.Text = strMetricLengthUnits
                lblUnitTWL.Text = strMetricWeightUnits
                lblUnitWeight.Text = strMetricWeightUnits
                lblUnitDWM.Text = strMetricLiquidUnits

                clsS.Metric = True

                ' Until frmMain_Load sets blnLoaded, the refresh is skipped, because Load calls
                ' ReadData itself.
                If blnLoaded Then ReadData()
            End If

            'Exit the procedure
            EndProc(strThisProcedure)
        Catch expError As Exception
            'An error has occurred.
            ErrorMessage(strThisProcedure, expError)
        End Try
    End Sub
#End Region

#Region "radUS_CheckedChanged"
    Private Sub radUS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radUS.CheckedChanged
        Const strThisProcedure As String = "frmMain.radUS_CheckedChanged"
        Try
            'Enter the procedure
            BeginProc(strThisProcedure)

            If radUS.Checked Then
                lblUnitHeight.Text = strUSLengthUnits
                lblUnitTWL.Text = strUSWeightUnits
                lblUnitWeight.Text = strUSWeightUnits
                lblUnitDWM.Text = strUSLiquidUnits

                ' Metric is set before ReadData, so the values re-read from clsS follow the new
                ' unit choice.
                clsS.Metric = False

                'only updates if form loading is complete
                If blnLoaded Then ReadData()
            End If

            'Exit the procedure
            EndProc(strThisProcedure)
        Catch expError As Exception
            'An error has occurred.
            ErrorMessage(strThisProcedure, expError)
        End Try
    End Sub
#End Region

#Region "radMale_CheckedChanged"
    Private Sub radMale_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radMale.CheckedChanged
        Const strThisProcedure As String = "frmMain.radMale_CheckedChanged"
        Try
            'Enter the procedure
            BeginProc(strThisProcedure)

            ' This runs whenever radMale's Checked state changes, and ReadData then re-reads
            ' everything from clsS.
            clsS.Female = False

            'only updates if form load is complete
            If blnLoaded Then ReadData()

            'Exit the procedure
            EndProc(strThisProcedure)
        Catch expError As Exception
            'An error has occurred.
            ErrorMessage(strThisProcedure, expError)
        End Try
    End Sub
#End Region

#Region "radFemale_CheckedChanged"
    Private Sub radFemale_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radFemale.CheckedChanged
        Const strThisProcedure As String = "frmMain.radFemale_CheckedChanged"
        Try
            'Enter the procedure
            BeginProc(strThisProcedure)

            ' This runs whenever radFemale's Checked state changes, and ReadData then re-reads
            ' everything from clsS.
            clsS.Female = True
            'only updates if form load is complete
            If blnLoaded Then ReadData()

            'Exit the procedure
            EndProc(strThisProcedure)
        Catch expError As Exception
            'An error has occurred.
            ErrorMessage(strThisProcedure, expError)
        End Try
    End Sub
#End Region
#End Region

#Region "Background Procedures"
#Region "UpdateResults"
    Private Sub UpdateResults()
        Const strThisProcedure As String = "frmMain.UpdateResults"
        Try
            'Enter the procedure
            BeginProc(strThisProcedure)

            'Is this a recursive call?
            If Not (blnUpdating) Then

                'Block recursion
                blnUpdating = True

                ' The current cursor is kept so the wait cursor can be replaced by whatever was
                ' showing before.
                objCC = Cursor.Current
                Cursor.Current = Cursors.WaitCursor

                'Set the member form variables 
                clsS.Age = intAge
                ' The form's member values are pushed into clsS before SetData so the edited
                ' inputs are what gets stored. ReadData then reloads and reformats them.
                clsS.Height = sngHeight
                clsS.Weight = sngWeight
                clsS.TargetWeeklyChange = sngTargetWeeklyChange
                clsS.ProteinWeightRatio = sngProteinWeightRatio
                clsS.DailyHealthyFats = sngDailyHealthyFats

                ' cboDAL.SelectedIndex must be a valid index into ActivityLevels here. At -1 the
                ' lookup throws and nothing is saved.
                clsS.DailyActivityLevel = clsS.ActivityLevels(cboDAL.SelectedIndex).Value


                ' send class data to database
                clsS.SetData()

                ' reread data from class to database 
                ReadData()
                'Restore the cursor.
                Cursor.Current = objCC

                'Unblock recursion
                blnUpdating = False

            End If

            'Exit the procedure
            EndProc(strThisProcedure)
        Catch expError As Exception
            'An error has occurred.
            ErrorMessage(strThisProcedure, expError)
            ' Only the update block can throw, so restore its cursor and unblock the next update.
            Cursor.Current = objCC
            blnUpdating = False
        End Try
    End Sub
#End Region

#Region "EnableControls"
    ''' <summary>
    ''' Let or keep the user out of the fields in which the system is calculating results.
    ''' </summary>
    Private Sub EnableControls(ByVal blnEnabled As Boolean)
        ' EnableControls turns every editable input and both combos on or off together.
        Const strThisProcedure As String = "frmMain.EnableControls"
        Try
            'Enter the procedure
            BeginProc(strThisProcedure)

            'Disable or enablecontrol keyboard and mouse input
            txtAge.Enabled = blnEnabled
            txtDHF.Enabled = blnEnabled
            txtHeight.Enabled = blnEnabled
            txtPWR.Enabled = blnEnabled
            txtTWL.Enabled = blnEnabled
            txtWeight.Enabled = blnEnabled
            cboDAL.Enabled = blnEnabled
            cboHelpTopics.Enabled = blnEnabled

            'Allow windows to repaint forms
            Application.DoEvents()

            'Exit the procedure
            EndProc(strThisProcedure)
        Catch expError As Exception
            'An error has occurred.
            ErrorMessage(strThisProcedure, expError)
        End Try
    End Sub
#End Region
#End Region

#Region "Panel click events"
#Region "Hand pad events"
#Region "pnlMovePad_MouseDown"
    Private Sub pnlMovePad_MouseDown(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMovePad.MouseDown

        Const strThisProcedure As String = "frmMain.pnlMovePad_MouseDown"
        Try
            'Enter the procedure
            BeginProc(strThisProcedure)

            Cursor.Current = Cursors.Hand
            ' Dragging happens only between MouseDown and MouseUp on pnlMovePad.
            bMouseDown = True

            'Save mouse coordinates
            pntMousePosition.X = e.X
            pntMousePosition.Y = e.Y

            'Exit the procedure
            EndProc(strThisProcedure)
        Catch expError As Exception
            'An error has occurred.
            ErrorMessage(strThisProcedure, expError)
        End Try
    End Sub
#End Region

#Region "pnlMovePad_MouseMove"
    Private Sub pnlMovePad_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMovePad.MouseMove
        Try
            ' This handler skips BeginProc and EndProc, and its errors are dropped without
            ' ErrorMessage.
            Cursor.Current = Cursors.Hand
            Dim intX As Integer
            Dim intY As Integer

            ' blnMoving stays True while SetDesktopLocation runs, so a MouseMove raised during the
            ' relocation is ignored rather than moving the form again.
            If blnMoving = True Then
                Exit Sub
            End If

            'Is the mouse down?
            If bMouseDown Then

                blnMoving = True

                ' The saved grab point cancels the panel's own offset. For example, with the form
                ' at (100,100), grabbed at (20,5) and the mouse now at (30,8), the form moves to
                ' (110,103).
                intX = Me.Location.X + e.X - _
                       pntMousePosition.X
                intY = Me.Location.Y + e.Y - _
                       pntMousePosition.Y

                Me.SetDesktopLocation(intX, intY)

                blnMoving = False
            End If
        Catch
        End Try
    End Sub
#End Region

#Region "pnlMovePad_MouseUp"
    Private Sub pnlMovePad_MouseUp(ByVal sender As Object, _
     ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMovePad.MouseUp
        Const strThisProcedure As String = "frmMain.pnlMovePad_MouseUp"
        Try
            'Enter the procedure
            BeginProc(strThisProcedure)

            ' After this, MouseMove over the pad no longer moves the form.
            bMouseDown = False

            'Exit the procedure
            EndProc(strThisProcedure)
        Catch expError As Exception
            'An error has occurred.
            ErrorMessage(strThisProcedure, expError)
        End Try
    End Sub
#End Region

#Region "pnlMovePad_MouseEnter"
    Private Sub pnlMovePad_MouseEnter(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles pnlMovePad.MouseEnter
        Const strThisProcedure As String = "frmMain.pnlMovePad_MouseEnter"
        Try
            'Enter the procedure
            BeginProc(strThisProcedure)

            Cursor.Current = Cursors.Hand

            lblTipMove.Visible = True

            'Exit the procedure
            EndProc(strThisProcedure)
        Catch expError As Exception
            'An error has occurred.
            ErrorMessage(strThisProcedure, expError)
        End Try
    End Sub
#End Region

#Region "pnlMovePad_MouseLeave"
    Private Sub pnlMovePad_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlMovePad.MouseLeave
        Const strThisProcedure As String =
            "frmMain.pnlMovePad_MouseLeave"
        Try
            'Enter the procedure
            BeginProc(strThisProcedure)

            Cursor.Current = Cursors.Default

            lblTipMove.Visible = False

            'Exit the procedure
            EndProc(strThisProcedure)
        Catch expError As Exception
            'An error has occurred.
            ErrorMessage(strThisProcedure, expError)
        End Try
    End Sub
#End Region
#End Region

#Region "pnlClose Is clicked"
#Region "pnlClose_MouseEnter"
    Private Sub pnlClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlClose.MouseEnter
        Const strThisProcedure As String = "frmMain.pnlClose_MouseEnter"
        Try
            'Enter the procedure
            BeginProc(strThisProcedure)

            ' Change the cursor
            Cursor.Current = Cursors.Hand

            lblTipClose.Visible = True

            'Exit the procedure
            EndProc(strThisProcedure)
        Catch expError As Exception
            'An error has occurred.
            ErrorMessage(strThisProcedure, expError)
        End Try
    End Sub
#End Region

#Region "pnlClose_MouseLeave"
    Private Sub pnlClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlClose.MouseLeave
        Const strThisProcedure As String = "frmMain.pnlClose_MouseLeave"
        Try
            'Enter the procedure
            BeginProc(strThisProcedure)

            ' Change the cursor
            Cursor.Current = Cursors.Default

            lblTipClose.Visible = False

            'Exit the procedure
            EndProc(strThisProcedure)

        Catch expError As Exception
            'An error has occurred.
            ErrorMessage(strThisProcedure, expError)
        End Try
    End Sub
#End Region

#Region "pnlClose_MouseMove"
    Private Sub pnlClose_MouseMove(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlClose.MouseMove
        Try
            ' Change the cursor
            Cursor.Current = Cursors.Hand
        Catch
        End Try
    End Sub
#End Region
#End Region

#Region "pnlMinimize mouse events"
#Region "pnlMinimize_MouseEnter"
    Private Sub pnlMinimize_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlMinimize.MouseEnter
        Const strThisProcedure As String = "frmMain.pnlMinimize_MouseEnter"
        Try
            'Enter the procedure
            BeginProc(strThisProcedure)

            ' Change the cursor
            Cursor.Current = Cursors.Hand

            lblTipMinimize.Visible = True

            'Exit the procedure
            EndProc(strThisProcedure)
        Catch expError As Exception
            'An error has occurred.
            ErrorMessage(strThisProcedure, expError)
        End Try
    End Sub
#End Region

#Region "pnlMinimize_MouseLeave"
    Private Sub pnlMinimize_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlMinimize.MouseLeave
        Const strThisProcedure As String = "frmMain.pnlMinimize_MouseLeave"
        Try
            'Enter the procedure
            BeginProc(strThisProcedure)

            ' Change the cursor
            Cursor.Current = Cursors.Default

            lblTipMinimize.Visible = False

            'Exit the procedure
            EndProc(strThisProcedure)
        Catch expError As Exception
            'An error has occurred.
            ErrorMessage(strThisProcedure, expError)
        End Try
    End Sub
#End Region

#Region "pnlMinimize_MouseMove"
    Private Sub pnlMinimize_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMinimize.MouseMove
        Try
            ' Change the cursor
            Cursor.Current = Cursors.Hand
        Catch
        End Try
    End Sub
#End Region
#End Region

    ''' <summary>
    ''' Exit program
    ''' </summary>
    Private Sub ProgramExit()
        ' End stops the program at once, so the EndProc after it never runs.
        Const strThisProcedure As String = _
                    "frmMain.pnlClose_Click"
        Try
            'Enter the procedure
            BeginProc(strThisProcedure)

            End

            'Exit the procedure
            EndProc(strThisProcedure)
        Catch expError As Exception
            'An error has occurred.
            ErrorMessage(strThisProcedure, expError)
        End Try
    End Sub
#Region "pnlClose_Click"
    Private Sub pnlClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlClose.Click
        Const strThisProcedure As String = _
                    "frmMain.pnlClose_Click"
        Try
            'Enter the procedure
            BeginProc(strThisProcedure)

            ' ProgramExit does not return, so this EndProc never runs either.
            ProgramExit()

            'Exit the procedure
            EndProc(strThisProcedure)
        Catch expError As Exception
            'An error has occurred.
            ErrorMessage(strThisProcedure, expError)
        End Try
    End Sub
#End Region

#Region "pnlMinimize_Click"
    Private Sub pnlMinimize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlMinimize.Click
        Const strThisProcedure As String = "frmMain.pnlMinimize_Click"
        Try
            'Enter the procedure
            BeginProc(strThisProcedure)

            ' Minimize
            Me.WindowState = System.Windows.Forms.FormWindowState.Minimized

            'Exit the procedure
            EndProc(strThisProcedure)
        Catch expError As Exception
            'An error has occurred.
            ErrorMessage(strThisProcedure, expError)
        End Try
    End Sub
#End Region

#Region "pnlHelp File events"
#Region "pnlHelp_MouseEnter"
    Private Sub pnlHelp_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlHelp.MouseEnter
        Const strThisProcedure As String = "frmMain.pnlHelp_MouseEnter"
        Try
            'Enter the procedure
            BeginProc(strThisProcedure)

            Cursor.Current = Cursors.Hand
            lblTipHelp.Visible = True

            'Exit the procedure
            EndProc(strThisProcedure)
        Catch expError As Exception
            'An error has occurred.
            ErrorMessage(strThisProcedure, expError)
        End Try
    End Sub
#End Region

#Region "pnlHelp_MouseLeave"
    Private Sub pnlHelp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlHelp.MouseLeave
        Const strThisProcedure As String = "frmMain.pnlHelp_MouseLeave"
        Try
            'Enter the procedure
            BeginProc(strThisProcedure)

            lblTipHelp.Visible = False
            Cursor.Current = Cursors.Default

            'Exit the procedure
            EndProc(strThisProcedure)
        Catch expError As Exception
            'An error has occurred.
            ErrorMessage(strThisProcedure, expError)
        End Try
    End Sub
#End Region

#Region "pnlHelp_MouseMove"
    Private Sub pnlHelp_MouseMove(ByVal sender As Object, ByVal _
    e As System.Windows.Forms.MouseEventArgs) Handles pnlHelp.MouseMove
        Try
            'Change the cursor.
            Cursor.Current = Cursors.Hand
        Catch
        End Try
    End Sub
#End Region
#End Region
#End Region
#End Region

End Class
