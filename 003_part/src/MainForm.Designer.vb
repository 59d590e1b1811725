Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer = Nothing

    Private menuStrip1 As System.Windows.Forms.MenuStrip
    Private menuFile As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuFileSave As System.Windows.Forms.ToolStripMenuItem
    Private toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents menuFileExit As System.Windows.Forms.ToolStripMenuItem
    Private menuHelp As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuHelpReadme As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuHelpWebsite As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuHelpAbout As System.Windows.Forms.ToolStripMenuItem

    Private panel1 As System.Windows.Forms.Panel
    Private groupBox6 As System.Windows.Forms.GroupBox
    Private radioButton3 As System.Windows.Forms.RadioButton
    Private radioButton4 As System.Windows.Forms.RadioButton
    Private groupBox7 As System.Windows.Forms.GroupBox
    Private radioButton6 As System.Windows.Forms.RadioButton
    Private WithEvents radioCrossBorderTrue As System.Windows.Forms.RadioButton
    Private groupBox8 As System.Windows.Forms.GroupBox
    Private radioButton8 As System.Windows.Forms.RadioButton
    Private WithEvents radioColor1 As System.Windows.Forms.RadioButton
    Private groupBox9 As System.Windows.Forms.GroupBox
    Private radioButton10 As System.Windows.Forms.RadioButton
    Private WithEvents radioItemRange1 As System.Windows.Forms.RadioButton
    Private groupBox5 As System.Windows.Forms.GroupBox
    Private radioButton12 As System.Windows.Forms.RadioButton
    Private WithEvents radioValueRange1 As System.Windows.Forms.RadioButton
    Private panel2 As System.Windows.Forms.Panel
    Private groupBox10 As System.Windows.Forms.GroupBox
    Private numericUpDown1 As System.Windows.Forms.NumericUpDown
    Private label13 As System.Windows.Forms.Label
    Private label14 As System.Windows.Forms.Label
    Private textBox3 As System.Windows.Forms.TextBox
    Private label6 As System.Windows.Forms.Label
    Private textBox2 As System.Windows.Forms.TextBox
    Private label2 As System.Windows.Forms.Label
    Private label3 As System.Windows.Forms.Label
    Private WithEvents buttonSet As System.Windows.Forms.Button
    Private textBox1 As System.Windows.Forms.TextBox
    Private WithEvents checkSeries1 As System.Windows.Forms.CheckBox
    Private textBoxSeries1 As System.Windows.Forms.TextBox
    Private WithEvents checkSeries2 As System.Windows.Forms.CheckBox
    Private WithEvents checkSeries3 As System.Windows.Forms.CheckBox
    Private groupBox11 As System.Windows.Forms.GroupBox
    Private label7 As System.Windows.Forms.Label
    Private radioButton13 As System.Windows.Forms.RadioButton
    Private WithEvents radioDataAuto As System.Windows.Forms.RadioButton
    Private groupBox12 As System.Windows.Forms.GroupBox
    Private radioButton15 As System.Windows.Forms.RadioButton
    Private WithEvents radioDataAutoStart As System.Windows.Forms.RadioButton
    Private numericUpDownIntervalTime1 As System.Windows.Forms.NumericUpDown
    Private label1 As System.Windows.Forms.Label
    Private WithEvents timer1 As System.Windows.Forms.Timer
    Private panel3 As System.Windows.Forms.Panel
    Private WithEvents buttonPreview As System.Windows.Forms.Button
    Private panel6 As System.Windows.Forms.Panel
    Private panel7 As System.Windows.Forms.Panel
    Private label8 As System.Windows.Forms.Label
    Private WithEvents buttonMovePrevious As System.Windows.Forms.Button
    Private WithEvents buttonMoveLast As System.Windows.Forms.Button
    Private WithEvents buttonMoveFirst As System.Windows.Forms.Button
    Private WithEvents buttonMoveNext As System.Windows.Forms.Button
    Private checkBoxResetData As System.Windows.Forms.CheckBox
    Private WithEvents buttonReset As System.Windows.Forms.Button
    Private _MainGraph As ChartPanel

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.menuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.menuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuHelpReadme = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuHelpWebsite = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.groupBox6 = New System.Windows.Forms.GroupBox()
        Me.radioButton3 = New System.Windows.Forms.RadioButton()
        Me.radioButton4 = New System.Windows.Forms.RadioButton()
        Me.groupBox7 = New System.Windows.Forms.GroupBox()
        Me.radioButton6 = New System.Windows.Forms.RadioButton()
        Me.radioCrossBorderTrue = New System.Windows.Forms.RadioButton()
        Me.groupBox8 = New System.Windows.Forms.GroupBox()
        Me.radioButton8 = New System.Windows.Forms.RadioButton()
        Me.radioColor1 = New System.Windows.Forms.RadioButton()
        Me.groupBox9 = New System.Windows.Forms.GroupBox()
        Me.radioButton10 = New System.Windows.Forms.RadioButton()
        Me.radioItemRange1 = New System.Windows.Forms.RadioButton()
        Me.groupBox5 = New System.Windows.Forms.GroupBox()
        Me.radioButton12 = New System.Windows.Forms.RadioButton()
        Me.radioValueRange1 = New System.Windows.Forms.RadioButton()
        Me.panel2 = New System.Windows.Forms.Panel()
        Me.groupBox10 = New System.Windows.Forms.GroupBox()
        Me.numericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.label13 = New System.Windows.Forms.Label()
        Me.label14 = New System.Windows.Forms.Label()
        Me.textBox3 = New System.Windows.Forms.TextBox()
        Me.label6 = New System.Windows.Forms.Label()
        Me.textBox2 = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.label3 = New System.Windows.Forms.Label()
        Me.buttonSet = New System.Windows.Forms.Button()
        Me.textBox1 = New System.Windows.Forms.TextBox()
        Me.checkSeries1 = New System.Windows.Forms.CheckBox()
        Me.textBoxSeries1 = New System.Windows.Forms.TextBox()
        Me.checkSeries2 = New System.Windows.Forms.CheckBox()
        Me.checkSeries3 = New System.Windows.Forms.CheckBox()
        Me.groupBox11 = New System.Windows.Forms.GroupBox()
        Me.label7 = New System.Windows.Forms.Label()
        Me.radioButton13 = New System.Windows.Forms.RadioButton()
        Me.radioDataAuto = New System.Windows.Forms.RadioButton()
        Me.groupBox12 = New System.Windows.Forms.GroupBox()
        Me.radioButton15 = New System.Windows.Forms.RadioButton()
        Me.radioDataAutoStart = New System.Windows.Forms.RadioButton()
        Me.numericUpDownIntervalTime1 = New System.Windows.Forms.NumericUpDown()
        Me.label1 = New System.Windows.Forms.Label()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.panel3 = New System.Windows.Forms.Panel()
        Me._MainGraph = New ChartPanel()
        Me.buttonPreview = New System.Windows.Forms.Button()
        Me.panel6 = New System.Windows.Forms.Panel()
        Me.panel7 = New System.Windows.Forms.Panel()
        Me.label8 = New System.Windows.Forms.Label()
        Me.buttonMovePrevious = New System.Windows.Forms.Button()
        Me.buttonMoveLast = New System.Windows.Forms.Button()
        Me.buttonMoveFirst = New System.Windows.Forms.Button()
        Me.buttonMoveNext = New System.Windows.Forms.Button()
        Me.checkBoxResetData = New System.Windows.Forms.CheckBox()
        Me.buttonReset = New System.Windows.Forms.Button()
        Me.menuStrip1.SuspendLayout()
        Me.panel1.SuspendLayout()
        Me.groupBox6.SuspendLayout()
        Me.groupBox7.SuspendLayout()
        Me.groupBox8.SuspendLayout()
        Me.groupBox9.SuspendLayout()
        Me.groupBox5.SuspendLayout()
        Me.panel2.SuspendLayout()
        Me.groupBox10.SuspendLayout()
        CType(Me.numericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBox11.SuspendLayout()
        Me.groupBox12.SuspendLayout()
        CType(Me.numericUpDownIntervalTime1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel3.SuspendLayout()
        Me.panel6.SuspendLayout()
        Me.panel7.SuspendLayout()
        Me.SuspendLayout()
        ' 
        ' menuStrip1
        ' 
        Me.menuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFile, Me.menuHelp})
        Me.menuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.menuStrip1.Name = "menuStrip1"
        Me.menuStrip1.Size = New System.Drawing.Size(744, 26)
        Me.menuStrip1.TabIndex = 0
        Me.menuStrip1.Text = "menuStrip1"
        ' 
        ' menuFile
        ' 
        Me.menuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFileOpen, Me.menuFileSave, Me.toolStripSeparator1, Me.menuFileExit})
        Me.menuFile.Name = "menuFile"
        Me.menuFile.Size = New System.Drawing.Size(85, 22)
        Me.menuFile.Text = "File(&F)"
        ' 
        ' menuFileOpen
        ' 
        Me.menuFileOpen.Name = "menuFileOpen"
        Me.menuFileOpen.Size = New System.Drawing.Size(119, 22)
        Me.menuFileOpen.Text = "Open..."
        ' 
        ' menuFileSave
        ' 
        Me.menuFileSave.Name = "menuFileSave"
        Me.menuFileSave.Size = New System.Drawing.Size(119, 22)
        Me.menuFileSave.Text = "Save..."
        ' 
        ' toolStripSeparator1
        ' 
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(116, 6)
        ' 
        ' menuFileExit
        ' 
        Me.menuFileExit.Name = "menuFileExit"
        Me.menuFileExit.Size = New System.Drawing.Size(119, 22)
        Me.menuFileExit.Text = "Exit"
        ' 
        ' menuHelp
        ' 
        Me.menuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuHelpReadme, Me.menuHelpWebsite, Me.menuHelpAbout})
        Me.menuHelp.Name = "menuHelp"
        Me.menuHelp.Size = New System.Drawing.Size(75, 22)
        Me.menuHelp.Text = "Help(&H)"
        ' 
        ' menuHelpReadme
        ' 
        Me.menuHelpReadme.Name = "menuHelpReadme"
        Me.menuHelpReadme.Size = New System.Drawing.Size(178, 22)
        Me.menuHelpReadme.Text = "Readme(&R)"
        ' 
        ' menuHelpWebsite
        ' 
        Me.menuHelpWebsite.Name = "menuHelpWebsite"
        Me.menuHelpWebsite.Size = New System.Drawing.Size(178, 22)
        Me.menuHelpWebsite.Text = "Officail Website(&W)"
        ' 
        ' menuHelpAbout
        ' 
        Me.menuHelpAbout.Name = "menuHelpAbout"
        Me.menuHelpAbout.Size = New System.Drawing.Size(178, 22)
        Me.menuHelpAbout.Text = "About(&A)"
        ' 
        ' panel1
        ' 
        Me.panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panel1.Controls.Add(Me.groupBox6)
        Me.panel1.Controls.Add(Me.groupBox7)
        Me.panel1.Controls.Add(Me.groupBox8)
        Me.panel1.Controls.Add(Me.groupBox9)
        Me.panel1.Controls.Add(Me.groupBox5)
        Me.panel1.Location = New System.Drawing.Point(1, 534)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(742, 120)
        Me.panel1.TabIndex = 3
        ' 
        ' groupBox6
        ' 
        Me.groupBox6.Controls.Add(Me.radioButton3)
        Me.groupBox6.Controls.Add(Me.radioButton4)
        Me.groupBox6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox6.Location = New System.Drawing.Point(605, 15)
        Me.groupBox6.Name = "groupBox6"
        Me.groupBox6.Size = New System.Drawing.Size(120, 85)
        Me.groupBox6.TabIndex = 4
        Me.groupBox6.TabStop = False
        Me.groupBox6.Text = "Cross border"
        ' 
        ' radioButton3
        ' 
        Me.radioButton3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioButton3.Location = New System.Drawing.Point(20, 50)
        Me.radioButton3.Name = "radioButton3"
        Me.radioButton3.Size = New System.Drawing.Size(90, 20)
        Me.radioButton3.TabIndex = 1
        Me.radioButton3.Text = "False"
        ' 
        ' radioButton4
        ' 
        Me.radioButton4.Checked = True
        Me.radioButton4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioButton4.Location = New System.Drawing.Point(20, 25)
        Me.radioButton4.Name = "radioButton4"
        Me.radioButton4.Size = New System.Drawing.Size(90, 20)
        Me.radioButton4.TabIndex = 0
        Me.radioButton4.TabStop = True
        Me.radioButton4.Text = "True"
        ' 
        ' groupBox7
        ' 
        Me.groupBox7.Controls.Add(Me.radioButton6)
        Me.groupBox7.Controls.Add(Me.radioCrossBorderTrue)
        Me.groupBox7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox7.Location = New System.Drawing.Point(15, 15)
        Me.groupBox7.Name = "groupBox7"
        Me.groupBox7.Size = New System.Drawing.Size(155, 85)
        Me.groupBox7.TabIndex = 0
        Me.groupBox7.TabStop = False
        Me.groupBox7.Text = "Color"
        ' 
        ' radioButton6
        ' 
        Me.radioButton6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioButton6.Location = New System.Drawing.Point(20, 50)
        Me.radioButton6.Name = "radioButton6"
        Me.radioButton6.Size = New System.Drawing.Size(125, 20)
        Me.radioButton6.TabIndex = 1
        Me.radioButton6.Text = "False"
        ' 
        ' radioCrossBorderTrue
        ' 
        Me.radioCrossBorderTrue.Checked = True
        Me.radioCrossBorderTrue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioCrossBorderTrue.Location = New System.Drawing.Point(20, 25)
        Me.radioCrossBorderTrue.Name = "radioCrossBorderTrue"
        Me.radioCrossBorderTrue.Size = New System.Drawing.Size(125, 20)
        Me.radioCrossBorderTrue.TabIndex = 0
        Me.radioCrossBorderTrue.TabStop = True
        Me.radioCrossBorderTrue.Text = "True"
        ' 
        ' groupBox8
        ' 
        Me.groupBox8.Controls.Add(Me.radioButton8)
        Me.groupBox8.Controls.Add(Me.radioColor1)
        Me.groupBox8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox8.Location = New System.Drawing.Point(185, 15)
        Me.groupBox8.Name = "groupBox8"
        Me.groupBox8.Size = New System.Drawing.Size(85, 85)
        Me.groupBox8.TabIndex = 1
        Me.groupBox8.TabStop = False
        Me.groupBox8.Text = "Domain"
        ' 
        ' radioButton8
        ' 
        Me.radioButton8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioButton8.Location = New System.Drawing.Point(20, 50)
        Me.radioButton8.Name = "radioButton8"
        Me.radioButton8.Size = New System.Drawing.Size(55, 20)
        Me.radioButton8.TabIndex = 1
        Me.radioButton8.Text = "2"
        ' 
        ' radioColor1
        ' 
        Me.radioColor1.Checked = True
        Me.radioColor1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioColor1.Location = New System.Drawing.Point(20, 25)
        Me.radioColor1.Name = "radioColor1"
        Me.radioColor1.Size = New System.Drawing.Size(55, 20)
        Me.radioColor1.TabIndex = 0
        Me.radioColor1.TabStop = True
        Me.radioColor1.Text = "3"
        ' 
        ' groupBox9
        ' 
        Me.groupBox9.Controls.Add(Me.radioButton10)
        Me.groupBox9.Controls.Add(Me.radioItemRange1)
        Me.groupBox9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox9.Location = New System.Drawing.Point(450, 15)
        Me.groupBox9.Name = "groupBox9"
        Me.groupBox9.Size = New System.Drawing.Size(140, 85)
        Me.groupBox9.TabIndex = 3
        Me.groupBox9.TabStop = False
        Me.groupBox9.Text = "Value Range"
        ' 
        ' radioButton10
        ' 
        Me.radioButton10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioButton10.Location = New System.Drawing.Point(20, 50)
        Me.radioButton10.Name = "radioButton10"
        Me.radioButton10.Size = New System.Drawing.Size(110, 20)
        Me.radioButton10.TabIndex = 1
        Me.radioButton10.Text = "5"
        ' 
        ' radioItemRange1
        ' 
        Me.radioItemRange1.Checked = True
        Me.radioItemRange1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioItemRange1.Location = New System.Drawing.Point(20, 24)
        Me.radioItemRange1.Name = "radioItemRange1"
        Me.radioItemRange1.Size = New System.Drawing.Size(110, 20)
        Me.radioItemRange1.TabIndex = 0
        Me.radioItemRange1.TabStop = True
        Me.radioItemRange1.Text = "4"
        ' 
        ' groupBox5
        ' 
        Me.groupBox5.Controls.Add(Me.radioButton12)
        Me.groupBox5.Controls.Add(Me.radioValueRange1)
        Me.groupBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox5.Location = New System.Drawing.Point(285, 15)
        Me.groupBox5.Name = "groupBox5"
        Me.groupBox5.Size = New System.Drawing.Size(150, 85)
        Me.groupBox5.TabIndex = 2
        Me.groupBox5.TabStop = False
        Me.groupBox5.Text = TextDecoder.Decode(-1203082517)
        ' 
        ' radioButton12
        ' 
        Me.radioButton12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioButton12.Location = New System.Drawing.Point(20, 50)
        Me.radioButton12.Name = "radioButton12"
        Me.radioButton12.Size = New System.Drawing.Size(125, 20)
        Me.radioButton12.TabIndex = 1
        Me.radioButton12.Text = TextDecoder.Decode(-1203082573)
        ' 
        ' radioValueRange1
        ' 
        Me.radioValueRange1.Checked = True
        Me.radioValueRange1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioValueRange1.Location = New System.Drawing.Point(20, 25)
        Me.radioValueRange1.Name = "radioValueRange1"
        Me.radioValueRange1.Size = New System.Drawing.Size(125, 20)
        Me.radioValueRange1.TabIndex = 0
        Me.radioValueRange1.TabStop = True
        Me.radioValueRange1.Text = TextDecoder.Decode(-1203082937)
        ' 
        ' panel2
        ' 
        Me.panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panel2.Controls.Add(Me.groupBox10)
        Me.panel2.Controls.Add(Me.groupBox11)
        Me.panel2.Controls.Add(Me.groupBox12)
        Me.panel2.Location = New System.Drawing.Point(1, 396)
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(742, 137)
        Me.panel2.TabIndex = 2
        ' 
        ' groupBox10
        ' 
        Me.groupBox10.Controls.Add(Me.numericUpDown1)
        Me.groupBox10.Controls.Add(Me.label13)
        Me.groupBox10.Controls.Add(Me.label14)
        Me.groupBox10.Controls.Add(Me.textBox3)
        Me.groupBox10.Controls.Add(Me.label6)
        Me.groupBox10.Controls.Add(Me.textBox2)
        Me.groupBox10.Controls.Add(Me.label2)
        Me.groupBox10.Controls.Add(Me.label3)
        Me.groupBox10.Controls.Add(Me.buttonSet)
        Me.groupBox10.Controls.Add(Me.textBox1)
        Me.groupBox10.Controls.Add(Me.checkSeries1)
        Me.groupBox10.Controls.Add(Me.textBoxSeries1)
        Me.groupBox10.Controls.Add(Me.checkSeries2)
        Me.groupBox10.Controls.Add(Me.checkSeries3)
        Me.groupBox10.Enabled = False
        Me.groupBox10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox10.Location = New System.Drawing.Point(385, 15)
        Me.groupBox10.Name = "groupBox10"
        Me.groupBox10.Size = New System.Drawing.Size(340, 105)
        Me.groupBox10.TabIndex = 2
        Me.groupBox10.TabStop = False
        Me.groupBox10.Text = "Behind Code"
        ' 
        ' numericUpDown1
        ' 
        Me.numericUpDown1.Location = New System.Drawing.Point(200, 67)
        Me.numericUpDown1.Maximum = New System.Decimal(New Integer() {99999, 0, 0, 0})
        Me.numericUpDown1.Name = "numericUpDown1"
        Me.numericUpDown1.Size = New System.Drawing.Size(55, 19)
        Me.numericUpDown1.TabIndex = 12
        Me.numericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        ' 
        ' label13
        ' 
        Me.label13.Location = New System.Drawing.Point(120, 67)
        Me.label13.Name = "label13"
        Me.label13.Size = New System.Drawing.Size(75, 19)
        Me.label13.TabIndex = 11
        Me.label13.Text = "Point Index"
        Me.label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ' 
        ' label14
        ' 
        Me.label14.Location = New System.Drawing.Point(120, 32)
        Me.label14.Name = "label14"
        Me.label14.Size = New System.Drawing.Size(75, 19)
        Me.label14.TabIndex = 9
        Me.label14.Text = "Point{Z} Label"
        Me.label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ' 
        ' textBox3
        ' 
        Me.textBox3.Location = New System.Drawing.Point(200, 32)
        Me.textBox3.Name = "textBox3"
        Me.textBox3.Size = New System.Drawing.Size(125, 19)
        Me.textBox3.TabIndex = 10
        Me.textBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        ' 
        ' label6
        ' 
        Me.label6.BackColor = System.Drawing.Color.Red
        Me.label6.Location = New System.Drawing.Point(20, 32)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(20, 5)
        Me.label6.TabIndex = 0
        Me.label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        ' textBox2
        ' 
        Me.textBox2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.textBox2.Location = New System.Drawing.Point(70, 75)
        Me.textBox2.Name = "textBox2"
        Me.textBox2.Size = New System.Drawing.Size(45, 19)
        Me.textBox2.TabIndex = 8
        Me.textBox2.Text = "10"
        Me.textBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        ' 
        ' label2
        ' 
        Me.label2.BackColor = System.Drawing.Color.Blue
        Me.label2.Location = New System.Drawing.Point(20, 57)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(20, 5)
        Me.label2.TabIndex = 3
        Me.label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        ' label3
        ' 
        Me.label3.BackColor = System.Drawing.Color.Green
        Me.label3.Location = New System.Drawing.Point(20, 82)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(20, 5)
        Me.label3.TabIndex = 6
        Me.label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        ' buttonSet
        ' 
        Me.buttonSet.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonSet.Location = New System.Drawing.Point(265, 64)
        Me.buttonSet.Name = "buttonSet"
        Me.buttonSet.Size = New System.Drawing.Size(60, 24)
        Me.buttonSet.TabIndex = 13
        Me.buttonSet.Text = "Set"
        ' 
        ' textBox1
        ' 
        Me.textBox1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.textBox1.Location = New System.Drawing.Point(70, 50)
        Me.textBox1.Name = "textBox1"
        Me.textBox1.Size = New System.Drawing.Size(45, 19)
        Me.textBox1.TabIndex = 5
        Me.textBox1.Text = "4"
        Me.textBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        ' 
        ' checkSeries1
        ' 
        Me.checkSeries1.Checked = True
        Me.checkSeries1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkSeries1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.checkSeries1.Location = New System.Drawing.Point(50, 26)
        Me.checkSeries1.Name = "checkSeries1"
        Me.checkSeries1.Size = New System.Drawing.Size(16, 16)
        Me.checkSeries1.TabIndex = 1
        ' 
        ' textBoxSeries1
        ' 
        Me.textBoxSeries1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.textBoxSeries1.Location = New System.Drawing.Point(70, 25)
        Me.textBoxSeries1.Name = "textBoxSeries1"
        Me.textBoxSeries1.Size = New System.Drawing.Size(45, 19)
        Me.textBoxSeries1.TabIndex = 2
        Me.textBoxSeries1.Text = "-0.7"
        Me.textBoxSeries1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        ' 
        ' checkSeries2
        ' 
        Me.checkSeries2.Checked = True
        Me.checkSeries2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkSeries2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.checkSeries2.Location = New System.Drawing.Point(50, 51)
        Me.checkSeries2.Name = "checkSeries2"
        Me.checkSeries2.Size = New System.Drawing.Size(16, 16)
        Me.checkSeries2.TabIndex = 4
        ' 
        ' checkSeries3
        ' 
        Me.checkSeries3.Checked = True
        Me.checkSeries3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkSeries3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.checkSeries3.Location = New System.Drawing.Point(50, 76)
        Me.checkSeries3.Name = "checkSeries3"
        Me.checkSeries3.Size = New System.Drawing.Size(16, 16)
        Me.checkSeries3.TabIndex = 7
        ' 
        ' groupBox11
        ' 
        Me.groupBox11.Controls.Add(Me.label7)
        Me.groupBox11.Controls.Add(Me.radioButton13)
        Me.groupBox11.Controls.Add(Me.radioDataAuto)
        Me.groupBox11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox11.Location = New System.Drawing.Point(15, 15)
        Me.groupBox11.Name = "groupBox11"
        Me.groupBox11.Size = New System.Drawing.Size(165, 105)
        Me.groupBox11.TabIndex = 0
        Me.groupBox11.TabStop = False
        Me.groupBox11.Text = "Auto Generation Data"
        ' 
        ' label7
        ' 
        Me.label7.Location = New System.Drawing.Point(26, 45)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(130, 19)
        Me.label7.TabIndex = 1
        Me.label7.Text = "Generation point/sec"
        Me.label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' radioButton13
        ' 
        Me.radioButton13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioButton13.Location = New System.Drawing.Point(20, 70)
        Me.radioButton13.Name = "radioButton13"
        Me.radioButton13.Size = New System.Drawing.Size(135, 20)
        Me.radioButton13.TabIndex = 2
        Me.radioButton13.Text = "auto reset"
        ' 
        ' radioDataAuto
        ' 
        Me.radioDataAuto.Checked = True
        Me.radioDataAuto.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioDataAuto.Location = New System.Drawing.Point(20, 25)
        Me.radioDataAuto.Name = "radioDataAuto"
        Me.radioDataAuto.Size = New System.Drawing.Size(135, 20)
        Me.radioDataAuto.TabIndex = 0
        Me.radioDataAuto.TabStop = True
        Me.radioDataAuto.Text = "auto generation data"
        ' 
        ' groupBox12
        ' 
        Me.groupBox12.Controls.Add(Me.radioButton15)
        Me.groupBox12.Controls.Add(Me.radioDataAutoStart)
        Me.groupBox12.Controls.Add(Me.numericUpDownIntervalTime1)
        Me.groupBox12.Controls.Add(Me.label1)
        Me.groupBox12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox12.Location = New System.Drawing.Point(195, 15)
        Me.groupBox12.Name = "groupBox12"
        Me.groupBox12.Size = New System.Drawing.Size(175, 105)
        Me.groupBox12.TabIndex = 1
        Me.groupBox12.TabStop = False
        Me.groupBox12.Text = "Interval Time"
        ' 
        ' radioButton15
        ' 
        Me.radioButton15.Appearance = System.Windows.Forms.Appearance.Button
        Me.radioButton15.Checked = True
        Me.radioButton15.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioButton15.Location = New System.Drawing.Point(93, 61)
        Me.radioButton15.Name = "radioButton15"
        Me.radioButton15.Size = New System.Drawing.Size(60, 24)
        Me.radioButton15.TabIndex = 3
        Me.radioButton15.TabStop = True
        Me.radioButton15.Text = "stop"
        Me.radioButton15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        ' radioDataAutoStart
        ' 
        Me.radioDataAutoStart.Appearance = System.Windows.Forms.Appearance.Button
        Me.radioDataAutoStart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radioDataAutoStart.Location = New System.Drawing.Point(22, 61)
        Me.radioDataAutoStart.Name = "radioDataAutoStart"
        Me.radioDataAutoStart.Size = New System.Drawing.Size(60, 24)
        Me.radioDataAutoStart.TabIndex = 2
        Me.radioDataAutoStart.Text = "start"
        Me.radioDataAutoStart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        ' numericUpDownIntervalTime1
        ' 
        Me.numericUpDownIntervalTime1.Location = New System.Drawing.Point(96, 27)
        Me.numericUpDownIntervalTime1.Maximum = New System.Decimal(New Integer() {10000, 0, 0, 0})
        Me.numericUpDownIntervalTime1.Minimum = New System.Decimal(New Integer() {100, 0, 0, 0})
        Me.numericUpDownIntervalTime1.Name = "numericUpDownIntervalTime1"
        Me.numericUpDownIntervalTime1.Size = New System.Drawing.Size(56, 19)
        Me.numericUpDownIntervalTime1.TabIndex = 1
        Me.numericUpDownIntervalTime1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numericUpDownIntervalTime1.Value = New System.Decimal(New Integer() {1000, 0, 0, 0})
        ' 
        ' label1
        ' 
        Me.label1.Location = New System.Drawing.Point(8, 27)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(80, 19)
        Me.label1.TabIndex = 0
        Me.label1.Text = "Time(ms)   :"
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ' 
        ' panel3
        ' 
        Me.panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panel3.Controls.Add(Me._MainGraph)
        Me.panel3.Controls.Add(Me.buttonPreview)
        Me.panel3.Controls.Add(Me.panel6)
        Me.panel3.Controls.Add(Me.checkBoxResetData)
        Me.panel3.Controls.Add(Me.buttonReset)
        Me.panel3.Location = New System.Drawing.Point(1, 25)
        Me.panel3.Name = "panel3"
        Me.panel3.Size = New System.Drawing.Size(742, 370)
        Me.panel3.TabIndex = 1
        ' 
        ' _MainGraph
        ' 
        Me._MainGraph.Location = New System.Drawing.Point(15, 15)
        Me._MainGraph.Name = "_MainGraph"
        Me._MainGraph.Series = 1
        Me._MainGraph.Size = New System.Drawing.Size(710, 300)
        Me._MainGraph.TabIndex = 0
        ' 
        ' buttonPreview
        ' 
        Me.buttonPreview.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonPreview.Location = New System.Drawing.Point(15, 330)
        Me.buttonPreview.Name = "buttonPreview"
        Me.buttonPreview.Size = New System.Drawing.Size(80, 24)
        Me.buttonPreview.TabIndex = 1
        Me.buttonPreview.Text = "Preview"
        ' 
        ' panel6
        ' 
        Me.panel6.Controls.Add(Me.panel7)
        Me.panel6.Controls.Add(Me.buttonMovePrevious)
        Me.panel6.Controls.Add(Me.buttonMoveLast)
        Me.panel6.Controls.Add(Me.buttonMoveFirst)
        Me.panel6.Controls.Add(Me.buttonMoveNext)
        Me.panel6.Location = New System.Drawing.Point(251, 330)
        Me.panel6.Name = "panel6"
        Me.panel6.Size = New System.Drawing.Size(240, 24)
        Me.panel6.TabIndex = 3
        ' 
        ' panel7
        ' 
        Me.panel7.BackColor = System.Drawing.SystemColors.Window
        Me.panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panel7.Controls.Add(Me.label8)
        Me.panel7.Location = New System.Drawing.Point(70, 0)
        Me.panel7.Name = "panel7"
        Me.panel7.Size = New System.Drawing.Size(100, 24)
        Me.panel7.TabIndex = 2
        ' 
        ' label8
        ' 
        Me.label8.BackColor = System.Drawing.SystemColors.Window
        Me.label8.Location = New System.Drawing.Point(8, 5)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(80, 14)
        Me.label8.TabIndex = 0
        Me.label8.Text = "10 / 99999"
        Me.label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        ' buttonMovePrevious
        ' 
        Me.buttonMovePrevious.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonMovePrevious.Location = New System.Drawing.Point(38, 0)
        Me.buttonMovePrevious.Name = "buttonMovePrevious"
        Me.buttonMovePrevious.Size = New System.Drawing.Size(28, 24)
        Me.buttonMovePrevious.TabIndex = 1
        Me.buttonMovePrevious.Text = "<"
        ' 
        ' buttonMoveLast
        ' 
        Me.buttonMoveLast.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonMoveLast.Location = New System.Drawing.Point(203, 0)
        Me.buttonMoveLast.Name = "buttonMoveLast"
        Me.buttonMoveLast.Size = New System.Drawing.Size(28, 24)
        Me.buttonMoveLast.TabIndex = 4
        Me.buttonMoveLast.Text = ">"
        ' 
        ' buttonMoveFirst
        ' 
        Me.buttonMoveFirst.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonMoveFirst.Location = New System.Drawing.Point(10, 0)
        Me.buttonMoveFirst.Name = "buttonMoveFirst"
        Me.buttonMoveFirst.Size = New System.Drawing.Size(28, 24)
        Me.buttonMoveFirst.TabIndex = 0
        Me.buttonMoveFirst.Text = "<<"
        ' 
        ' buttonMoveNext
        ' 
        Me.buttonMoveNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonMoveNext.Location = New System.Drawing.Point(175, 0)
        Me.buttonMoveNext.Name = "buttonMoveNext"
        Me.buttonMoveNext.Size = New System.Drawing.Size(28, 24)
        Me.buttonMoveNext.TabIndex = 3
        Me.buttonMoveNext.Text = ">>"
        ' 
        ' checkBoxResetData
        ' 
        Me.checkBoxResetData.Checked = True
        Me.checkBoxResetData.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkBoxResetData.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.checkBoxResetData.Location = New System.Drawing.Point(510, 334)
        Me.checkBoxResetData.Name = "checkBoxResetData"
        Me.checkBoxResetData.Size = New System.Drawing.Size(225, 16)
        Me.checkBoxResetData.TabIndex = 4
        Me.checkBoxResetData.Text = "Data reset after the year and moon value"
        ' 
        ' buttonReset
        ' 
        Me.buttonReset.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonReset.Location = New System.Drawing.Point(105, 330)
        Me.buttonReset.Name = "buttonReset"
        Me.buttonReset.Size = New System.Drawing.Size(80, 24)
        Me.buttonReset.TabIndex = 2
        Me.buttonReset.Text = "Reset"
        ' 
        ' MainForm
        ' 
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(744, 655)
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me.panel2)
        Me.Controls.Add(Me.panel3)
        Me.Controls.Add(Me.menuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "3DGraph Parameters"
        Me.menuStrip1.ResumeLayout(False)
        Me.menuStrip1.PerformLayout()
        Me.panel1.ResumeLayout(False)
        Me.groupBox6.ResumeLayout(False)
        Me.groupBox7.ResumeLayout(False)
        Me.groupBox8.ResumeLayout(False)
        Me.groupBox9.ResumeLayout(False)
        Me.groupBox5.ResumeLayout(False)
        Me.panel2.ResumeLayout(False)
        Me.groupBox10.ResumeLayout(False)
        Me.groupBox10.PerformLayout()
        CType(Me.numericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBox11.ResumeLayout(False)
        Me.groupBox12.ResumeLayout(False)
        CType(Me.numericUpDownIntervalTime1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel3.ResumeLayout(False)
        Me.panel6.ResumeLayout(False)
        Me.panel7.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
