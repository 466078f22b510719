Imports System.Net
Imports System.Threading

''' <summary>
''' The calculator's jobs through frmMain, shown as modApplInit shows it, with no service reachable.
''' </summary>
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' Keeps the process-wide default proxy so that Dispose can put it back after the constructor
    ''' has replaced it.
    ''' </summary>
    Private ReadOnly objProxy As IWebProxy = WebRequest.DefaultWebProxy
    Private ReadOnly frm As frmMain

    Public Sub New()
        ' The proxy is set before the form is shown because showing it makes the service calls.
        ' Pointing every WebRequest at a free local port means those calls reach no service.
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", intFreePort())
        frm = frmShowMain()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Forms are closed before the proxy is restored, so nothing still open can make a call
        ' through the real proxy.
        CloseForms()
        WebRequest.DefaultWebProxy = objProxy
    End Sub

    Private Sub AssertResults(ByVal strBMI As String, ByVal strBEE As String, ByVal strTDEE As String, ByVal strDCT As String)
        ' Comparing one array lets a failure show all four outputs together.
        Assert.Equal({strBMI, strBEE, strTDEE, strDCT}, {frm.lblBMIOut.Text, frm.lblBEEOut.Text, frm.lblTDEEOut.Text, frm.lblDCTOut.Text})
    End Sub

    ''' <summary>
    ''' Small, medium and large frame, min and max.
    ''' </summary>
    Private Function strFrameWeights() As String()
        Return {frm.lblSmMinOut.Text, frm.lblSmMaxOut.Text, frm.lblMeMinOut.Text, frm.lblMeMaxOut.Text, frm.lblLaMinOut.Text, frm.lblLaMaxOut.Text}
    End Function

    <Fact>
    Public Sub StartShowsTheSplashAndTheDefaultsWithTheirResults()
        Dim frmSpl As frmSplash = Application.OpenForms.OfType(Of frmSplash).Single()
        Assert.True(frmSpl.Visible)
        Assert.Equal(modTypes.strVersion, frmSpl.lblVersion.Text)
        Dim objScreen As Rectangle = Screen.PrimaryScreen.WorkingArea
        ' Accepts centring within one pixel. For example, with 101 pixels to spare the range is 50
        ' to 51, whichever way the odd pixel was rounded.
        Assert.InRange(frm.Left, (objScreen.Width - frm.Width) \ 2, (objScreen.Width - frm.Width + 1) \ 2)
        Assert.InRange(frm.Top, (objScreen.Height - frm.Height) \ 2, (objScreen.Height - frm.Height + 1) \ 2)

        ' Defaults are in inches and pounds. The expected figures fit protein at 1.0 gram per
        ' pound (200 g, 800 cal at 4 each) and fats at 20% of the 2205 target (441 cal, 49 g at 9
        ' each). Carbs take the remaining 964 cal, which is 241 g.
        Assert.Equal({"40", "70", "200", "-1.0", "1.0", "20", "Average"}, _
                     {frm.txtAge.Text, frm.txtHeight.Text, frm.txtWeight.Text, frm.txtTWL.Text, frm.txtPWR.Text, frm.txtDHF.Text, frm.cboDAL.Text})
        AssertResults("28.70", "1932", "2705", "2205")
        Assert.Equal({"964", "800", "441", "241", "200", "49", "44", "36", "20", "132", "5"}, _
                     {frm.lblCCOut.Text, frm.lblCPOut.Text, frm.lblCFOut.Text, frm.lblGCOut.Text, frm.lblGPOut.Text, frm.lblGFOut.Text, _
                      frm.lblPCOut.Text, frm.lblPPOut.Text, frm.lblPFOut.Text, frm.lblDWMOut.Text, frm.lblMMDOut.Text})
        Assert.Equal({"144", "155", "150", "166", "160", "184"}, strFrameWeights())

        ' The splash stays up for its 3 seconds after the load is done.
        Dim datUntil As Date = Date.Now.AddSeconds(3.5)
        ' DoEvents keeps the message loop running so the splash's timer can fire; the wait is half
        ' a second longer than the splash's 3 seconds.
        Do While Date.Now < datUntil
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Assert.False(frmSpl.Visible)
    End Sub

    <Fact>
    Public Sub TypingAValueAndTabbingRecalculates()
        ' Tabbing to the height box is what makes the weight be checked and applied; the target
        ' stays 500 below TDEE, as it does at 200 lb.
        TypeInto(frm.txtWeight, "180", frm.txtHeight)
        AssertResults("25.83", "1808", "2531", "2031")
        Assert.Equal("180", frm.txtWeight.Text)
    End Sub

    <Fact>
    Public Sub EmptyOrOutOfRangeInputKeepsTheFocusAndTheResults()
        ' An empty age is rejected, and focus stays in the box.
        TypeInto(frm.txtAge, "", frm.txtHeight)
        Assert.True(frm.txtAge.Focused)

        ' Age is put back directly so that the next check is not blocked by the empty age.
        frm.txtAge.Text = "40"
        ' 401 lies just above the weight limit of 400, so the value is refused and selected, and
        ' the results stay those of 200 lb.
        TypeInto(frm.txtWeight, "401", frm.txtHeight)
        Assert.True(frm.txtWeight.Focused)
        Assert.Equal("401", frm.txtWeight.SelectedText)
        AssertResults("28.70", "1932", "2705", "2205")
    End Sub

    <Fact>
    Public Sub ChoosingAnActivityLevelRecalculates()
        ' With no level chosen the update fails; it must not block the updates after it.
        frm.cboDAL.SelectedIndex = -1
        Application.DoEvents()
        ' A default cursor shows that the failed update restored the cursor it had changed.
        Assert.Equal(Cursors.Default, Cursor.Current)
        ' Index 4 raises TDEE from 2705 to 3091, about 1.6 times the 1932 BEE, against about 1.4
        ' for Average.
        frm.cboDAL.SelectedIndex = 4
        Application.DoEvents()
        AssertResults("28.70", "1932", "3091", "2591")
    End Sub

    <Fact>
    Public Sub FemaleUsesTheFemaleConstants()
        ' Only BEE changes, so BMI stays at 28.70; the target is still 500 below TDEE, and fats
        ' still come to 20% of the target.
        frm.radFemale.Checked = True
        Application.DoEvents()
        AssertResults("28.70", "1665", "2331", "1831")
        Assert.Equal({"133", "149", "144", "163", "158", "180"}, strFrameWeights())
    End Sub

    <Fact>
    Public Sub MetricShowsMetricUnitsAndConvertsInputBack()
        ' Switching to metric converts the shown values: 70 in to 177.8 cm, 200 lb to 90.7 kg, 132
        ' to 3.9 lit, and the 144 lb frame minimum to 65.3 kg.
        frm.radMetric.Checked = True
        Application.DoEvents()
        Assert.Equal({"(cm)", "(kg)", "(kg)", "(lit)"}, {frm.lblUnitHeight.Text, frm.lblUnitWeight.Text, frm.lblUnitTWL.Text, frm.lblUnitDWM.Text})
        Assert.Equal({"177.8", "90.7", "-0.45", "3.9", "65.3"}, {frm.txtHeight.Text, frm.txtWeight.Text, frm.txtTWL.Text, frm.lblDWMOut.Text, frm.lblSmMinOut.Text})

        ' 100 kg is converted back to about 220.5 lb before calculating, so BMI rises by that
        ' ratio, from 28.70 to 31.63.
        TypeInto(frm.txtWeight, "100", frm.txtHeight)
        AssertResults("31.63", "2060", "2884", "2384")
    End Sub

    <Fact>
    Public Sub HelpButtonTogglesTheAboutPanelAndHoverShowsTips()
        Assert.False(frm.pnlAbout.Visible)
        ' Two clicks on the help panel open the about panel and then close it again.
        Raise(frm.pnlHelp, "OnClick", EventArgs.Empty)
        Assert.True(frm.pnlAbout.Visible)
        Assert.Equal(modTypes.strVersion, frm.lblVersion.Text)
        Raise(frm.pnlHelp, "OnClick", EventArgs.Empty)
        Assert.False(frm.pnlAbout.Visible)

        Raise(frm.pnlClose, "OnMouseEnter", EventArgs.Empty)
        Assert.True(frm.lblTipClose.Visible)
        Raise(frm.pnlClose, "OnMouseLeave", EventArgs.Empty)
        Assert.False(frm.lblTipClose.Visible)
    End Sub

    <Fact>
    Public Sub DraggingTheMovePadMovesTheWindowUntilTheButtonIsUp()
        Dim pntStart As Point = frm.Location
        ' The window moves by the pointer's change since the press: (30,8) minus (20,5) gives
        ' (+10,+3).
        Raise(frm.pnlMovePad, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 20, 5, 0))
        Raise(frm.pnlMovePad, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 30, 8, 0))
        Assert.Equal(New Point(pntStart.X + 10, pntStart.Y + 3), frm.Location)

        Raise(frm.pnlMovePad, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 30, 8, 0))
        ' After the button is released, moving the pointer with no button held leaves the window
        ' where it is.
        Raise(frm.pnlMovePad, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 60, 20, 0))
        Assert.Equal(New Point(pntStart.X + 10, pntStart.Y + 3), frm.Location)
    End Sub

End Class
