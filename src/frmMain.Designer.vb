Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
		Me.TabPage1 = New System.Windows.Forms.TabPage
		Me.cboDAL = New System.Windows.Forms.ComboBox
		Me.lblUnitDHF = New System.Windows.Forms.Label
		Me.txtDHF = New System.Windows.Forms.TextBox
		Me.txtPWR = New System.Windows.Forms.TextBox
		Me.lblUnitTWL = New System.Windows.Forms.Label
		Me.txtTWL = New System.Windows.Forms.TextBox
		Me.lblUnitWeight = New System.Windows.Forms.Label
		Me.lblUnitHeight = New System.Windows.Forms.Label
		Me.lblUnitAge = New System.Windows.Forms.Label
		Me.txtWeight = New System.Windows.Forms.TextBox
		Me.lblWeight = New System.Windows.Forms.Label
		Me.txtHeight = New System.Windows.Forms.TextBox
		Me.lblHeight = New System.Windows.Forms.Label
		Me.txtAge = New System.Windows.Forms.TextBox
		Me.lblAge = New System.Windows.Forms.Label
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.radMetric = New System.Windows.Forms.RadioButton
		Me.radUS = New System.Windows.Forms.RadioButton
		Me.pnlSex = New System.Windows.Forms.Panel
		Me.radFemale = New System.Windows.Forms.RadioButton
		Me.radMale = New System.Windows.Forms.RadioButton
		Me.lblBMIOut = New System.Windows.Forms.Label
		Me.lblLaFrame = New System.Windows.Forms.Label
		Me.lblLaMinOut = New System.Windows.Forms.Label
		Me.lblMeMinOut = New System.Windows.Forms.Label
		Me.lblSmMinOut = New System.Windows.Forms.Label
		Me.lblMin = New System.Windows.Forms.Label
		Me.lblMax = New System.Windows.Forms.Label
		Me.lblLaMaxOut = New System.Windows.Forms.Label
		Me.lblMeMaxOut = New System.Windows.Forms.Label
		Me.lblSmMaxOut = New System.Windows.Forms.Label
		Me.lblBEEOut = New System.Windows.Forms.Label
		Me.lblTDEEOut = New System.Windows.Forms.Label
		Me.lblDCTOut = New System.Windows.Forms.Label
		Me.lblPPOut = New System.Windows.Forms.Label
		Me.lblGPOut = New System.Windows.Forms.Label
		Me.lblCPOut = New System.Windows.Forms.Label
		Me.lblPCOut = New System.Windows.Forms.Label
		Me.lblGCOut = New System.Windows.Forms.Label
		Me.lblCCOut = New System.Windows.Forms.Label
		Me.lblPercent = New System.Windows.Forms.Label
		Me.lblGrams = New System.Windows.Forms.Label
		Me.lblCalories = New System.Windows.Forms.Label
		Me.lblPFOut = New System.Windows.Forms.Label
		Me.lblGFOut = New System.Windows.Forms.Label
		Me.lblCFOut = New System.Windows.Forms.Label
		Me.lblDWMOut = New System.Windows.Forms.Label
		Me.lblUnitDWM = New System.Windows.Forms.Label
		Me.lblMMDOut = New System.Windows.Forms.Label
		Me.pnlMovePad = New System.Windows.Forms.Panel
		Me.pnlName = New System.Windows.Forms.Panel
		Me.pnlMinimize = New System.Windows.Forms.Panel
		Me.pnlClose = New System.Windows.Forms.Panel
		Me.pnlHelp = New System.Windows.Forms.Panel
		Me.pnlAbout = New System.Windows.Forms.Panel
		Me.llbHowTo = New System.Windows.Forms.LinkLabel
		Me.llbContact = New System.Windows.Forms.LinkLabel
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblVersion = New System.Windows.Forms.Label
		Me.lblAbout = New System.Windows.Forms.Label
		Me.llbFenredex = New System.Windows.Forms.LinkLabel
		Me.lblTipHelp = New System.Windows.Forms.Label
		Me.lblTipMove = New System.Windows.Forms.Label
		Me.lblTipMinimize = New System.Windows.Forms.Label
		Me.lblTipClose = New System.Windows.Forms.Label
		Me.llbTWL = New System.Windows.Forms.LinkLabel
		Me.llbPWR = New System.Windows.Forms.LinkLabel
		Me.llbDHF = New System.Windows.Forms.LinkLabel
		Me.llbDAL = New System.Windows.Forms.LinkLabel
		Me.llbBMI = New System.Windows.Forms.LinkLabel
		Me.llbBEE = New System.Windows.Forms.LinkLabel
		Me.llbTDEE = New System.Windows.Forms.LinkLabel
		Me.llbDCT = New System.Windows.Forms.LinkLabel
		Me.llbTargetWeight = New System.Windows.Forms.LinkLabel
		Me.llbSmFrame = New System.Windows.Forms.LinkLabel
		Me.llbMeFrame = New System.Windows.Forms.LinkLabel
		Me.llbLaFrame = New System.Windows.Forms.LinkLabel
		Me.lblMeFrame = New System.Windows.Forms.Label
		Me.lblSmFrame = New System.Windows.Forms.Label
		Me.llbDailyBreakdown = New System.Windows.Forms.LinkLabel
		Me.llbDWM = New System.Windows.Forms.LinkLabel
		Me.llbMMD = New System.Windows.Forms.LinkLabel
		Me.llbCarbs = New System.Windows.Forms.LinkLabel
		Me.llbProtein = New System.Windows.Forms.LinkLabel
		Me.llbFats = New System.Windows.Forms.LinkLabel
		Me.cboHelpTopics = New System.Windows.Forms.ComboBox
		Me.lblAdditionalTopics = New System.Windows.Forms.Label
		Me.lblMessage = New System.Windows.Forms.Label
		Me.lblCurrent = New System.Windows.Forms.Label
		Me.lblNew = New System.Windows.Forms.Label
		Me.llbStep = New System.Windows.Forms.LinkLabel
		Me.Panel1.SuspendLayout()
		Me.pnlSex.SuspendLayout()
		Me.pnlAbout.SuspendLayout()
		Me.SuspendLayout()
		'
		'TabPage1
		'
		Me.TabPage1.Location = New System.Drawing.Point(4, 22)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Size = New System.Drawing.Size(296, 190)
		Me.TabPage1.TabIndex = 1
		Me.TabPage1.Text = "Results"
		'
		'cboDAL
		'
		Me.cboDAL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboDAL.Location = New System.Drawing.Point(136, 176)
		Me.cboDAL.Name = "cboDAL"
		Me.cboDAL.Size = New System.Drawing.Size(152, 21)
		Me.cboDAL.TabIndex = 7
		'
		'lblUnitDHF
		'
		Me.lblUnitDHF.BackColor = System.Drawing.Color.Transparent
		Me.lblUnitDHF.Location = New System.Drawing.Point(176, 160)
		Me.lblUnitDHF.Name = "lblUnitDHF"
		Me.lblUnitDHF.Size = New System.Drawing.Size(48, 16)
		Me.lblUnitDHF.TabIndex = 107
		Me.lblUnitDHF.Text = "(%)"
		'
		'txtDHF
		'
		Me.txtDHF.Location = New System.Drawing.Point(136, 152)
		Me.txtDHF.MaxLength = 6
		Me.txtDHF.Name = "txtDHF"
		Me.txtDHF.Size = New System.Drawing.Size(40, 20)
		Me.txtDHF.TabIndex = 6
		Me.txtDHF.Text = ""
		Me.txtDHF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtPWR
		'
		Me.txtPWR.Location = New System.Drawing.Point(152, 128)
		Me.txtPWR.MaxLength = 5
		Me.txtPWR.Name = "txtPWR"
		Me.txtPWR.Size = New System.Drawing.Size(40, 20)
		Me.txtPWR.TabIndex = 5
		Me.txtPWR.Text = ""
		Me.txtPWR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'lblUnitTWL
		'
		Me.lblUnitTWL.BackColor = System.Drawing.Color.Transparent
		Me.lblUnitTWL.Location = New System.Drawing.Point(200, 112)
		Me.lblUnitTWL.Name = "lblUnitTWL"
		Me.lblUnitTWL.Size = New System.Drawing.Size(48, 16)
		Me.lblUnitTWL.TabIndex = 106
		Me.lblUnitTWL.Text = "(lbs)"
		'
		'txtTWL
		'
		Me.txtTWL.Location = New System.Drawing.Point(160, 104)
		Me.txtTWL.MaxLength = 5
		Me.txtTWL.Name = "txtTWL"
		Me.txtTWL.Size = New System.Drawing.Size(40, 20)
		Me.txtTWL.TabIndex = 4
		Me.txtTWL.Text = ""
		Me.txtTWL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'lblUnitWeight
		'
		Me.lblUnitWeight.BackColor = System.Drawing.Color.Transparent
		Me.lblUnitWeight.Location = New System.Drawing.Point(128, 88)
		Me.lblUnitWeight.Name = "lblUnitWeight"
		Me.lblUnitWeight.Size = New System.Drawing.Size(48, 16)
		Me.lblUnitWeight.TabIndex = 105
		Me.lblUnitWeight.Text = "(lbs)"
		'
		'lblUnitHeight
		'
		Me.lblUnitHeight.BackColor = System.Drawing.Color.Transparent
		Me.lblUnitHeight.Location = New System.Drawing.Point(128, 64)
		Me.lblUnitHeight.Name = "lblUnitHeight"
		Me.lblUnitHeight.Size = New System.Drawing.Size(48, 16)
		Me.lblUnitHeight.TabIndex = 104
		Me.lblUnitHeight.Text = "(in)"
		'
		'lblUnitAge
		'
		Me.lblUnitAge.BackColor = System.Drawing.Color.Transparent
		Me.lblUnitAge.Location = New System.Drawing.Point(128, 40)
		Me.lblUnitAge.Name = "lblUnitAge"
		Me.lblUnitAge.Size = New System.Drawing.Size(48, 16)
		Me.lblUnitAge.TabIndex = 103
		Me.lblUnitAge.Text = "(years)"
		'
		'txtWeight
		'
		Me.txtWeight.Location = New System.Drawing.Point(88, 80)
		Me.txtWeight.MaxLength = 5
		Me.txtWeight.Name = "txtWeight"
		Me.txtWeight.Size = New System.Drawing.Size(40, 20)
		Me.txtWeight.TabIndex = 3
		Me.txtWeight.Text = ""
		Me.txtWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'lblWeight
		'
		Me.lblWeight.BackColor = System.Drawing.Color.Transparent
		Me.lblWeight.Location = New System.Drawing.Point(40, 88)
		Me.lblWeight.Name = "lblWeight"
		Me.lblWeight.Size = New System.Drawing.Size(40, 16)
		Me.lblWeight.TabIndex = 102
		Me.lblWeight.Text = "Weight"
		'
		'txtHeight
		'
		Me.txtHeight.Location = New System.Drawing.Point(88, 56)
		Me.txtHeight.MaxLength = 5
		Me.txtHeight.Name = "txtHeight"
		Me.txtHeight.Size = New System.Drawing.Size(40, 20)
		Me.txtHeight.TabIndex = 2
		Me.txtHeight.Text = ""
		Me.txtHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'lblHeight
		'
		Me.lblHeight.BackColor = System.Drawing.Color.Transparent
		Me.lblHeight.Location = New System.Drawing.Point(40, 64)
		Me.lblHeight.Name = "lblHeight"
		Me.lblHeight.Size = New System.Drawing.Size(40, 16)
		Me.lblHeight.TabIndex = 101
		Me.lblHeight.Text = "Height"
		'
		'txtAge
		'
		Me.txtAge.Location = New System.Drawing.Point(88, 32)
		Me.txtAge.MaxLength = 5
		Me.txtAge.Name = "txtAge"
		Me.txtAge.Size = New System.Drawing.Size(40, 20)
		Me.txtAge.TabIndex = 1
		Me.txtAge.Text = ""
		Me.txtAge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'lblAge
		'
		Me.lblAge.BackColor = System.Drawing.Color.Transparent
		Me.lblAge.Location = New System.Drawing.Point(40, 40)
		Me.lblAge.Name = "lblAge"
		Me.lblAge.Size = New System.Drawing.Size(40, 16)
		Me.lblAge.TabIndex = 100
		Me.lblAge.Text = "Age"
		'
		'Panel1
		'
		Me.Panel1.BackColor = System.Drawing.Color.Transparent
		Me.Panel1.Controls.Add(Me.radMetric)
		Me.Panel1.Controls.Add(Me.radUS)
		Me.Panel1.Location = New System.Drawing.Point(200, 64)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(128, 32)
		Me.Panel1.TabIndex = 11
		'
		'radMetric
		'
		Me.radMetric.Location = New System.Drawing.Point(56, 8)
		Me.radMetric.Name = "radMetric"
		Me.radMetric.Size = New System.Drawing.Size(64, 16)
		Me.radMetric.TabIndex = 11
		Me.radMetric.Text = "Metric"
		'
		'radUS
		'
		Me.radUS.Checked = True
		Me.radUS.Location = New System.Drawing.Point(8, 8)
		Me.radUS.Name = "radUS"
		Me.radUS.Size = New System.Drawing.Size(48, 16)
		Me.radUS.TabIndex = 10
		Me.radUS.TabStop = True
		Me.radUS.Text = "US"
		'
		'pnlSex
		'
		Me.pnlSex.BackColor = System.Drawing.Color.Transparent
		Me.pnlSex.Controls.Add(Me.radFemale)
		Me.pnlSex.Controls.Add(Me.radMale)
		Me.pnlSex.Location = New System.Drawing.Point(200, 32)
		Me.pnlSex.Name = "pnlSex"
		Me.pnlSex.Size = New System.Drawing.Size(128, 32)
		Me.pnlSex.TabIndex = 8
		'
		'radFemale
		'
		Me.radFemale.Location = New System.Drawing.Point(56, 8)
		Me.radFemale.Name = "radFemale"
		Me.radFemale.Size = New System.Drawing.Size(64, 16)
		Me.radFemale.TabIndex = 9
		Me.radFemale.Text = "Female"
		'
		'radMale
		'
		Me.radMale.Checked = True
		Me.radMale.Location = New System.Drawing.Point(8, 8)
		Me.radMale.Name = "radMale"
		Me.radMale.Size = New System.Drawing.Size(48, 16)
		Me.radMale.TabIndex = 8
		Me.radMale.TabStop = True
		Me.radMale.Text = "Male"
		'
		'lblBMIOut
		'
		Me.lblBMIOut.BackColor = System.Drawing.Color.Transparent
		Me.lblBMIOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBMIOut.Location = New System.Drawing.Point(344, 304)
		Me.lblBMIOut.Name = "lblBMIOut"
		Me.lblBMIOut.Size = New System.Drawing.Size(48, 16)
		Me.lblBMIOut.TabIndex = 108
		Me.lblBMIOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblLaFrame
		'
		Me.lblLaFrame.BackColor = System.Drawing.Color.Transparent
		Me.lblLaFrame.Location = New System.Drawing.Point(408, 352)
		Me.lblLaFrame.Name = "lblLaFrame"
		Me.lblLaFrame.Size = New System.Drawing.Size(80, 16)
		Me.lblLaFrame.TabIndex = 114
		Me.lblLaFrame.Text = "Large Frame"
		Me.lblLaFrame.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblLaMinOut
		'
		Me.lblLaMinOut.BackColor = System.Drawing.Color.Transparent
		Me.lblLaMinOut.Location = New System.Drawing.Point(488, 352)
		Me.lblLaMinOut.Name = "lblLaMinOut"
		Me.lblLaMinOut.Size = New System.Drawing.Size(40, 16)
		Me.lblLaMinOut.TabIndex = 118
		Me.lblLaMinOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblMeMinOut
		'
		Me.lblMeMinOut.BackColor = System.Drawing.Color.Transparent
		Me.lblMeMinOut.Location = New System.Drawing.Point(488, 336)
		Me.lblMeMinOut.Name = "lblMeMinOut"
		Me.lblMeMinOut.Size = New System.Drawing.Size(40, 16)
		Me.lblMeMinOut.TabIndex = 117
		Me.lblMeMinOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblSmMinOut
		'
		Me.lblSmMinOut.BackColor = System.Drawing.Color.Transparent
		Me.lblSmMinOut.Location = New System.Drawing.Point(488, 320)
		Me.lblSmMinOut.Name = "lblSmMinOut"
		Me.lblSmMinOut.Size = New System.Drawing.Size(40, 16)
		Me.lblSmMinOut.TabIndex = 116
		Me.lblSmMinOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblMin
		'
		Me.lblMin.BackColor = System.Drawing.Color.Transparent
		Me.lblMin.Location = New System.Drawing.Point(488, 304)
		Me.lblMin.Name = "lblMin"
		Me.lblMin.Size = New System.Drawing.Size(40, 16)
		Me.lblMin.TabIndex = 115
		Me.lblMin.Text = "Min"
		Me.lblMin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblMax
		'
		Me.lblMax.BackColor = System.Drawing.Color.Transparent
		Me.lblMax.Location = New System.Drawing.Point(528, 304)
		Me.lblMax.Name = "lblMax"
		Me.lblMax.Size = New System.Drawing.Size(40, 16)
		Me.lblMax.TabIndex = 119
		Me.lblMax.Text = "Max"
		Me.lblMax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblLaMaxOut
		'
		Me.lblLaMaxOut.BackColor = System.Drawing.Color.Transparent
		Me.lblLaMaxOut.Location = New System.Drawing.Point(528, 352)
		Me.lblLaMaxOut.Name = "lblLaMaxOut"
		Me.lblLaMaxOut.Size = New System.Drawing.Size(40, 16)
		Me.lblLaMaxOut.TabIndex = 122
		Me.lblLaMaxOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblMeMaxOut
		'
		Me.lblMeMaxOut.BackColor = System.Drawing.Color.Transparent
		Me.lblMeMaxOut.Location = New System.Drawing.Point(528, 336)
		Me.lblMeMaxOut.Name = "lblMeMaxOut"
		Me.lblMeMaxOut.Size = New System.Drawing.Size(40, 16)
		Me.lblMeMaxOut.TabIndex = 121
		Me.lblMeMaxOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblSmMaxOut
		'
		Me.lblSmMaxOut.BackColor = System.Drawing.Color.Transparent
		Me.lblSmMaxOut.Location = New System.Drawing.Point(528, 320)
		Me.lblSmMaxOut.Name = "lblSmMaxOut"
		Me.lblSmMaxOut.Size = New System.Drawing.Size(40, 16)
		Me.lblSmMaxOut.TabIndex = 120
		Me.lblSmMaxOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblBEEOut
		'
		Me.lblBEEOut.BackColor = System.Drawing.Color.Transparent
		Me.lblBEEOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBEEOut.Location = New System.Drawing.Point(344, 320)
		Me.lblBEEOut.Name = "lblBEEOut"
		Me.lblBEEOut.Size = New System.Drawing.Size(48, 16)
		Me.lblBEEOut.TabIndex = 109
		Me.lblBEEOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblTDEEOut
		'
		Me.lblTDEEOut.BackColor = System.Drawing.Color.Transparent
		Me.lblTDEEOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTDEEOut.Location = New System.Drawing.Point(344, 336)
		Me.lblTDEEOut.Name = "lblTDEEOut"
		Me.lblTDEEOut.Size = New System.Drawing.Size(48, 16)
		Me.lblTDEEOut.TabIndex = 110
		Me.lblTDEEOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblDCTOut
		'
		Me.lblDCTOut.BackColor = System.Drawing.Color.Transparent
		Me.lblDCTOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDCTOut.Location = New System.Drawing.Point(512, 210)
		Me.lblDCTOut.Name = "lblDCTOut"
		Me.lblDCTOut.Size = New System.Drawing.Size(56, 16)
		Me.lblDCTOut.TabIndex = 111
		Me.lblDCTOut.TextAlign = System.Drawing.ContentAlignment.BottomRight
		'
		'lblPPOut
		'
		Me.lblPPOut.BackColor = System.Drawing.Color.Transparent
		Me.lblPPOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPPOut.Location = New System.Drawing.Point(456, 280)
		Me.lblPPOut.Name = "lblPPOut"
		Me.lblPPOut.Size = New System.Drawing.Size(56, 16)
		Me.lblPPOut.TabIndex = 133
		Me.lblPPOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblGPOut
		'
		Me.lblGPOut.BackColor = System.Drawing.Color.Transparent
		Me.lblGPOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGPOut.Location = New System.Drawing.Point(456, 264)
		Me.lblGPOut.Name = "lblGPOut"
		Me.lblGPOut.Size = New System.Drawing.Size(56, 16)
		Me.lblGPOut.TabIndex = 132
		Me.lblGPOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblCPOut
		'
		Me.lblCPOut.BackColor = System.Drawing.Color.Transparent
		Me.lblCPOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCPOut.Location = New System.Drawing.Point(456, 248)
		Me.lblCPOut.Name = "lblCPOut"
		Me.lblCPOut.Size = New System.Drawing.Size(56, 16)
		Me.lblCPOut.TabIndex = 131
		Me.lblCPOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblPCOut
		'
		Me.lblPCOut.BackColor = System.Drawing.Color.Transparent
		Me.lblPCOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPCOut.Location = New System.Drawing.Point(400, 280)
		Me.lblPCOut.Name = "lblPCOut"
		Me.lblPCOut.Size = New System.Drawing.Size(56, 16)
		Me.lblPCOut.TabIndex = 129
		Me.lblPCOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblGCOut
		'
		Me.lblGCOut.BackColor = System.Drawing.Color.Transparent
		Me.lblGCOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGCOut.Location = New System.Drawing.Point(400, 264)
		Me.lblGCOut.Name = "lblGCOut"
		Me.lblGCOut.Size = New System.Drawing.Size(56, 16)
		Me.lblGCOut.TabIndex = 128
		Me.lblGCOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblCCOut
		'
		Me.lblCCOut.BackColor = System.Drawing.Color.Transparent
		Me.lblCCOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCCOut.Location = New System.Drawing.Point(400, 248)
		Me.lblCCOut.Name = "lblCCOut"
		Me.lblCCOut.Size = New System.Drawing.Size(56, 16)
		Me.lblCCOut.TabIndex = 127
		Me.lblCCOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblPercent
		'
		Me.lblPercent.BackColor = System.Drawing.Color.Transparent
		Me.lblPercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPercent.Location = New System.Drawing.Point(296, 280)
		Me.lblPercent.Name = "lblPercent"
		Me.lblPercent.Size = New System.Drawing.Size(96, 16)
		Me.lblPercent.TabIndex = 125
		Me.lblPercent.Text = "%"
		Me.lblPercent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblGrams
		'
		Me.lblGrams.BackColor = System.Drawing.Color.Transparent
		Me.lblGrams.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGrams.Location = New System.Drawing.Point(296, 264)
		Me.lblGrams.Name = "lblGrams"
		Me.lblGrams.Size = New System.Drawing.Size(96, 16)
		Me.lblGrams.TabIndex = 124
		Me.lblGrams.Text = "Grams"
		Me.lblGrams.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblCalories
		'
		Me.lblCalories.BackColor = System.Drawing.Color.Transparent
		Me.lblCalories.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCalories.Location = New System.Drawing.Point(296, 248)
		Me.lblCalories.Name = "lblCalories"
		Me.lblCalories.Size = New System.Drawing.Size(96, 16)
		Me.lblCalories.TabIndex = 123
		Me.lblCalories.Text = "Calories"
		Me.lblCalories.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblPFOut
		'
		Me.lblPFOut.BackColor = System.Drawing.Color.Transparent
		Me.lblPFOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPFOut.Location = New System.Drawing.Point(512, 280)
		Me.lblPFOut.Name = "lblPFOut"
		Me.lblPFOut.Size = New System.Drawing.Size(56, 16)
		Me.lblPFOut.TabIndex = 137
		Me.lblPFOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblGFOut
		'
		Me.lblGFOut.BackColor = System.Drawing.Color.Transparent
		Me.lblGFOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGFOut.Location = New System.Drawing.Point(512, 264)
		Me.lblGFOut.Name = "lblGFOut"
		Me.lblGFOut.Size = New System.Drawing.Size(56, 16)
		Me.lblGFOut.TabIndex = 136
		Me.lblGFOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblCFOut
		'
		Me.lblCFOut.BackColor = System.Drawing.Color.Transparent
		Me.lblCFOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCFOut.Location = New System.Drawing.Point(512, 248)
		Me.lblCFOut.Name = "lblCFOut"
		Me.lblCFOut.Size = New System.Drawing.Size(56, 16)
		Me.lblCFOut.TabIndex = 135
		Me.lblCFOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblDWMOut
		'
		Me.lblDWMOut.BackColor = System.Drawing.Color.Transparent
		Me.lblDWMOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDWMOut.Location = New System.Drawing.Point(304, 136)
		Me.lblDWMOut.Name = "lblDWMOut"
		Me.lblDWMOut.Size = New System.Drawing.Size(40, 16)
		Me.lblDWMOut.TabIndex = 138
		Me.lblDWMOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblUnitDWM
		'
		Me.lblUnitDWM.BackColor = System.Drawing.Color.Transparent
		Me.lblUnitDWM.Location = New System.Drawing.Point(344, 136)
		Me.lblUnitDWM.Name = "lblUnitDWM"
		Me.lblUnitDWM.Size = New System.Drawing.Size(24, 16)
		Me.lblUnitDWM.TabIndex = 140
		Me.lblUnitDWM.Text = "(oz)"
		'
		'lblMMDOut
		'
		Me.lblMMDOut.BackColor = System.Drawing.Color.Transparent
		Me.lblMMDOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMMDOut.Location = New System.Drawing.Point(312, 112)
		Me.lblMMDOut.Name = "lblMMDOut"
		Me.lblMMDOut.Size = New System.Drawing.Size(32, 16)
		Me.lblMMDOut.TabIndex = 139
		Me.lblMMDOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'pnlMovePad
		'
		Me.pnlMovePad.BackColor = System.Drawing.Color.Transparent
		Me.pnlMovePad.Location = New System.Drawing.Point(424, 136)
		Me.pnlMovePad.Name = "pnlMovePad"
		Me.pnlMovePad.Size = New System.Drawing.Size(150, 40)
		Me.pnlMovePad.TabIndex = 201
		'
		'pnlName
		'
		Me.pnlName.Location = New System.Drawing.Point(376, 64)
		Me.pnlName.Name = "pnlName"
		Me.pnlName.Size = New System.Drawing.Size(248, 61)
		Me.pnlName.TabIndex = 204
		'
		'pnlMinimize
		'
		Me.pnlMinimize.Location = New System.Drawing.Point(584, 160)
		Me.pnlMinimize.Name = "pnlMinimize"
		Me.pnlMinimize.Size = New System.Drawing.Size(24, 24)
		Me.pnlMinimize.TabIndex = 202
		'
		'pnlClose
		'
		Me.pnlClose.Location = New System.Drawing.Point(616, 176)
		Me.pnlClose.Name = "pnlClose"
		Me.pnlClose.Size = New System.Drawing.Size(24, 24)
		Me.pnlClose.TabIndex = 203
		'
		'pnlHelp
		'
		Me.pnlHelp.Location = New System.Drawing.Point(392, 128)
		Me.pnlHelp.Name = "pnlHelp"
		Me.pnlHelp.Size = New System.Drawing.Size(21, 32)
		Me.pnlHelp.TabIndex = 200
		'
		'pnlAbout
		'
		Me.pnlAbout.BackColor = System.Drawing.SystemColors.Control
		Me.pnlAbout.Controls.Add(Me.llbHowTo)
		Me.pnlAbout.Controls.Add(Me.llbContact)
		Me.pnlAbout.Controls.Add(Me.Label1)
		Me.pnlAbout.Controls.Add(Me.lblVersion)
		Me.pnlAbout.Controls.Add(Me.lblAbout)
		Me.pnlAbout.Controls.Add(Me.llbFenredex)
		Me.pnlAbout.Location = New System.Drawing.Point(8, 264)
		Me.pnlAbout.Name = "pnlAbout"
		Me.pnlAbout.Size = New System.Drawing.Size(240, 152)
		Me.pnlAbout.TabIndex = 200
		Me.pnlAbout.Visible = False
		'
		'llbHowTo
		'
		Me.llbHowTo.BackColor = System.Drawing.Color.Transparent
		Me.llbHowTo.Location = New System.Drawing.Point(8, 94)
		Me.llbHowTo.Name = "llbHowTo"
		Me.llbHowTo.Size = New System.Drawing.Size(224, 16)
		Me.llbHowTo.TabIndex = 145
		Me.llbHowTo.TabStop = True
		Me.llbHowTo.Text = "How to Use the Fenredex Health Guide"
		Me.llbHowTo.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'llbContact
		'
		Me.llbContact.BackColor = System.Drawing.Color.Transparent
		Me.llbContact.Location = New System.Drawing.Point(144, 112)
		Me.llbContact.Name = "llbContact"
		Me.llbContact.Size = New System.Drawing.Size(64, 16)
		Me.llbContact.TabIndex = 29
		Me.llbContact.TabStop = True
		Me.llbContact.Text = "Contact Us"
		Me.llbContact.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Location = New System.Drawing.Point(16, 112)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(136, 16)
		Me.Label1.TabIndex = 144
		Me.Label1.Text = "Problems or Questions?"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblVersion
		'
		Me.lblVersion.BackColor = System.Drawing.Color.Transparent
		Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblVersion.Location = New System.Drawing.Point(56, 12)
		Me.lblVersion.Name = "lblVersion"
		Me.lblVersion.Size = New System.Drawing.Size(120, 16)
		Me.lblVersion.TabIndex = 141
		Me.lblVersion.Text = "Version #"
		Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblAbout
		'
		Me.lblAbout.BackColor = System.Drawing.Color.Transparent
		Me.lblAbout.Location = New System.Drawing.Point(8, 28)
		Me.lblAbout.Name = "lblAbout"
		Me.lblAbout.Size = New System.Drawing.Size(224, 64)
		Me.lblAbout.TabIndex = 142
		Me.lblAbout.Text = "Enter a value for each textbox. The results will calculate automatically when you " & _
		"hit the <tab> key. Don't forget to correctly specify sex and units. Click on hyp" & _
		"erlinks for more information about each entry."
		Me.lblAbout.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'llbFenredex
		'
		Me.llbFenredex.BackColor = System.Drawing.Color.Transparent
		Me.llbFenredex.Location = New System.Drawing.Point(56, 128)
		Me.llbFenredex.Name = "llbFenredex"
		Me.llbFenredex.Size = New System.Drawing.Size(120, 16)
		Me.llbFenredex.TabIndex = 28
		Me.llbFenredex.TabStop = True
		Me.llbFenredex.Text = "www.fenredex.com"
		Me.llbFenredex.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblTipHelp
		'
		Me.lblTipHelp.BackColor = System.Drawing.Color.Black
		Me.lblTipHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTipHelp.ForeColor = System.Drawing.Color.Red
		Me.lblTipHelp.Location = New System.Drawing.Point(376, 40)
		Me.lblTipHelp.Name = "lblTipHelp"
		Me.lblTipHelp.Size = New System.Drawing.Size(32, 16)
		Me.lblTipHelp.TabIndex = 205
		Me.lblTipHelp.Text = "Help"
		Me.lblTipHelp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblTipHelp.Visible = False
		'
		'lblTipMove
		'
		Me.lblTipMove.BackColor = System.Drawing.Color.Black
		Me.lblTipMove.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTipMove.ForeColor = System.Drawing.Color.Red
		Me.lblTipMove.Location = New System.Drawing.Point(424, 40)
		Me.lblTipMove.Name = "lblTipMove"
		Me.lblTipMove.Size = New System.Drawing.Size(40, 16)
		Me.lblTipMove.TabIndex = 206
		Me.lblTipMove.Text = "Move"
		Me.lblTipMove.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblTipMove.Visible = False
		'
		'lblTipMinimize
		'
		Me.lblTipMinimize.BackColor = System.Drawing.Color.Black
		Me.lblTipMinimize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTipMinimize.ForeColor = System.Drawing.Color.Red
		Me.lblTipMinimize.Location = New System.Drawing.Point(544, 40)
		Me.lblTipMinimize.Name = "lblTipMinimize"
		Me.lblTipMinimize.Size = New System.Drawing.Size(56, 16)
		Me.lblTipMinimize.TabIndex = 207
		Me.lblTipMinimize.Text = "Minimize"
		Me.lblTipMinimize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblTipMinimize.Visible = False
		'
		'lblTipClose
		'
		Me.lblTipClose.BackColor = System.Drawing.Color.Black
		Me.lblTipClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTipClose.ForeColor = System.Drawing.Color.Red
		Me.lblTipClose.Location = New System.Drawing.Point(600, 40)
		Me.lblTipClose.Name = "lblTipClose"
		Me.lblTipClose.Size = New System.Drawing.Size(40, 16)
		Me.lblTipClose.TabIndex = 208
		Me.lblTipClose.Text = "Close"
		Me.lblTipClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblTipClose.Visible = False
		'
		'llbTWL
		'
		Me.llbTWL.BackColor = System.Drawing.Color.Transparent
		Me.llbTWL.Location = New System.Drawing.Point(40, 112)
		Me.llbTWL.Name = "llbTWL"
		Me.llbTWL.Size = New System.Drawing.Size(120, 16)
		Me.llbTWL.TabIndex = 13
		Me.llbTWL.TabStop = True
		Me.llbTWL.Text = "Target Weekly Change"
		'
		'llbPWR
		'
		Me.llbPWR.BackColor = System.Drawing.Color.Transparent
		Me.llbPWR.Location = New System.Drawing.Point(40, 136)
		Me.llbPWR.Name = "llbPWR"
		Me.llbPWR.Size = New System.Drawing.Size(112, 16)
		Me.llbPWR.TabIndex = 14
		Me.llbPWR.TabStop = True
		Me.llbPWR.Text = "Protein/Weight Ratio"
		'
		'llbDHF
		'
		Me.llbDHF.BackColor = System.Drawing.Color.Transparent
		Me.llbDHF.Location = New System.Drawing.Point(40, 160)
		Me.llbDHF.Name = "llbDHF"
		Me.llbDHF.Size = New System.Drawing.Size(96, 16)
		Me.llbDHF.TabIndex = 15
		Me.llbDHF.TabStop = True
		Me.llbDHF.Text = "Daily Healthy Fats"
		'
		'llbDAL
		'
		Me.llbDAL.BackColor = System.Drawing.Color.Transparent
		Me.llbDAL.Location = New System.Drawing.Point(40, 184)
		Me.llbDAL.Name = "llbDAL"
		Me.llbDAL.Size = New System.Drawing.Size(104, 16)
		Me.llbDAL.TabIndex = 16
		Me.llbDAL.TabStop = True
		Me.llbDAL.Text = "Daily Activity Level"
		'
		'llbBMI
		'
		Me.llbBMI.BackColor = System.Drawing.Color.Transparent
		Me.llbBMI.Location = New System.Drawing.Point(312, 304)
		Me.llbBMI.Name = "llbBMI"
		Me.llbBMI.Size = New System.Drawing.Size(24, 16)
		Me.llbBMI.TabIndex = 19
		Me.llbBMI.TabStop = True
		Me.llbBMI.Text = "BMI"
		Me.llbBMI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'llbBEE
		'
		Me.llbBEE.BackColor = System.Drawing.Color.Transparent
		Me.llbBEE.Location = New System.Drawing.Point(312, 320)
		Me.llbBEE.Name = "llbBEE"
		Me.llbBEE.Size = New System.Drawing.Size(32, 16)
		Me.llbBEE.TabIndex = 20
		Me.llbBEE.TabStop = True
		Me.llbBEE.Text = "BEE"
		Me.llbBEE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'llbTDEE
		'
		Me.llbTDEE.BackColor = System.Drawing.Color.Transparent
		Me.llbTDEE.Location = New System.Drawing.Point(312, 336)
		Me.llbTDEE.Name = "llbTDEE"
		Me.llbTDEE.Size = New System.Drawing.Size(40, 16)
		Me.llbTDEE.TabIndex = 21
		Me.llbTDEE.TabStop = True
		Me.llbTDEE.Text = "TDEE"
		Me.llbTDEE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'llbDCT
		'
		Me.llbDCT.BackColor = System.Drawing.Color.Transparent
		Me.llbDCT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.llbDCT.Location = New System.Drawing.Point(392, 208)
		Me.llbDCT.Name = "llbDCT"
		Me.llbDCT.Size = New System.Drawing.Size(136, 16)
		Me.llbDCT.TabIndex = 22
		Me.llbDCT.TabStop = True
		Me.llbDCT.Text = "Daily Calorie Target"
		'
		'llbTargetWeight
		'
		Me.llbTargetWeight.BackColor = System.Drawing.Color.Transparent
		Me.llbTargetWeight.Location = New System.Drawing.Point(408, 304)
		Me.llbTargetWeight.Name = "llbTargetWeight"
		Me.llbTargetWeight.Size = New System.Drawing.Size(80, 16)
		Me.llbTargetWeight.TabIndex = 23
		Me.llbTargetWeight.TabStop = True
		Me.llbTargetWeight.Text = "Target Weight"
		'
		'llbSmFrame
		'
		Me.llbSmFrame.BackColor = System.Drawing.Color.Transparent
		Me.llbSmFrame.Location = New System.Drawing.Point(408, 192)
		Me.llbSmFrame.Name = "llbSmFrame"
		Me.llbSmFrame.Size = New System.Drawing.Size(24, 16)
		Me.llbSmFrame.TabIndex = 133
		Me.llbSmFrame.TabStop = True
		Me.llbSmFrame.Text = "BMI"
		'
		'llbMeFrame
		'
		Me.llbMeFrame.BackColor = System.Drawing.Color.Transparent
		Me.llbMeFrame.Location = New System.Drawing.Point(376, 192)
		Me.llbMeFrame.Name = "llbMeFrame"
		Me.llbMeFrame.Size = New System.Drawing.Size(80, 16)
		Me.llbMeFrame.TabIndex = 134
		Me.llbMeFrame.TabStop = True
		Me.llbMeFrame.Text = "Medium Frame"
		Me.llbMeFrame.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'llbLaFrame
		'
		Me.llbLaFrame.BackColor = System.Drawing.Color.Transparent
		Me.llbLaFrame.Location = New System.Drawing.Point(400, 192)
		Me.llbLaFrame.Name = "llbLaFrame"
		Me.llbLaFrame.Size = New System.Drawing.Size(80, 16)
		Me.llbLaFrame.TabIndex = 135
		Me.llbLaFrame.TabStop = True
		Me.llbLaFrame.Text = "Small Frame"
		Me.llbLaFrame.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblMeFrame
		'
		Me.lblMeFrame.BackColor = System.Drawing.Color.Transparent
		Me.lblMeFrame.Location = New System.Drawing.Point(408, 336)
		Me.lblMeFrame.Name = "lblMeFrame"
		Me.lblMeFrame.Size = New System.Drawing.Size(80, 16)
		Me.lblMeFrame.TabIndex = 113
		Me.lblMeFrame.Text = "Medium Frame"
		Me.lblMeFrame.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblSmFrame
		'
		Me.lblSmFrame.BackColor = System.Drawing.Color.Transparent
		Me.lblSmFrame.Location = New System.Drawing.Point(408, 320)
		Me.lblSmFrame.Name = "lblSmFrame"
		Me.lblSmFrame.Size = New System.Drawing.Size(80, 16)
		Me.lblSmFrame.TabIndex = 112
		Me.lblSmFrame.Text = "Small Frame"
		Me.lblSmFrame.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'llbDailyBreakdown
		'
		Me.llbDailyBreakdown.BackColor = System.Drawing.Color.Transparent
		Me.llbDailyBreakdown.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.llbDailyBreakdown.Location = New System.Drawing.Point(280, 232)
		Me.llbDailyBreakdown.Name = "llbDailyBreakdown"
		Me.llbDailyBreakdown.Size = New System.Drawing.Size(112, 16)
		Me.llbDailyBreakdown.TabIndex = 24
		Me.llbDailyBreakdown.TabStop = True
		Me.llbDailyBreakdown.Text = "Daily Breakdown"
		Me.llbDailyBreakdown.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'llbDWM
		'
		Me.llbDWM.BackColor = System.Drawing.Color.Transparent
		Me.llbDWM.Location = New System.Drawing.Point(232, 136)
		Me.llbDWM.Name = "llbDWM"
		Me.llbDWM.Size = New System.Drawing.Size(88, 16)
		Me.llbDWM.TabIndex = 17
		Me.llbDWM.TabStop = True
		Me.llbDWM.Text = "Daily Water Min."
		Me.llbDWM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'llbMMD
		'
		Me.llbMMD.BackColor = System.Drawing.Color.Transparent
		Me.llbMMD.Location = New System.Drawing.Point(232, 112)
		Me.llbMMD.Name = "llbMMD"
		Me.llbMMD.Size = New System.Drawing.Size(88, 16)
		Me.llbMMD.TabIndex = 18
		Me.llbMMD.TabStop = True
		Me.llbMMD.Text = "Min. Meals/Day"
		Me.llbMMD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'llbCarbs
		'
		Me.llbCarbs.BackColor = System.Drawing.Color.Transparent
		Me.llbCarbs.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.llbCarbs.Location = New System.Drawing.Point(400, 232)
		Me.llbCarbs.Name = "llbCarbs"
		Me.llbCarbs.Size = New System.Drawing.Size(56, 16)
		Me.llbCarbs.TabIndex = 25
		Me.llbCarbs.TabStop = True
		Me.llbCarbs.Text = "Carbs"
		Me.llbCarbs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'llbProtein
		'
		Me.llbProtein.BackColor = System.Drawing.Color.Transparent
		Me.llbProtein.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.llbProtein.Location = New System.Drawing.Point(456, 232)
		Me.llbProtein.Name = "llbProtein"
		Me.llbProtein.Size = New System.Drawing.Size(56, 16)
		Me.llbProtein.TabIndex = 26
		Me.llbProtein.TabStop = True
		Me.llbProtein.Text = "Protein"
		Me.llbProtein.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'llbFats
		'
		Me.llbFats.BackColor = System.Drawing.Color.Transparent
		Me.llbFats.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.llbFats.Location = New System.Drawing.Point(512, 232)
		Me.llbFats.Name = "llbFats"
		Me.llbFats.Size = New System.Drawing.Size(56, 16)
		Me.llbFats.TabIndex = 27
		Me.llbFats.TabStop = True
		Me.llbFats.Text = "Fats"
		Me.llbFats.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'cboHelpTopics
		'
		Me.cboHelpTopics.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboHelpTopics.Location = New System.Drawing.Point(328, 384)
		Me.cboHelpTopics.Name = "cboHelpTopics"
		Me.cboHelpTopics.Size = New System.Drawing.Size(256, 21)
		Me.cboHelpTopics.TabIndex = 12
		'
		'lblAdditionalTopics
		'
		Me.lblAdditionalTopics.BackColor = System.Drawing.Color.Transparent
		Me.lblAdditionalTopics.Location = New System.Drawing.Point(312, 368)
		Me.lblAdditionalTopics.Name = "lblAdditionalTopics"
		Me.lblAdditionalTopics.Size = New System.Drawing.Size(200, 16)
		Me.lblAdditionalTopics.TabIndex = 213
		Me.lblAdditionalTopics.Text = "Additional Topics at Fenredex.com:"
		Me.lblAdditionalTopics.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblMessage
		'
		Me.lblMessage.BackColor = System.Drawing.Color.Transparent
		Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMessage.ForeColor = System.Drawing.Color.Red
		Me.lblMessage.Location = New System.Drawing.Point(48, 208)
		Me.lblMessage.Name = "lblMessage"
		Me.lblMessage.Size = New System.Drawing.Size(264, 24)
		Me.lblMessage.TabIndex = 214
		Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblCurrent
		'
		Me.lblCurrent.BackColor = System.Drawing.Color.Transparent
		Me.lblCurrent.Location = New System.Drawing.Point(40, 24)
		Me.lblCurrent.Name = "lblCurrent"
		Me.lblCurrent.Size = New System.Drawing.Size(48, 16)
		Me.lblCurrent.TabIndex = 215
		Me.lblCurrent.Text = "Current"
		'
		'lblNew
		'
		Me.lblNew.BackColor = System.Drawing.Color.Transparent
		Me.lblNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNew.ForeColor = System.Drawing.Color.Blue
		Me.lblNew.Location = New System.Drawing.Point(296, 384)
		Me.lblNew.Name = "lblNew"
		Me.lblNew.Size = New System.Drawing.Size(28, 16)
		Me.lblNew.TabIndex = 216
		Me.lblNew.Text = "New"
		Me.lblNew.Visible = False
		'
		'llbStep
		'
		Me.llbStep.BackColor = System.Drawing.Color.Transparent
		Me.llbStep.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.llbStep.Location = New System.Drawing.Point(40, 208)
		Me.llbStep.Name = "llbStep"
		Me.llbStep.Size = New System.Drawing.Size(304, 16)
		Me.llbStep.TabIndex = 217
		Me.llbStep.TabStop = True
		Me.llbStep.Text = "Step by Step - Healthy Weight Without Dieting"
		'
		'frmMain
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(640, 421)
		Me.Controls.Add(Me.llbStep)
		Me.Controls.Add(Me.lblNew)
		Me.Controls.Add(Me.lblCurrent)
		Me.Controls.Add(Me.lblMessage)
		Me.Controls.Add(Me.lblAdditionalTopics)
		Me.Controls.Add(Me.cboHelpTopics)
		Me.Controls.Add(Me.llbFats)
		Me.Controls.Add(Me.llbProtein)
		Me.Controls.Add(Me.llbCarbs)
		Me.Controls.Add(Me.llbMMD)
		Me.Controls.Add(Me.llbDWM)
		Me.Controls.Add(Me.llbDailyBreakdown)
		Me.Controls.Add(Me.llbTargetWeight)
		Me.Controls.Add(Me.llbDCT)
		Me.Controls.Add(Me.llbTDEE)
		Me.Controls.Add(Me.llbBEE)
		Me.Controls.Add(Me.llbBMI)
		Me.Controls.Add(Me.txtDHF)
		Me.Controls.Add(Me.txtTWL)
		Me.Controls.Add(Me.txtPWR)
		Me.Controls.Add(Me.txtWeight)
		Me.Controls.Add(Me.txtHeight)
		Me.Controls.Add(Me.txtAge)
		Me.Controls.Add(Me.cboDAL)
		Me.Controls.Add(Me.llbDAL)
		Me.Controls.Add(Me.llbDHF)
		Me.Controls.Add(Me.llbPWR)
		Me.Controls.Add(Me.llbTWL)
		Me.Controls.Add(Me.lblTipClose)
		Me.Controls.Add(Me.lblTipMinimize)
		Me.Controls.Add(Me.lblTipMove)
		Me.Controls.Add(Me.lblTipHelp)
		Me.Controls.Add(Me.pnlAbout)
		Me.Controls.Add(Me.pnlHelp)
		Me.Controls.Add(Me.pnlClose)
		Me.Controls.Add(Me.pnlMinimize)
		Me.Controls.Add(Me.pnlName)
		Me.Controls.Add(Me.pnlMovePad)
		Me.Controls.Add(Me.lblMMDOut)
		Me.Controls.Add(Me.lblUnitDWM)
		Me.Controls.Add(Me.lblDWMOut)
		Me.Controls.Add(Me.lblPFOut)
		Me.Controls.Add(Me.lblGFOut)
		Me.Controls.Add(Me.lblCFOut)
		Me.Controls.Add(Me.lblPPOut)
		Me.Controls.Add(Me.lblGPOut)
		Me.Controls.Add(Me.lblCPOut)
		Me.Controls.Add(Me.lblPCOut)
		Me.Controls.Add(Me.lblGCOut)
		Me.Controls.Add(Me.lblCCOut)
		Me.Controls.Add(Me.lblPercent)
		Me.Controls.Add(Me.lblGrams)
		Me.Controls.Add(Me.lblCalories)
		Me.Controls.Add(Me.lblDCTOut)
		Me.Controls.Add(Me.lblTDEEOut)
		Me.Controls.Add(Me.lblBEEOut)
		Me.Controls.Add(Me.lblMax)
		Me.Controls.Add(Me.lblLaMaxOut)
		Me.Controls.Add(Me.lblMeMaxOut)
		Me.Controls.Add(Me.lblSmMaxOut)
		Me.Controls.Add(Me.lblMin)
		Me.Controls.Add(Me.lblLaMinOut)
		Me.Controls.Add(Me.lblMeMinOut)
		Me.Controls.Add(Me.lblSmMinOut)
		Me.Controls.Add(Me.lblLaFrame)
		Me.Controls.Add(Me.lblMeFrame)
		Me.Controls.Add(Me.lblSmFrame)
		Me.Controls.Add(Me.lblBMIOut)
		Me.Controls.Add(Me.lblUnitDHF)
		Me.Controls.Add(Me.lblUnitTWL)
		Me.Controls.Add(Me.lblUnitWeight)
		Me.Controls.Add(Me.lblUnitHeight)
		Me.Controls.Add(Me.lblUnitAge)
		Me.Controls.Add(Me.lblWeight)
		Me.Controls.Add(Me.lblHeight)
		Me.Controls.Add(Me.lblAge)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.pnlSex)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.Name = "frmMain"
		Me.Text = "Health Guide by Fenredex"
		Me.Panel1.ResumeLayout(False)
		Me.pnlSex.ResumeLayout(False)
		Me.pnlAbout.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

End Class
