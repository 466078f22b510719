Imports CALDATO.modTypes
Imports CALDATO.modUtil
Imports CALDATO.modLog
Imports System.Windows.Forms
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The panel this flips is pnlAbout, whose background frmMain_Load sets from objAboutBMP;
    ''' clicking the help panel only calls this. The procedure name logged here is the same one
    ''' pnlHelp_Click uses, so both show up under that name.
    ''' </summary>
    Private Sub ToggleHelp()
        Const cstrProcName As String = "frmMain.pnlHelp_Click"
        Try
            BeginProc(cstrProcName)
            ' Each call flips the panel, so two calls restore the previous state.
            pnlAbout.Visible = Not pnlAbout.Visible
            EndProc(cstrProcName)
        Catch excError As Exception
            ErrorMessage(cstrProcName, excError)
        End Try

    End Sub

    ''' <summary>
    ''' The help panel's click does nothing of its own beyond calling ToggleHelp, and both methods
    ''' bracket their work with BeginProc and EndProc under the same procedure name.
    ''' </summary>
    Private Sub pnlHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pnlHelp.Click
        Const cstrProcName As String = "frmMain.pnlHelp_Click"
        Try
            BeginProc(cstrProcName)
            ToggleHelp()
            EndProc(cstrProcName)
        Catch excError As Exception
            ErrorMessage(cstrProcName, excError)
        End Try
    End Sub

    ''' <summary>
    ''' This opens the path or URL with its default handler. A failure, such as an empty article
    ''' URL, is logged instead of thrown.
    ''' </summary>
    Private Sub ProcStart(ByVal strName As String)
        ' Every help link and the topic list send their target through this method, so how a page
        ' is opened, and how a failure to open it is handled, is decided in this one place.
        Const cstrProcName As String = "frmMain.ProcStart"

        Try
            BeginProc(cstrProcName)
            Process.Start(strName)
            EndProc(cstrProcName)
        Catch excError As Exception
            ErrorMessage(cstrProcName, excError)
        End Try


    End Sub

    ''' <summary>
    ''' Each help link looks up its key through clsW. A key missing from the downloaded table opens
    ''' the base address.
    ''' </summary>
    Private Sub llbTWL_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbTWL.LinkClicked

        ' GetHelpURL is called before ProcStart is entered, so only a failure of the open itself
        ' reaches ProcStart's ErrorMessage; the lookup runs outside that Try.
        ProcStart(clsW.GetHelpURL(clsWS.HelpTopicKey.TargetWeeklyChange))
    End Sub

    ''' <summary>
    ''' Each link handler follows the same pattern: only the HelpTopicKey value passed to GetHelpURL
    ''' differs, so adding a link means adding a key and one line like this.
    ''' </summary>
    Private Sub llbPWR_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbPWR.LinkClicked

        ProcStart(clsW.GetHelpURL(clsWS.HelpTopicKey.ProteinWeightRatio))
    End Sub

    Private Sub txtAge_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtAge.Validating
        Const cstrProcName As String = "frmMain.txtAge_Validating"
        Try
            BeginProc(cstrProcName)

            ' intAge is changed only after ValidateAge accepts the number, so a refused entry
            ' leaves the last good age in place for the next UpdateResults.
            Dim intTemp As Integer = 0
            ' CInt rounds to even, so "30.5" becomes 30 and "31.5" becomes 32.
            intTemp = CInt(txtAge.Text.Trim)
            ' On success UpdateResults copies intAge and the other member values into clsS, saves
            ' them with SetData and then calls ReadData, which rewrites txtAge from clsS.Age.
            If clsS.Validations.ValidateAge(intTemp) Then
                intAge = intTemp
                UpdateResults()
            Else
                ' Cancelling keeps focus in the box. Selecting the text lets the next keystroke
                ' replace it.
                e.Cancel = True
                txtAge.Select(0, txtAge.Text.Length)
            End If

            EndProc(cstrProcName)
        Catch excError As Exception
            ' Text that is not a number, such as "abc" or an empty box, makes CInt throw and ends
            ' up here; it is refused in the same way as a failed check, but nothing is passed to
            ' ErrorMessage.
            e.Cancel = True
            txtAge.Select(0, txtAge.Text.Length)
        End Try
    End Sub

    Private Sub llbDHF_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbDHF.LinkClicked

        ProcStart(clsW.GetHelpURL(clsWS.HelpTopicKey.DailyHealthyFats))
    End Sub

    Private Sub llbDAL_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbDAL.LinkClicked

        ProcStart(clsW.GetHelpURL(clsWS.HelpTopicKey.ActivityLevel))
    End Sub

    Private Sub llbBMI_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbBMI.LinkClicked

        ProcStart(clsW.GetHelpURL(clsWS.HelpTopicKey.BMI))
    End Sub

    Private Sub llbBEE_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbBEE.LinkClicked

        ProcStart(clsW.GetHelpURL(clsWS.HelpTopicKey.BEE))
    End Sub

    Private Sub llbTDEE_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbTDEE.LinkClicked

        ProcStart(clsW.GetHelpURL(clsWS.HelpTopicKey.TotalDailyEnergyExp))
    End Sub

    Private Sub llbDCT_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbDCT.LinkClicked

        ProcStart(clsW.GetHelpURL(clsWS.HelpTopicKey.DailyCalorieTgt))
    End Sub

    Private Sub llbTargetWeight_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbTargetWeight.LinkClicked

        ProcStart(clsW.GetHelpURL(clsWS.HelpTopicKey.TargetWeight))
    End Sub

    Private Sub llbDailyBreakdown_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbDailyBreakdown.LinkClicked

        ProcStart(clsW.GetHelpURL(clsWS.HelpTopicKey.DailyBreakdown))
    End Sub

    Private Sub llbDWM_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbDWM.LinkClicked

        ProcStart(clsW.GetHelpURL(clsWS.HelpTopicKey.DailyWaterMinimum))
    End Sub

    Private Sub llbMMD_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbMMD.LinkClicked

        ProcStart(clsW.GetHelpURL(clsWS.HelpTopicKey.MinimumMealsDaily))
    End Sub

    Private Sub llbFenredex_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbFenredex.LinkClicked

        ProcStart(clsW.GetHelpURL(clsWS.HelpTopicKey.Fenredex))

    End Sub

    ''' <summary>
    ''' frmMain_Load disables this list while it fills it and sets SelectedIndex to 0, so that
    ''' setting does not open the first article at startup; EnableControls(False) blocks it the same
    ''' way.
    ''' </summary>
    Private Sub cboHelpTopics_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboHelpTopics.SelectedIndexChanged
        ' A disabled list opens no article.
        If cboHelpTopics.Enabled Then
            If cboHelpTopics.SelectedIndex >= 0 Then
                ' The list index is used directly as the array index, so the list items must have
                ' the same order and count as WebSiteTopics.
                ProcStart(clsW.WebSiteTopics(cboHelpTopics.SelectedIndex).URL)
            End If
        End If

    End Sub

    Private Sub txtHeight_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHeight.Validating
        Const cstrProcName As String = "frmMain.txtHeight_Validating"
        Try
            BeginProc(cstrProcName)

            Dim sngTemp As Single = 0
            ' CSng reads the decimal separator of the current culture.
            sngTemp = CSng(txtHeight.Text.Trim)
            ' If ValidateHeight accepts 175.26, ReadData later shows it as "175.3" because of its
            ' "##0.#" format, provided clsS returns the value unchanged.
            If clsS.Validations.ValidateHeight(sngTemp) Then
                sngHeight = sngTemp
                UpdateResults()
            Else
                e.Cancel = True
                txtHeight.Select(0, txtHeight.Text.Length)
            End If

            EndProc(cstrProcName)
        Catch excError As Exception
            ' Unparsable text is refused here without logging, and sngHeight keeps its previous
            ' value because it is set only after a successful check.
            e.Cancel = True
            txtHeight.Select(0, txtHeight.Text.Length)
        End Try
    End Sub
    Private Sub txtWeight_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtWeight.Validating
        Const cstrProcName As String = "frmMain.txtWeight_Validating"
        Try
            BeginProc(cstrProcName)

            Dim sngTemp As Single = 0
            sngTemp = CSng(txtWeight.Text.Trim)
            ' sngWeight changes only when the check passes; the new weight reaches clsS later,
            ' inside UpdateResults, not in this handler.
            If clsS.Validations.ValidateWeight(sngTemp) Then
                sngWeight = sngTemp
                UpdateResults()
            Else
                e.Cancel = True
                txtWeight.Select(0, txtWeight.Text.Length)
            End If

            EndProc(cstrProcName)
        Catch excError As Exception
            e.Cancel = True
            txtWeight.Select(0, txtWeight.Text.Length)
        End Try
    End Sub

    Private Sub txtDHF_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDHF.Validating
        Const cstrProcName As String = "frmMain.txtDHF_Validating"
        Try
            BeginProc(cstrProcName)

            Dim sngTemp As Single = 0
            ' The box takes a percentage and the check gets a fraction. For example, 25 becomes
            ' 0.25.
            sngTemp = CSng(txtDHF.Text.Trim) * 0.01
            ' ReadData turns the stored fraction back into a percent with "##0.#", so an entry of
            ' 12.34 becomes 0.1234 here and would display again as "12.3".
            If clsS.Validations.ValidateDailyHealthyFats(sngTemp) Then
                sngDailyHealthyFats = sngTemp
                UpdateResults()
            Else
                e.Cancel = True
                txtDHF.Select(0, txtDHF.Text.Length)
            End If

            EndProc(cstrProcName)
        Catch excError As Exception
            ' A refused entry keeps the old sngDailyHealthyFats, because that member is assigned
            ' only after ValidateDailyHealthyFats returns True.
            e.Cancel = True
            txtDHF.Select(0, txtDHF.Text.Length)
        End Try
    End Sub

    Private Sub txtPWR_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPWR.Validating
        Const cstrProcName As String = "frmMain.txtPWR_Validating"
        Try
            BeginProc(cstrProcName)

            Dim sngTemp As Single = 0
            sngTemp = CSng(txtPWR.Text.Trim)
            ' ReadData shows this value with "0.0#", so an accepted 1.234 would come back as
            ' "1.23" and 2 as "2.0".
            If clsS.Validations.ValidateProteinWeightRatio(sngTemp) Then
                sngProteinWeightRatio = sngTemp
                UpdateResults()
            Else
                e.Cancel = True
                txtPWR.Select(0, txtPWR.Text.Length)
            End If

            EndProc(cstrProcName)
        Catch excError As Exception
            e.Cancel = True
            txtPWR.Select(0, txtPWR.Text.Length)
        End Try
    End Sub

    Private Sub txtTWL_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtTWL.Validating
        Const cstrProcName As String = "frmMain.txtTWL_Validating"
        Try
            BeginProc(cstrProcName)

            Dim sngTemp As Single = 0
            sngTemp = CSng(txtTWL.Text.Trim)
            ' The unit label beside this box is set by the radMetric and radUS handlers; the
            ' number goes to the check exactly as typed, with no unit conversion in this handler.
            If clsS.Validations.ValidateTargetWeeklyChange(sngTemp) Then
                sngTargetWeeklyChange = sngTemp
                UpdateResults()
            Else
                e.Cancel = True
                txtTWL.Select(0, txtTWL.Text.Length)
            End If

            EndProc(cstrProcName)
        Catch excError As Exception
            e.Cancel = True
            txtTWL.Select(0, txtTWL.Text.Length)
        End Try
    End Sub

    ''' <summary>
    ''' The carb, protein and fat links each open their own topic key, matching the three rows of
    ''' the daily breakdown filled in by ReadData.
    ''' </summary>
    Private Sub llbCarbs_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbCarbs.LinkClicked

        ProcStart(clsW.GetHelpURL(clsWS.HelpTopicKey.Carbs))
    End Sub

    Private Sub llbProtein_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbProtein.LinkClicked

        ProcStart(clsW.GetHelpURL(clsWS.HelpTopicKey.Protein))
    End Sub

    Private Sub llbFats_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbFats.LinkClicked

        ProcStart(clsW.GetHelpURL(clsWS.HelpTopicKey.Fats))
    End Sub

    ''' <summary>
    ''' The contact link goes through GetHelpURL like the article links, so its target comes from
    ''' clsW rather than from this form.
    ''' </summary>
    Private Sub llbContact_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbContact.LinkClicked
        ProcStart(clsW.GetHelpURL(clsWS.HelpTopicKey.ContactUs))
    End Sub

    Private Sub cboDAL_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDAL.SelectedIndexChanged
        Const cstrProcName As String = "frmMain.cboDAL_SelectedIndexChanged"
        Try
            BeginProc(cstrProcName)
            ' Changes raised before blnLoaded is set do not recompute the results.
            If blnLoaded Then
                ' UpdateResults uses cboDAL.SelectedIndex as an index into clsS.ActivityLevels,
                ' which works because ReadData fills the list from that array in the same order.
                UpdateResults()
            End If
            EndProc(cstrProcName)
        Catch excError As Exception
            ErrorMessage(cstrProcName, excError)
        End Try

    End Sub

    Private Sub clsW_OnMessage(ByVal strMessage As String) Handles clsW.OnMessage
        ' This runs at most once per GetInternetData call, after a failed fetch.
        llbStep.Visible = False
        ' Once a message arrives, lblMessage keeps only the latest text, and nothing here hides it
        ' again or shows llbStep again.
        lblMessage.Visible = True
        lblMessage.Text = strMessage
    End Sub

    Private Sub cboHelpTopics_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboHelpTopics.Click
        ' Clearing the selection first makes picking the same article again raise
        ' SelectedIndexChanged. The -1 change itself is skipped by the index check there.
        cboHelpTopics.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' The how-to and step-by-step articles open through GetHelpURL. Because clsW_OnMessage can
    ''' hide llbStep, the step-by-step handler below can then no longer be reached by a click.
    ''' </summary>
    Private Sub llbHowTo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbHowTo.LinkClicked
        ProcStart(clsW.GetHelpURL(clsWS.HelpTopicKey.How2))
    End Sub

    Private Sub llbStep_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbStep.LinkClicked
        ProcStart(clsW.GetHelpURL(clsWS.HelpTopicKey.StepbyStep))
    End Sub


End Class
