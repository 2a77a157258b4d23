Namespace GraphTB
Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer = Nothing

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.menuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.menuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFileLine1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuHelpReadme = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuHelpWebsite = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.panel3 = New System.Windows.Forms.Panel()
        Me.group8 = New System.Windows.Forms.GroupBox()
        Me.radioPreview2 = New System.Windows.Forms.RadioButton()
        Me.radioPreview1 = New System.Windows.Forms.RadioButton()
        Me.group4 = New System.Windows.Forms.GroupBox()
        Me.radioCrossBorderFalse = New System.Windows.Forms.RadioButton()
        Me.radioCrossBorderTrue = New System.Windows.Forms.RadioButton()
        Me.group5 = New System.Windows.Forms.GroupBox()
        Me.radioColor2 = New System.Windows.Forms.RadioButton()
        Me.radioColor1 = New System.Windows.Forms.RadioButton()
        Me.group7 = New System.Windows.Forms.GroupBox()
        Me.radioItemRange2 = New System.Windows.Forms.RadioButton()
        Me.radioItemRange1 = New System.Windows.Forms.RadioButton()
        Me.group6 = New System.Windows.Forms.GroupBox()
        Me.radioValueRange2 = New System.Windows.Forms.RadioButton()
        Me.radioValueRange1 = New System.Windows.Forms.RadioButton()
        Me.panel2 = New System.Windows.Forms.Panel()
        Me.group3 = New System.Windows.Forms.GroupBox()
        Me.numericSetIndex = New System.Windows.Forms.NumericUpDown()
        Me.label4 = New System.Windows.Forms.Label()
        Me.label3 = New System.Windows.Forms.Label()
        Me.textItemText = New System.Windows.Forms.TextBox()
        Me.labelSeries1 = New System.Windows.Forms.Label()
        Me.textSeries3 = New System.Windows.Forms.TextBox()
        Me.labelSeries2 = New System.Windows.Forms.Label()
        Me.labelSeries3 = New System.Windows.Forms.Label()
        Me.buttonSet = New System.Windows.Forms.Button()
        Me.textSeries2 = New System.Windows.Forms.TextBox()
        Me.checkSeries1 = New System.Windows.Forms.CheckBox()
        Me.textSeries1 = New System.Windows.Forms.TextBox()
        Me.checkSeries2 = New System.Windows.Forms.CheckBox()
        Me.checkSeries3 = New System.Windows.Forms.CheckBox()
        Me.group1 = New System.Windows.Forms.GroupBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.radioDataManual = New System.Windows.Forms.RadioButton()
        Me.radioDataAuto = New System.Windows.Forms.RadioButton()
        Me.group2 = New System.Windows.Forms.GroupBox()
        Me.radioDataAutoStop = New System.Windows.Forms.RadioButton()
        Me.radioDataAutoStart = New System.Windows.Forms.RadioButton()
        Me.numericDataAutoInterval = New System.Windows.Forms.NumericUpDown()
        Me.label2 = New System.Windows.Forms.Label()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.awGraph1 = New Telsano.Graph.AwGraph()
        Me.buttonPreview = New System.Windows.Forms.Button()
        Me.panelNavi = New System.Windows.Forms.Panel()
        Me.panelPageNumCount = New System.Windows.Forms.Panel()
        Me.labelPageCount = New System.Windows.Forms.Label()
        Me.buttonMovePrevious = New System.Windows.Forms.Button()
        Me.buttonMoveLast = New System.Windows.Forms.Button()
        Me.buttonMoveFirst = New System.Windows.Forms.Button()
        Me.buttonMoveNext = New System.Windows.Forms.Button()
        Me.checkKeepLast = New System.Windows.Forms.CheckBox()
        Me.buttonReset = New System.Windows.Forms.Button()
        Me.menuStrip1.SuspendLayout()
        Me.panel3.SuspendLayout()
        Me.group8.SuspendLayout()
        Me.group4.SuspendLayout()
        Me.group5.SuspendLayout()
        Me.group7.SuspendLayout()
        Me.group6.SuspendLayout()
        Me.panel2.SuspendLayout()
        Me.group3.SuspendLayout()
        CType(Me.numericSetIndex, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.group1.SuspendLayout()
        Me.group2.SuspendLayout()
        CType(Me.numericDataAutoInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel1.SuspendLayout()
        Me.panelNavi.SuspendLayout()
        Me.panelPageNumCount.SuspendLayout()
        Me.SuspendLayout()
        '
        'menuStrip1
        '
        Me.menuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFile, Me.menuHelp})
        Me.menuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.menuStrip1.Name = "menuStrip1"
        Me.menuStrip1.Size = New System.Drawing.Size(744, 24)
        Me.menuStrip1.TabIndex = 0
        Me.menuStrip1.Text = "menuStrip1"
        '
        'menuFile
        '
        Me.menuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFileOpen, Me.menuFileSave, Me.menuFileLine1, Me.menuFileExit})
        Me.menuFile.Name = "menuFile"
        Me.menuFile.Size = New System.Drawing.Size(211, 20)
        Me.menuFile.Text = "&File"
        '
        'menuFileOpen
        '
        Me.menuFileOpen.Name = "menuFileOpen"
        Me.menuFileOpen.Size = New System.Drawing.Size(260, 22)
        Me.menuFileOpen.Text = "&Open"
        '
        'menuFileSave
        '
        Me.menuFileSave.Name = "menuFileSave"
        Me.menuFileSave.Size = New System.Drawing.Size(260, 22)
        Me.menuFileSave.Text = "&Save"
        '
        'menuFileLine1
        '
        Me.menuFileLine1.Name = "menuFileLine1"
        Me.menuFileLine1.Size = New System.Drawing.Size(257, 6)
        '
        'menuFileExit
        '
        Me.menuFileExit.Name = "menuFileExit"
        Me.menuFileExit.Size = New System.Drawing.Size(260, 22)
        Me.menuFileExit.Text = "E&xit"
        '
        'menuHelp
        '
        Me.menuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuHelpReadme, Me.menuHelpWebsite, Me.menuHelpAbout})
        Me.menuHelp.Name = "menuHelp"
        Me.menuHelp.Size = New System.Drawing.Size(211, 20)
        Me.menuHelp.Text = "&Help"
        '
        'menuHelpReadme
        '
        Me.menuHelpReadme.Name = "menuHelpReadme"
        Me.menuHelpReadme.Size = New System.Drawing.Size(321, 22)
        Me.menuHelpReadme.Text = "&Readme"
        '
        'menuHelpWebsite
        '
        Me.menuHelpWebsite.Name = "menuHelpWebsite"
        Me.menuHelpWebsite.Size = New System.Drawing.Size(321, 22)
        Me.menuHelpWebsite.Text = "A&sterworld"
        '
        'menuHelpAbout
        '
        Me.menuHelpAbout.Name = "menuHelpAbout"
        Me.menuHelpAbout.Size = New System.Drawing.Size(321, 22)
        Me.menuHelpAbout.Text = "&About"
        '
        'panel3
        '
        Me.panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panel3.Controls.Add(Me.group8)
        Me.panel3.Controls.Add(Me.group4)
        Me.panel3.Controls.Add(Me.group5)
        Me.panel3.Controls.Add(Me.group7)
        Me.panel3.Controls.Add(Me.group6)
        Me.panel3.Location = New System.Drawing.Point(1, 534)
        Me.panel3.Name = "panel3"
        Me.panel3.Size = New System.Drawing.Size(742, 120)
        Me.panel3.TabIndex = 3
        '
        'group8
        '
        Me.group8.Controls.Add(Me.radioPreview2)
        Me.group8.Controls.Add(Me.radioPreview1)
        Me.group8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.group8.Location = New System.Drawing.Point(605, 15)
        Me.group8.Name = "group8"
        Me.group8.Size = New System.Drawing.Size(120, 85)
        Me.group8.TabIndex = 4
        Me.group8.TabStop = False
        Me.group8.Text = "Preview Style"
        '
        'radioPreview2
        '
        Me.radioPreview2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioPreview2.Location = New System.Drawing.Point(20, 50)
        Me.radioPreview2.Name = "radioPreview2"
        Me.radioPreview2.Size = New System.Drawing.Size(90, 20)
        Me.radioPreview2.TabIndex = 1
        Me.radioPreview2.Text = "e.g. 2 : 2 tiers"
        '
        'radioPreview1
        '
        Me.radioPreview1.Checked = True
        Me.radioPreview1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioPreview1.Location = New System.Drawing.Point(20, 25)
        Me.radioPreview1.Name = "radioPreview1"
        Me.radioPreview1.Size = New System.Drawing.Size(90, 20)
        Me.radioPreview1.TabIndex = 0
        Me.radioPreview1.TabStop = True
        Me.radioPreview1.Text = "e.g. 1 : 1 tier"
        '
        'group4
        '
        Me.group4.Controls.Add(Me.radioCrossBorderFalse)
        Me.group4.Controls.Add(Me.radioCrossBorderTrue)
        Me.group4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.group4.Location = New System.Drawing.Point(15, 15)
        Me.group4.Name = "group4"
        Me.group4.Size = New System.Drawing.Size(155, 85)
        Me.group4.TabIndex = 0
        Me.group4.TabStop = False
        Me.group4.Text = "Data Drawing Position"
        '
        'radioCrossBorderFalse
        '
        Me.radioCrossBorderFalse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioCrossBorderFalse.Location = New System.Drawing.Point(20, 50)
        Me.radioCrossBorderFalse.Name = "radioCrossBorderFalse"
        Me.radioCrossBorderFalse.Size = New System.Drawing.Size(125, 20)
        Me.radioCrossBorderFalse.TabIndex = 1
        Me.radioCrossBorderFalse.Text = "Cross Not Border"
        '
        'radioCrossBorderTrue
        '
        Me.radioCrossBorderTrue.Checked = True
        Me.radioCrossBorderTrue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioCrossBorderTrue.Location = New System.Drawing.Point(20, 25)
        Me.radioCrossBorderTrue.Name = "radioCrossBorderTrue"
        Me.radioCrossBorderTrue.Size = New System.Drawing.Size(125, 20)
        Me.radioCrossBorderTrue.TabIndex = 0
        Me.radioCrossBorderTrue.TabStop = True
        Me.radioCrossBorderTrue.Text = "Cross Border"
        '
        'group5
        '
        Me.group5.Controls.Add(Me.radioColor2)
        Me.group5.Controls.Add(Me.radioColor1)
        Me.group5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.group5.Location = New System.Drawing.Point(185, 15)
        Me.group5.Name = "group5"
        Me.group5.Size = New System.Drawing.Size(85, 85)
        Me.group5.TabIndex = 1
        Me.group5.TabStop = False
        Me.group5.Text = "Color"
        '
        'radioColor2
        '
        Me.radioColor2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioColor2.Location = New System.Drawing.Point(20, 50)
        Me.radioColor2.Name = "radioColor2"
        Me.radioColor2.Size = New System.Drawing.Size(55, 20)
        Me.radioColor2.TabIndex = 1
        Me.radioColor2.Text = "e.g. 2"
        '
        'radioColor1
        '
        Me.radioColor1.Checked = True
        Me.radioColor1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioColor1.Location = New System.Drawing.Point(20, 25)
        Me.radioColor1.Name = "radioColor1"
        Me.radioColor1.Size = New System.Drawing.Size(55, 20)
        Me.radioColor1.TabIndex = 0
        Me.radioColor1.TabStop = True
        Me.radioColor1.Text = "e.g. 1"
        '
        'group7
        '
        Me.group7.Controls.Add(Me.radioItemRange2)
        Me.group7.Controls.Add(Me.radioItemRange1)
        Me.group7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.group7.Location = New System.Drawing.Point(450, 15)
        Me.group7.Name = "group7"
        Me.group7.Size = New System.Drawing.Size(140, 85)
        Me.group7.TabIndex = 3
        Me.group7.TabStop = False
        Me.group7.Text = "Page Items Count"
        '
        'radioItemRange2
        '
        Me.radioItemRange2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioItemRange2.Location = New System.Drawing.Point(20, 50)
        Me.radioItemRange2.Name = "radioItemRange2"
        Me.radioItemRange2.Size = New System.Drawing.Size(110, 20)
        Me.radioItemRange2.TabIndex = 1
        Me.radioItemRange2.Text = "e.g. 2 : 10 items"
        '
        'radioItemRange1
        '
        Me.radioItemRange1.Checked = True
        Me.radioItemRange1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioItemRange1.Location = New System.Drawing.Point(20, 24)
        Me.radioItemRange1.Name = "radioItemRange1"
        Me.radioItemRange1.Size = New System.Drawing.Size(110, 20)
        Me.radioItemRange1.TabIndex = 0
        Me.radioItemRange1.TabStop = True
        Me.radioItemRange1.Text = "e.g. 1 : 100 items"
        '
        'group6
        '
        Me.group6.Controls.Add(Me.radioValueRange2)
        Me.group6.Controls.Add(Me.radioValueRange1)
        Me.group6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.group6.Location = New System.Drawing.Point(285, 15)
        Me.group6.Name = "group6"
        Me.group6.Size = New System.Drawing.Size(150, 85)
        Me.group6.TabIndex = 2
        Me.group6.TabStop = False
        Me.group6.Text = "Value Range"
        '
        'radioValueRange2
        '
        Me.radioValueRange2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioValueRange2.Location = New System.Drawing.Point(20, 50)
        Me.radioValueRange2.Name = "radioValueRange2"
        Me.radioValueRange2.Size = New System.Drawing.Size(125, 20)
        Me.radioValueRange2.TabIndex = 1
        Me.radioValueRange2.Text = "e.g. 2 : -1 to 1"
        '
        'radioValueRange1
        '
        Me.radioValueRange1.Checked = True
        Me.radioValueRange1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioValueRange1.Location = New System.Drawing.Point(20, 25)
        Me.radioValueRange1.Name = "radioValueRange1"
        Me.radioValueRange1.Size = New System.Drawing.Size(125, 20)
        Me.radioValueRange1.TabIndex = 0
        Me.radioValueRange1.TabStop = True
        Me.radioValueRange1.Text = "e.g. 1 : -100 to 100"
        '
        'panel2
        '
        Me.panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panel2.Controls.Add(Me.group3)
        Me.panel2.Controls.Add(Me.group1)
        Me.panel2.Controls.Add(Me.group2)
        Me.panel2.Location = New System.Drawing.Point(1, 396)
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(742, 137)
        Me.panel2.TabIndex = 2
        '
        'group3
        '
        Me.group3.Controls.Add(Me.numericSetIndex)
        Me.group3.Controls.Add(Me.label4)
        Me.group3.Controls.Add(Me.label3)
        Me.group3.Controls.Add(Me.textItemText)
        Me.group3.Controls.Add(Me.labelSeries1)
        Me.group3.Controls.Add(Me.textSeries3)
        Me.group3.Controls.Add(Me.labelSeries2)
        Me.group3.Controls.Add(Me.labelSeries3)
        Me.group3.Controls.Add(Me.buttonSet)
        Me.group3.Controls.Add(Me.textSeries2)
        Me.group3.Controls.Add(Me.checkSeries1)
        Me.group3.Controls.Add(Me.textSeries1)
        Me.group3.Controls.Add(Me.checkSeries2)
        Me.group3.Controls.Add(Me.checkSeries3)
        Me.group3.Enabled = False
        Me.group3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.group3.Location = New System.Drawing.Point(385, 15)
        Me.group3.Name = "group3"
        Me.group3.Size = New System.Drawing.Size(340, 105)
        Me.group3.TabIndex = 2
        Me.group3.TabStop = False
        Me.group3.Text = "Manual Input"
        '
        'numericSetIndex
        '
        Me.numericSetIndex.Location = New System.Drawing.Point(200, 67)
        Me.numericSetIndex.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.numericSetIndex.Name = "numericSetIndex"
        Me.numericSetIndex.Size = New System.Drawing.Size(55, 19)
        Me.numericSetIndex.TabIndex = 12
        Me.numericSetIndex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'label4
        '
        Me.label4.Location = New System.Drawing.Point(120, 67)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(75, 19)
        Me.label4.TabIndex = 11
        Me.label4.Text = "Item Position"
        Me.label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label3
        '
        Me.label3.Location = New System.Drawing.Point(120, 32)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(75, 19)
        Me.label3.TabIndex = 9
        Me.label3.Text = "Item Value"
        Me.label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textItemText
        '
        Me.textItemText.Location = New System.Drawing.Point(200, 32)
        Me.textItemText.Name = "textItemText"
        Me.textItemText.Size = New System.Drawing.Size(125, 19)
        Me.textItemText.TabIndex = 10
        Me.textItemText.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'labelSeries1
        '
        Me.labelSeries1.BackColor = System.Drawing.Color.Red
        Me.labelSeries1.Location = New System.Drawing.Point(20, 32)
        Me.labelSeries1.Name = "labelSeries1"
        Me.labelSeries1.Size = New System.Drawing.Size(20, 5)
        Me.labelSeries1.TabIndex = 0
        Me.labelSeries1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'textSeries3
        '
        Me.textSeries3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.textSeries3.Location = New System.Drawing.Point(70, 75)
        Me.textSeries3.Name = "textSeries3"
        Me.textSeries3.Size = New System.Drawing.Size(45, 19)
        Me.textSeries3.TabIndex = 8
        Me.textSeries3.Text = "-50.0"
        Me.textSeries3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'labelSeries2
        '
        Me.labelSeries2.BackColor = System.Drawing.Color.Blue
        Me.labelSeries2.Location = New System.Drawing.Point(20, 57)
        Me.labelSeries2.Name = "labelSeries2"
        Me.labelSeries2.Size = New System.Drawing.Size(20, 5)
        Me.labelSeries2.TabIndex = 3
        Me.labelSeries2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelSeries3
        '
        Me.labelSeries3.BackColor = System.Drawing.Color.Green
        Me.labelSeries3.Location = New System.Drawing.Point(20, 82)
        Me.labelSeries3.Name = "labelSeries3"
        Me.labelSeries3.Size = New System.Drawing.Size(20, 5)
        Me.labelSeries3.TabIndex = 6
        Me.labelSeries3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'buttonSet
        '
        Me.buttonSet.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonSet.Location = New System.Drawing.Point(265, 64)
        Me.buttonSet.Name = "buttonSet"
        Me.buttonSet.Size = New System.Drawing.Size(60, 24)
        Me.buttonSet.TabIndex = 13
        Me.buttonSet.Text = "Input"
        '
        'textSeries2
        '
        Me.textSeries2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.textSeries2.Location = New System.Drawing.Point(70, 50)
        Me.textSeries2.Name = "textSeries2"
        Me.textSeries2.Size = New System.Drawing.Size(45, 19)
        Me.textSeries2.TabIndex = 5
        Me.textSeries2.Text = "0.0"
        Me.textSeries2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'checkSeries1
        '
        Me.checkSeries1.Checked = True
        Me.checkSeries1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkSeries1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.checkSeries1.Location = New System.Drawing.Point(50, 26)
        Me.checkSeries1.Name = "checkSeries1"
        Me.checkSeries1.Size = New System.Drawing.Size(16, 16)
        Me.checkSeries1.TabIndex = 1
        '
        'textSeries1
        '
        Me.textSeries1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.textSeries1.Location = New System.Drawing.Point(70, 25)
        Me.textSeries1.Name = "textSeries1"
        Me.textSeries1.Size = New System.Drawing.Size(45, 19)
        Me.textSeries1.TabIndex = 2
        Me.textSeries1.Text = "50.0"
        Me.textSeries1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'checkSeries2
        '
        Me.checkSeries2.Checked = True
        Me.checkSeries2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkSeries2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.checkSeries2.Location = New System.Drawing.Point(50, 51)
        Me.checkSeries2.Name = "checkSeries2"
        Me.checkSeries2.Size = New System.Drawing.Size(16, 16)
        Me.checkSeries2.TabIndex = 4
        '
        'checkSeries3
        '
        Me.checkSeries3.Checked = True
        Me.checkSeries3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkSeries3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.checkSeries3.Location = New System.Drawing.Point(50, 76)
        Me.checkSeries3.Name = "checkSeries3"
        Me.checkSeries3.Size = New System.Drawing.Size(16, 16)
        Me.checkSeries3.TabIndex = 7
        '
        'group1
        '
        Me.group1.Controls.Add(Me.label1)
        Me.group1.Controls.Add(Me.radioDataManual)
        Me.group1.Controls.Add(Me.radioDataAuto)
        Me.group1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.group1.Location = New System.Drawing.Point(15, 15)
        Me.group1.Name = "group1"
        Me.group1.Size = New System.Drawing.Size(165, 105)
        Me.group1.TabIndex = 0
        Me.group1.TabStop = False
        Me.group1.Text = "Input Type"
        '
        'label1
        '
        Me.label1.Location = New System.Drawing.Point(26, 45)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(130, 19)
        Me.label1.TabIndex = 1
        Me.label1.Text = "(Random Value)"
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'radioDataManual
        '
        Me.radioDataManual.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioDataManual.Location = New System.Drawing.Point(20, 70)
        Me.radioDataManual.Name = "radioDataManual"
        Me.radioDataManual.Size = New System.Drawing.Size(135, 20)
        Me.radioDataManual.TabIndex = 2
        Me.radioDataManual.Text = "Manual Input"
        '
        'radioDataAuto
        '
        Me.radioDataAuto.Checked = True
        Me.radioDataAuto.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioDataAuto.Location = New System.Drawing.Point(20, 25)
        Me.radioDataAuto.Name = "radioDataAuto"
        Me.radioDataAuto.Size = New System.Drawing.Size(135, 20)
        Me.radioDataAuto.TabIndex = 0
        Me.radioDataAuto.TabStop = True
        Me.radioDataAuto.Text = "Automatic Input"
        '
        'group2
        '
        Me.group2.Controls.Add(Me.radioDataAutoStop)
        Me.group2.Controls.Add(Me.radioDataAutoStart)
        Me.group2.Controls.Add(Me.numericDataAutoInterval)
        Me.group2.Controls.Add(Me.label2)
        Me.group2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.group2.Location = New System.Drawing.Point(195, 15)
        Me.group2.Name = "group2"
        Me.group2.Size = New System.Drawing.Size(175, 105)
        Me.group2.TabIndex = 1
        Me.group2.TabStop = False
        Me.group2.Text = "Automatic Input"
        '
        'radioDataAutoStop
        '
        Me.radioDataAutoStop.Appearance = System.Windows.Forms.Appearance.Button
        Me.radioDataAutoStop.Checked = True
        Me.radioDataAutoStop.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioDataAutoStop.Location = New System.Drawing.Point(93, 61)
        Me.radioDataAutoStop.Name = "radioDataAutoStop"
        Me.radioDataAutoStop.Size = New System.Drawing.Size(60, 24)
        Me.radioDataAutoStop.TabIndex = 3
        Me.radioDataAutoStop.TabStop = True
        Me.radioDataAutoStop.Text = "Stop"
        Me.radioDataAutoStop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'radioDataAutoStart
        '
        Me.radioDataAutoStart.Appearance = System.Windows.Forms.Appearance.Button
        Me.radioDataAutoStart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioDataAutoStart.Location = New System.Drawing.Point(22, 61)
        Me.radioDataAutoStart.Name = "radioDataAutoStart"
        Me.radioDataAutoStart.Size = New System.Drawing.Size(60, 24)
        Me.radioDataAutoStart.TabIndex = 2
        Me.radioDataAutoStart.Text = "Start"
        Me.radioDataAutoStart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'numericDataAutoInterval
        '
        Me.numericDataAutoInterval.Location = New System.Drawing.Point(96, 27)
        Me.numericDataAutoInterval.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numericDataAutoInterval.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.numericDataAutoInterval.Name = "numericDataAutoInterval"
        Me.numericDataAutoInterval.Size = New System.Drawing.Size(56, 19)
        Me.numericDataAutoInterval.TabIndex = 1
        Me.numericDataAutoInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numericDataAutoInterval.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'label2
        '
        Me.label2.Location = New System.Drawing.Point(8, 27)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(80, 19)
        Me.label2.TabIndex = 0
        Me.label2.Text = "Interval (ms)"
        Me.label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'panel1
        '
        Me.panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panel1.Controls.Add(Me.awGraph1)
        Me.panel1.Controls.Add(Me.buttonPreview)
        Me.panel1.Controls.Add(Me.panelNavi)
        Me.panel1.Controls.Add(Me.checkKeepLast)
        Me.panel1.Controls.Add(Me.buttonReset)
        Me.panel1.Location = New System.Drawing.Point(1, 25)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(742, 370)
        Me.panel1.TabIndex = 1
        '
        'awGraph1
        '
        Me.awGraph1.Location = New System.Drawing.Point(15, 15)
        Me.awGraph1.Name = "awGraph1"
        Me.awGraph1.SeriesCount = 1
        Me.awGraph1.Size = New System.Drawing.Size(710, 300)
        Me.awGraph1.TabIndex = 0
        '
        'buttonPreview
        '
        Me.buttonPreview.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonPreview.Location = New System.Drawing.Point(15, 330)
        Me.buttonPreview.Name = "buttonPreview"
        Me.buttonPreview.Size = New System.Drawing.Size(80, 24)
        Me.buttonPreview.TabIndex = 1
        Me.buttonPreview.Text = "Preview"
        '
        'panelNavi
        '
        Me.panelNavi.Controls.Add(Me.panelPageNumCount)
        Me.panelNavi.Controls.Add(Me.buttonMovePrevious)
        Me.panelNavi.Controls.Add(Me.buttonMoveLast)
        Me.panelNavi.Controls.Add(Me.buttonMoveFirst)
        Me.panelNavi.Controls.Add(Me.buttonMoveNext)
        Me.panelNavi.Location = New System.Drawing.Point(251, 330)
        Me.panelNavi.Name = "panelNavi"
        Me.panelNavi.Size = New System.Drawing.Size(240, 24)
        Me.panelNavi.TabIndex = 3
        '
        'panelPageNumCount
        '
        Me.panelPageNumCount.BackColor = System.Drawing.SystemColors.Window
        Me.panelPageNumCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panelPageNumCount.Controls.Add(Me.labelPageCount)
        Me.panelPageNumCount.Location = New System.Drawing.Point(70, 0)
        Me.panelPageNumCount.Name = "panelPageNumCount"
        Me.panelPageNumCount.Size = New System.Drawing.Size(100, 24)
        Me.panelPageNumCount.TabIndex = 2
        '
        'labelPageCount
        '
        Me.labelPageCount.BackColor = System.Drawing.SystemColors.Window
        Me.labelPageCount.Location = New System.Drawing.Point(8, 5)
        Me.labelPageCount.Name = "labelPageCount"
        Me.labelPageCount.Size = New System.Drawing.Size(80, 12)
        Me.labelPageCount.TabIndex = 0
        Me.labelPageCount.Text = "1  /  1"
        Me.labelPageCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'buttonMovePrevious
        '
        Me.buttonMovePrevious.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonMovePrevious.Location = New System.Drawing.Point(38, 0)
        Me.buttonMovePrevious.Name = "buttonMovePrevious"
        Me.buttonMovePrevious.Size = New System.Drawing.Size(28, 24)
        Me.buttonMovePrevious.TabIndex = 1
        Me.buttonMovePrevious.Text = "<"
        '
        'buttonMoveLast
        '
        Me.buttonMoveLast.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonMoveLast.Location = New System.Drawing.Point(203, 0)
        Me.buttonMoveLast.Name = "buttonMoveLast"
        Me.buttonMoveLast.Size = New System.Drawing.Size(28, 24)
        Me.buttonMoveLast.TabIndex = 4
        Me.buttonMoveLast.Text = ">>"
        '
        'buttonMoveFirst
        '
        Me.buttonMoveFirst.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonMoveFirst.Location = New System.Drawing.Point(10, 0)
        Me.buttonMoveFirst.Name = "buttonMoveFirst"
        Me.buttonMoveFirst.Size = New System.Drawing.Size(28, 24)
        Me.buttonMoveFirst.TabIndex = 0
        Me.buttonMoveFirst.Text = "<<"
        '
        'buttonMoveNext
        '
        Me.buttonMoveNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonMoveNext.Location = New System.Drawing.Point(175, 0)
        Me.buttonMoveNext.Name = "buttonMoveNext"
        Me.buttonMoveNext.Size = New System.Drawing.Size(28, 24)
        Me.buttonMoveNext.TabIndex = 3
        Me.buttonMoveNext.Text = ">"
        '
        'checkKeepLast
        '
        Me.checkKeepLast.Checked = True
        Me.checkKeepLast.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkKeepLast.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.checkKeepLast.Location = New System.Drawing.Point(510, 334)
        Me.checkKeepLast.Name = "checkKeepLast"
        Me.checkKeepLast.Size = New System.Drawing.Size(225, 16)
        Me.checkKeepLast.TabIndex = 4
        Me.checkKeepLast.Text = "Keep Last Page"
        '
        'buttonReset
        '
        Me.buttonReset.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonReset.Location = New System.Drawing.Point(105, 330)
        Me.buttonReset.Name = "buttonReset"
        Me.buttonReset.Size = New System.Drawing.Size(80, 24)
        Me.buttonReset.TabIndex = 2
        Me.buttonReset.Text = "Reset"
        '
        'FormMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(744, 655)
        Me.Controls.Add(Me.panel3)
        Me.Controls.Add(Me.panel2)
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me.menuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Graph Control Trial Box"
        Me.menuStrip1.ResumeLayout(False)
        Me.menuStrip1.PerformLayout()
        Me.panel3.ResumeLayout(False)
        Me.group8.ResumeLayout(False)
        Me.group4.ResumeLayout(False)
        Me.group5.ResumeLayout(False)
        Me.group7.ResumeLayout(False)
        Me.group6.ResumeLayout(False)
        Me.panel2.ResumeLayout(False)
        Me.group3.ResumeLayout(False)
        Me.group3.PerformLayout()
        CType(Me.numericSetIndex, System.ComponentModel.ISupportInitialize).EndInit()
        Me.group1.ResumeLayout(False)
        Me.group2.ResumeLayout(False)
        CType(Me.numericDataAutoInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel1.ResumeLayout(False)
        Me.panelNavi.ResumeLayout(False)
        Me.panelPageNumCount.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private menuStrip1 As System.Windows.Forms.MenuStrip
    Private menuFile As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuFileSave As System.Windows.Forms.ToolStripMenuItem
    Private menuFileLine1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents menuFileExit As System.Windows.Forms.ToolStripMenuItem
    Private menuHelp As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuHelpReadme As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuHelpWebsite As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Private panel3 As System.Windows.Forms.Panel
    Private group8 As System.Windows.Forms.GroupBox
    Private radioPreview2 As System.Windows.Forms.RadioButton
    Private radioPreview1 As System.Windows.Forms.RadioButton
    Private group4 As System.Windows.Forms.GroupBox
    Private radioCrossBorderFalse As System.Windows.Forms.RadioButton
    Private WithEvents radioCrossBorderTrue As System.Windows.Forms.RadioButton
    Private group5 As System.Windows.Forms.GroupBox
    Private radioColor2 As System.Windows.Forms.RadioButton
    Private WithEvents radioColor1 As System.Windows.Forms.RadioButton
    Private group7 As System.Windows.Forms.GroupBox
    Private radioItemRange2 As System.Windows.Forms.RadioButton
    Private WithEvents radioItemRange1 As System.Windows.Forms.RadioButton
    Private group6 As System.Windows.Forms.GroupBox
    Private radioValueRange2 As System.Windows.Forms.RadioButton
    Private WithEvents radioValueRange1 As System.Windows.Forms.RadioButton
    Private panel2 As System.Windows.Forms.Panel
    Private group3 As System.Windows.Forms.GroupBox
    Private numericSetIndex As System.Windows.Forms.NumericUpDown
    Private label4 As System.Windows.Forms.Label
    Private label3 As System.Windows.Forms.Label
    Private textItemText As System.Windows.Forms.TextBox
    Private labelSeries1 As System.Windows.Forms.Label
    Private textSeries3 As System.Windows.Forms.TextBox
    Private labelSeries2 As System.Windows.Forms.Label
    Private labelSeries3 As System.Windows.Forms.Label
    Private WithEvents buttonSet As System.Windows.Forms.Button
    Private textSeries2 As System.Windows.Forms.TextBox
    Private WithEvents checkSeries1 As System.Windows.Forms.CheckBox
    Private textSeries1 As System.Windows.Forms.TextBox
    Private WithEvents checkSeries2 As System.Windows.Forms.CheckBox
    Private WithEvents checkSeries3 As System.Windows.Forms.CheckBox
    Private group1 As System.Windows.Forms.GroupBox
    Private label1 As System.Windows.Forms.Label
    Private radioDataManual As System.Windows.Forms.RadioButton
    Private WithEvents radioDataAuto As System.Windows.Forms.RadioButton
    Private group2 As System.Windows.Forms.GroupBox
    Private radioDataAutoStop As System.Windows.Forms.RadioButton
    Private WithEvents radioDataAutoStart As System.Windows.Forms.RadioButton
    Private numericDataAutoInterval As System.Windows.Forms.NumericUpDown
    Private label2 As System.Windows.Forms.Label
    Private WithEvents timer1 As System.Windows.Forms.Timer
    Private panel1 As System.Windows.Forms.Panel
    Private WithEvents buttonPreview As System.Windows.Forms.Button
    Private panelNavi As System.Windows.Forms.Panel
    Private panelPageNumCount As System.Windows.Forms.Panel
    Private labelPageCount As System.Windows.Forms.Label
    Private WithEvents buttonMovePrevious As System.Windows.Forms.Button
    Private WithEvents buttonMoveLast As System.Windows.Forms.Button
    Private WithEvents buttonMoveFirst As System.Windows.Forms.Button
    Private WithEvents buttonMoveNext As System.Windows.Forms.Button
    Private checkKeepLast As System.Windows.Forms.CheckBox
    Private WithEvents buttonReset As System.Windows.Forms.Button
    Private awGraph1 As Telsano.Graph.AwGraph
End Class
End Namespace
