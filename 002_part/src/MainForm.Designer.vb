Partial Class MainForm
  Inherits System.Windows.Forms.Form

#Region "コントロール"

  '----------------------------------------------------------------------------
  ' コンテナ
  '----------------------------------------------------------------------------
  Private Components As System.ComponentModel.IContainer = Nothing

  '----------------------------------------------------------------------------
  ' メニュー関連
  '----------------------------------------------------------------------------
  Private MenuStrip As System.Windows.Forms.MenuStrip
  Private MenuItemFile As System.Windows.Forms.ToolStripMenuItem
  Private WithEvents menuFileOpen As System.Windows.Forms.ToolStripMenuItem
  Private WithEvents menuFileSave As System.Windows.Forms.ToolStripMenuItem
  Private MenuItemFileSeparator As System.Windows.Forms.ToolStripSeparator
  Private WithEvents menuFileExit As System.Windows.Forms.ToolStripMenuItem
  Private MenuItemHelp As System.Windows.Forms.ToolStripMenuItem
  Private WithEvents menuHelpReadme As System.Windows.Forms.ToolStripMenuItem
  Private WithEvents menuHelpWebsite As System.Windows.Forms.ToolStripMenuItem
  Private WithEvents menuHelpAbout As System.Windows.Forms.ToolStripMenuItem

  '----------------------------------------------------------------------------
  ' コントロール・コンテナ
  '----------------------------------------------------------------------------
  Private panelTop As System.Windows.Forms.Panel
  Private stylePreviewType As System.Windows.Forms.GroupBox
  Private radioPreviewGraph As System.Windows.Forms.RadioButton
  Private radioPreviewTable As System.Windows.Forms.RadioButton
  Private styleRangeFraming As System.Windows.Forms.GroupBox
  Private radioCrossBorderFalse As System.Windows.Forms.RadioButton
  Private WithEvents radioCrossBorderTrue As System.Windows.Forms.RadioButton
  Private styleSeriesColors As System.Windows.Forms.GroupBox
  Private radioColor0 As System.Windows.Forms.RadioButton
  Private WithEvents radioColor1 As System.Windows.Forms.RadioButton
  Private range0Itmes As System.Windows.Forms.GroupBox
  Private radioItemRange0 As System.Windows.Forms.RadioButton
  Private WithEvents radioItemRange1 As System.Windows.Forms.RadioButton
  Private range0Values As System.Windows.Forms.GroupBox
  Private radioValueRange0 As System.Windows.Forms.RadioButton
  Private WithEvents radioValueRange1 As System.Windows.Forms.RadioButton

  Private panelMiddle As System.Windows.Forms.Panel
  Private styleDataOverride As System.Windows.Forms.GroupBox
  Private numericItemIndex As System.Windows.Forms.NumericUpDown
  Private labelItem As System.Windows.Forms.Label
  Private labelValue As System.Windows.Forms.Label
  Private textValueForItem As System.Windows.Forms.TextBox
  Private labelSeries1Color As System.Windows.Forms.Label
  Private text3ValueForSeries As System.Windows.Forms.TextBox
  Private labelSeries2Color As System.Windows.Forms.Label
  Private labelSeries3Color As System.Windows.Forms.Label
  Private WithEvents buttonSet As System.Windows.Forms.Button
  Private text2ValueForSeries As System.Windows.Forms.TextBox
  Private WithEvents checkSeries1 As System.Windows.Forms.CheckBox
  Private text1ValueForSeries As System.Windows.Forms.TextBox
  Private WithEvents checkSeries2 As System.Windows.Forms.CheckBox
  Private WithEvents checkSeries3 As System.Windows.Forms.CheckBox
  Private styleDataAutoUpdate As System.Windows.Forms.GroupBox
  Private labelInterval As System.Windows.Forms.Label
  Private radioDataManual As System.Windows.Forms.RadioButton
  Private WithEvents radioDataAuto As System.Windows.Forms.RadioButton
  Private styleDataAutoStart As System.Windows.Forms.GroupBox
  Private radioDataStop As System.Windows.Forms.RadioButton
  Private WithEvents radioDataAutoStart As System.Windows.Forms.RadioButton
  Private numericDataAutoInterval As System.Windows.Forms.NumericUpDown
  Private label1Interval As System.Windows.Forms.Label
  Private WithEvents timer1 As System.Windows.Forms.Timer

  Private panelBottom As System.Windows.Forms.Panel
  Private WithEvents buttonPreview As System.Windows.Forms.Button
  Private panelMoveButtons As System.Windows.Forms.Panel
  Private panelMoveTextBox As System.Windows.Forms.Panel
  Private labelPosition As System.Windows.Forms.Label
  Private WithEvents buttonMovePrevious As System.Windows.Forms.Button
  Private WithEvents buttonMoveLast As System.Windows.Forms.Button
  Private WithEvents buttonMoveFirst As System.Windows.Forms.Button
  Private WithEvents buttonMoveNext As System.Windows.Forms.Button
  Private checkDataLastItemOnly As System.Windows.Forms.CheckBox
  Private WithEvents buttonReset As System.Windows.Forms.Button

  Private vcg As DataChart

#End Region

  '----------------------------------------------------------------------------
  ' [MainForm]リソース開放
  '----------------------------------------------------------------------------
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (Me.Components Is Nothing) Then
        Me.Components.Dispose()
      End If
    End If

    MyBase.Dispose(disposing)
  End Sub

  '----------------------------------------------------------------------------
  ' [MainForm]コントロール レイアウト初期化
  '----------------------------------------------------------------------------
  Private Sub InitializeComponent()

    'Form
    Me.Components = New System.ComponentModel.Container()
    Dim myResources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))

    'MenuStrip
    Me.MenuStrip = New System.Windows.Forms.MenuStrip()
    Me.MenuItemFile = New System.Windows.Forms.ToolStripMenuItem()
    Me.menuFileOpen = New System.Windows.Forms.ToolStripMenuItem()
    Me.menuFileSave = New System.Windows.Forms.ToolStripMenuItem()
    Me.MenuItemFileSeparator = New System.Windows.Forms.ToolStripSeparator()
    Me.menuFileExit = New System.Windows.Forms.ToolStripMenuItem()
    Me.MenuItemHelp = New System.Windows.Forms.ToolStripMenuItem()
    Me.menuHelpReadme = New System.Windows.Forms.ToolStripMenuItem()
    Me.menuHelpWebsite = New System.Windows.Forms.ToolStripMenuItem()
    Me.menuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()

    Me.panelTop = New System.Windows.Forms.Panel()
    Me.stylePreviewType = New System.Windows.Forms.GroupBox()
    Me.radioPreviewGraph = New System.Windows.Forms.RadioButton()
    Me.radioPreviewTable = New System.Windows.Forms.RadioButton()
    Me.styleRangeFraming = New System.Windows.Forms.GroupBox()
    Me.radioCrossBorderFalse = New System.Windows.Forms.RadioButton()
    Me.radioCrossBorderTrue = New System.Windows.Forms.RadioButton()
    Me.styleSeriesColors = New System.Windows.Forms.GroupBox()
    Me.radioColor0 = New System.Windows.Forms.RadioButton()
    Me.radioColor1 = New System.Windows.Forms.RadioButton()
    Me.range0Itmes = New System.Windows.Forms.GroupBox()
    Me.radioItemRange0 = New System.Windows.Forms.RadioButton()
    Me.radioItemRange1 = New System.Windows.Forms.RadioButton()
    Me.range0Values = New System.Windows.Forms.GroupBox()
    Me.radioValueRange0 = New System.Windows.Forms.RadioButton()
    Me.radioValueRange1 = New System.Windows.Forms.RadioButton()

    Me.panelMiddle = New System.Windows.Forms.Panel()
    Me.styleDataOverride = New System.Windows.Forms.GroupBox()
    Me.numericItemIndex = New System.Windows.Forms.NumericUpDown()
    Me.labelItem = New System.Windows.Forms.Label()
    Me.labelValue = New System.Windows.Forms.Label()
    Me.textValueForItem = New System.Windows.Forms.TextBox()
    Me.labelSeries1Color = New System.Windows.Forms.Label()
    Me.text3ValueForSeries = New System.Windows.Forms.TextBox()
    Me.labelSeries2Color = New System.Windows.Forms.Label()
    Me.labelSeries3Color = New System.Windows.Forms.Label()
    Me.buttonSet = New System.Windows.Forms.Button()
    Me.text2ValueForSeries = New System.Windows.Forms.TextBox()
    Me.checkSeries1 = New System.Windows.Forms.CheckBox()
    Me.text1ValueForSeries = New System.Windows.Forms.TextBox()
    Me.checkSeries2 = New System.Windows.Forms.CheckBox()
    Me.checkSeries3 = New System.Windows.Forms.CheckBox()
    Me.styleDataAutoUpdate = New System.Windows.Forms.GroupBox()
    Me.labelInterval = New System.Windows.Forms.Label()
    Me.radioDataManual = New System.Windows.Forms.RadioButton()
    Me.radioDataAuto = New System.Windows.Forms.RadioButton()
    Me.styleDataAutoStart = New System.Windows.Forms.GroupBox()
    Me.radioDataStop = New System.Windows.Forms.RadioButton()
    Me.radioDataAutoStart = New System.Windows.Forms.RadioButton()
    Me.numericDataAutoInterval = New System.Windows.Forms.NumericUpDown()
    Me.label1Interval = New System.Windows.Forms.Label()
    Me.timer1 = New System.Windows.Forms.Timer(Me.Components)

    Me.panelBottom = New System.Windows.Forms.Panel()
    Me.vcg = New DataChart()
    Me.buttonPreview = New System.Windows.Forms.Button()
    Me.panelMoveButtons = New System.Windows.Forms.Panel()
    Me.panelMoveTextBox = New System.Windows.Forms.Panel()
    Me.labelPosition = New System.Windows.Forms.Label()
    Me.buttonMovePrevious = New System.Windows.Forms.Button()
    Me.buttonMoveLast = New System.Windows.Forms.Button()
    Me.buttonMoveFirst = New System.Windows.Forms.Button()
    Me.buttonMoveNext = New System.Windows.Forms.Button()
    Me.checkDataLastItemOnly = New System.Windows.Forms.CheckBox()
    Me.buttonReset = New System.Windows.Forms.Button()

    Me.MenuStrip.SuspendLayout()
    Me.panelTop.SuspendLayout()
    Me.stylePreviewType.SuspendLayout()
    Me.styleRangeFraming.SuspendLayout()
    Me.styleSeriesColors.SuspendLayout()
    Me.range0Itmes.SuspendLayout()
    Me.range0Values.SuspendLayout()

    Me.panelMiddle.SuspendLayout()
    Me.styleDataOverride.SuspendLayout()
    CType(Me.numericItemIndex, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.styleDataAutoUpdate.SuspendLayout()
    Me.styleDataAutoStart.SuspendLayout()
    CType(Me.numericDataAutoInterval, System.ComponentModel.ISupportInitialize).BeginInit()

    Me.panelBottom.SuspendLayout()
    Me.panelMoveButtons.SuspendLayout()
    Me.panelMoveTextBox.SuspendLayout()
    Me.SuspendLayout()

    'MenuStrip
    Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemFile, Me.MenuItemHelp})
    Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
    Me.MenuStrip.Name = "MenuStrip"
    Me.MenuStrip.Size = New System.Drawing.Size(744, 26)
    Me.MenuStrip.TabIndex = 0
    Me.MenuStrip.Text = "MenuStrip"
    Me.MenuItemFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFileOpen, Me.menuFileSave, Me.MenuItemFileSeparator, Me.menuFileExit})
    Me.MenuItemFile.Name = "MenuItemFile"
    Me.MenuItemFile.Size = New System.Drawing.Size(85, 22)
    Me.MenuItemFile.Text = "ファイル(&F)"
    Me.menuFileOpen.Name = "menuFileOpen"
    Me.menuFileOpen.Size = New System.Drawing.Size(119, 22)
    Me.menuFileOpen.Text = "開く(&O)..."
    Me.menuFileSave.Name = "menuFileSave"
    Me.menuFileSave.Size = New System.Drawing.Size(119, 22)
    Me.menuFileSave.Text = "保存(&S)..."
    Me.MenuItemFileSeparator.Name = "MenuItemFileSeparator"
    Me.MenuItemFileSeparator.Size = New System.Drawing.Size(116, 6)
    Me.menuFileExit.Name = "menuFileExit"
    Me.menuFileExit.Size = New System.Drawing.Size(119, 22)
    Me.menuFileExit.Text = "終了(&X)"
    Me.MenuItemHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuHelpReadme, Me.menuHelpWebsite, Me.menuHelpAbout})
    Me.MenuItemHelp.Name = "MenuItemHelp"
    Me.MenuItemHelp.Size = New System.Drawing.Size(75, 22)
    Me.MenuItemHelp.Text = "ヘルプ(&H)"
    Me.menuHelpReadme.Name = "menuHelpReadme"
    Me.menuHelpReadme.Size = New System.Drawing.Size(178, 22)
    Me.menuHelpReadme.Text = "詳細なヘルプ(&R)..."
    Me.menuHelpWebsite.Name = "menuHelpWebsite"
    Me.menuHelpWebsite.Size = New System.Drawing.Size(178, 22)
    Me.menuHelpWebsite.Text = "Webサイト(&W)..."
    Me.menuHelpAbout.Name = "menuHelpAbout"
    Me.menuHelpAbout.Size = New System.Drawing.Size(178, 22)
    Me.menuHelpAbout.Text = "バージョン情報(&A)..."

    'panelTop
    Me.panelTop.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.panelTop.Controls.Add(Me.stylePreviewType)
    Me.panelTop.Controls.Add(Me.styleRangeFraming)
    Me.panelTop.Controls.Add(Me.styleSeriesColors)
    Me.panelTop.Controls.Add(Me.range0Itmes)
    Me.panelTop.Controls.Add(Me.range0Values)
    Me.panelTop.Location = New System.Drawing.Point(1, 534)
    Me.panelTop.Name = "panelTop"
    Me.panelTop.Size = New System.Drawing.Size(742, 120)
    Me.panelTop.TabIndex = 3

    'stylePreviewType
    Me.stylePreviewType.Controls.Add(Me.radioPreviewGraph)
    Me.stylePreviewType.Controls.Add(Me.radioPreviewTable)
    Me.stylePreviewType.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.stylePreviewType.Location = New System.Drawing.Point(605, 15)
    Me.stylePreviewType.Name = "stylePreviewType"
    Me.stylePreviewType.Size = New System.Drawing.Size(120, 85)
    Me.stylePreviewType.TabIndex = 4
    Me.stylePreviewType.TabStop = False
    Me.stylePreviewType.Text = ""
    'radioPreviewGraph
    Me.radioPreviewGraph.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.radioPreviewGraph.Location = New System.Drawing.Point(20, 50)
    Me.radioPreviewGraph.Name = "radioPreviewGraph"
    Me.radioPreviewGraph.Size = New System.Drawing.Size(90, 20)
    Me.radioPreviewGraph.TabIndex = 1
    Me.radioPreviewGraph.Text = ""
    'radioPreviewTable
    Me.radioPreviewTable.Checked = True
    Me.radioPreviewTable.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.radioPreviewTable.Location = New System.Drawing.Point(20, 25)
    Me.radioPreviewTable.Name = "radioPreviewTable"
    Me.radioPreviewTable.Size = New System.Drawing.Size(90, 20)
    Me.radioPreviewTable.TabIndex = 0
    Me.radioPreviewTable.TabStop = True
    Me.radioPreviewTable.Text = ""

    'styleRangeFraming
    Me.styleRangeFraming.Controls.Add(Me.radioCrossBorderFalse)
    Me.styleRangeFraming.Controls.Add(Me.radioCrossBorderTrue)
    Me.styleRangeFraming.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.styleRangeFraming.Location = New System.Drawing.Point(15, 15)
    Me.styleRangeFraming.Name = "styleRangeFraming"
    Me.styleRangeFraming.Size = New System.Drawing.Size(155, 85)
    Me.styleRangeFraming.TabIndex = 0
    Me.styleRangeFraming.TabStop = False
    Me.styleRangeFraming.Text = "範囲と目盛り区切り"
    'radioCrossBorderFalse
    Me.radioCrossBorderFalse.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.radioCrossBorderFalse.Location = New System.Drawing.Point(20, 50)
    Me.radioCrossBorderFalse.Name = "radioCrossBorderFalse"
    Me.radioCrossBorderFalse.Size = New System.Drawing.Size(125, 20)
    Me.radioCrossBorderFalse.TabIndex = 1
    Me.radioCrossBorderFalse.Text = "はみ出さない"
    'radioCrossBorderTrue
    Me.radioCrossBorderTrue.Checked = True
    Me.radioCrossBorderTrue.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.radioCrossBorderTrue.Location = New System.Drawing.Point(20, 25)
    Me.radioCrossBorderTrue.Name = "radioCrossBorderTrue"
    Me.radioCrossBorderTrue.Size = New System.Drawing.Size(125, 20)
    Me.radioCrossBorderTrue.TabIndex = 0
    Me.radioCrossBorderTrue.TabStop = True
    Me.radioCrossBorderTrue.Text = "はみ出す"

    'styleSeriesColors
    Me.styleSeriesColors.Controls.Add(Me.radioColor0)
    Me.styleSeriesColors.Controls.Add(Me.radioColor1)
    Me.styleSeriesColors.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.styleSeriesColors.Location = New System.Drawing.Point(185, 15)
    Me.styleSeriesColors.Name = "styleSeriesColors"
    Me.styleSeriesColors.Size = New System.Drawing.Size(85, 85)
    Me.styleSeriesColors.TabIndex = 1
    Me.styleSeriesColors.TabStop = False
    Me.styleSeriesColors.Text = "凡例の色"
    'radioColor0
    Me.radioColor0.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.radioColor0.Location = New System.Drawing.Point(20, 50)
    Me.radioColor0.Name = "radioColor0"
    Me.radioColor0.Size = New System.Drawing.Size(55, 20)
    Me.radioColor0.TabIndex = 1
    Me.radioColor0.Text = "グレー基本の配色"
    'radioColor1
    Me.radioColor1.Checked = True
    Me.radioColor1.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.radioColor1.Location = New System.Drawing.Point(20, 25)
    Me.radioColor1.Name = "radioColor1"
    Me.radioColor1.Size = New System.Drawing.Size(55, 20)
    Me.radioColor1.TabIndex = 0
    Me.radioColor1.TabStop = True
    Me.radioColor1.Text = "黒基本の配色"

    'range0Itmes
    Me.range0Itmes.Controls.Add(Me.radioItemRange0)
    Me.range0Itmes.Controls.Add(Me.radioItemRange1)
    Me.range0Itmes.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.range0Itmes.Location = New System.Drawing.Point(450, 15)
    Me.range0Itmes.Name = "range0Itmes"
    Me.range0Itmes.Size = New System.Drawing.Size(140, 85)
    Me.range0Itmes.TabIndex = 3
    Me.range0Itmes.TabStop = False
    Me.range0Itmes.Text = "項目数"
    'radioItemRange0
    Me.radioItemRange0.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.radioItemRange0.Location = New System.Drawing.Point(20, 50)
    Me.radioItemRange0.Name = "radioItemRange0"
    Me.radioItemRange0.Size = New System.Drawing.Size(110, 20)
    Me.radioItemRange0.TabIndex = 1
    Me.radioItemRange0.Text = "10個"
    'radioItemRange1
    Me.radioItemRange1.Checked = True
    Me.radioItemRange1.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.radioItemRange1.Location = New System.Drawing.Point(20, 24)
    Me.radioItemRange1.Name = "radioItemRange1"
    Me.radioItemRange1.Size = New System.Drawing.Size(110, 20)
    Me.radioItemRange1.TabIndex = 0
    Me.radioItemRange1.TabStop = True
    Me.radioItemRange1.Text = "100個"

    'range0Values
    Me.range0Values.Controls.Add(Me.radioValueRange0)
    Me.range0Values.Controls.Add(Me.radioValueRange1)
    Me.range0Values.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.range0Values.Location = New System.Drawing.Point(285, 15)
    Me.range0Values.Name = "range0Values"
    Me.range0Values.Size = New System.Drawing.Size(150, 85)
    Me.range0Values.TabIndex = 2
    Me.range0Values.TabStop = False
    Me.range0Values.Text = "表示範囲の値"
    'radioValueRange0
    Me.radioValueRange0.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.radioValueRange0.Location = New System.Drawing.Point(20, 50)
    Me.radioValueRange0.Name = "radioValueRange0"
    Me.radioValueRange0.Size = New System.Drawing.Size(125, 20)
    Me.radioValueRange0.TabIndex = 1
    Me.radioValueRange0.Text = "± 10の範囲"
    'radioValueRange1
    Me.radioValueRange1.Checked = True
    Me.radioValueRange1.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.radioValueRange1.Location = New System.Drawing.Point(20, 25)
    Me.radioValueRange1.Name = "radioValueRange1"
    Me.radioValueRange1.Size = New System.Drawing.Size(125, 20)
    Me.radioValueRange1.TabIndex = 0
    Me.radioValueRange1.TabStop = True
    Me.radioValueRange1.Text = "± 100の範囲"

    'panelMiddle
    Me.panelMiddle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.panelMiddle.Controls.Add(Me.styleDataOverride)
    Me.panelMiddle.Controls.Add(Me.styleDataAutoUpdate)
    Me.panelMiddle.Controls.Add(Me.styleDataAutoStart)
    Me.panelMiddle.Location = New System.Drawing.Point(1, 396)
    Me.panelMiddle.Name = "panelMiddle"
    Me.panelMiddle.Size = New System.Drawing.Size(742, 137)
    Me.panelMiddle.TabIndex = 2

    'styleDataOverride
    Me.styleDataOverride.Controls.Add(Me.numericItemIndex)
    Me.styleDataOverride.Controls.Add(Me.labelItem)
    Me.styleDataOverride.Controls.Add(Me.labelValue)
    Me.styleDataOverride.Controls.Add(Me.textValueForItem)
    Me.styleDataOverride.Controls.Add(Me.labelSeries1Color)
    Me.styleDataOverride.Controls.Add(Me.text3ValueForSeries)
    Me.styleDataOverride.Controls.Add(Me.labelSeries2Color)
    Me.styleDataOverride.Controls.Add(Me.labelSeries3Color)
    Me.styleDataOverride.Controls.Add(Me.buttonSet)
    Me.styleDataOverride.Controls.Add(Me.text2ValueForSeries)
    Me.styleDataOverride.Controls.Add(Me.checkSeries1)
    Me.styleDataOverride.Controls.Add(Me.text1ValueForSeries)
    Me.styleDataOverride.Controls.Add(Me.checkSeries2)
    Me.styleDataOverride.Controls.Add(Me.checkSeries3)
    Me.styleDataOverride.Enabled = False
    Me.styleDataOverride.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.styleDataOverride.Location = New System.Drawing.Point(385, 15)
    Me.styleDataOverride.Name = "styleDataOverride"
    Me.styleDataOverride.Size = New System.Drawing.Size(340, 105)
    Me.styleDataOverride.TabIndex = 2
    Me.styleDataOverride.TabStop = False
    Me.styleDataOverride.Text = "データ上書き"
    'numericItemIndex
    Me.numericItemIndex.Location = New System.Drawing.Point(200, 67)
    Me.numericItemIndex.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
    Me.numericItemIndex.Name = "numericItemIndex"
    Me.numericItemIndex.Size = New System.Drawing.Size(55, 19)
    Me.numericItemIndex.TabIndex = 12
    Me.numericItemIndex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    'labelItem
    Me.labelItem.Location = New System.Drawing.Point(120, 67)
    Me.labelItem.Name = "labelItem"
    Me.labelItem.Size = New System.Drawing.Size(75, 19)
    Me.labelItem.TabIndex = 11
    Me.labelItem.Text = "データ項目"
    Me.labelItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    'labelValue
    Me.labelValue.Location = New System.Drawing.Point(120, 32)
    Me.labelValue.Name = "labelValue"
    Me.labelValue.Size = New System.Drawing.Size(75, 19)
    Me.labelValue.TabIndex = 9
    Me.labelValue.Text = "データ 値"
    Me.labelValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    'textValueForItem
    Me.textValueForItem.Location = New System.Drawing.Point(200, 32)
    Me.textValueForItem.Name = "textValueForItem"
    Me.textValueForItem.Size = New System.Drawing.Size(125, 19)
    Me.textValueForItem.TabIndex = 10
    Me.textValueForItem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    'labelSeries1Color
    Me.labelSeries1Color.BackColor = System.Drawing.Color.Red
    Me.labelSeries1Color.Location = New System.Drawing.Point(20, 32)
    Me.labelSeries1Color.Name = "labelSeries1Color"
    Me.labelSeries1Color.Size = New System.Drawing.Size(20, 5)
    Me.labelSeries1Color.TabIndex = 0
    Me.labelSeries1Color.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    'text3ValueForSeries
    Me.text3ValueForSeries.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.text3ValueForSeries.Location = New System.Drawing.Point(70, 75)
    Me.text3ValueForSeries.Name = "text3ValueForSeries"
    Me.text3ValueForSeries.Size = New System.Drawing.Size(45, 19)
    Me.text3ValueForSeries.TabIndex = 8
    Me.text3ValueForSeries.Text = "-100.00"
    Me.text3ValueForSeries.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    'labelSeries2Color
    Me.labelSeries2Color.BackColor = System.Drawing.Color.Blue
    Me.labelSeries2Color.Location = New System.Drawing.Point(20, 57)
    Me.labelSeries2Color.Name = "labelSeries2Color"
    Me.labelSeries2Color.Size = New System.Drawing.Size(20, 5)
    Me.labelSeries2Color.TabIndex = 3
    Me.labelSeries2Color.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    'labelSeries3Color
    Me.labelSeries3Color.BackColor = System.Drawing.Color.Green
    Me.labelSeries3Color.Location = New System.Drawing.Point(20, 82)
    Me.labelSeries3Color.Name = "labelSeries3Color"
    Me.labelSeries3Color.Size = New System.Drawing.Size(20, 5)
    Me.labelSeries3Color.TabIndex = 6
    Me.labelSeries3Color.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    'buttonSet
    Me.buttonSet.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.buttonSet.Location = New System.Drawing.Point(265, 64)
    Me.buttonSet.Name = "buttonSet"
    Me.buttonSet.Size = New System.Drawing.Size(60, 24)
    Me.buttonSet.TabIndex = 13
    Me.buttonSet.Text = "設定(&T)"
    'text2ValueForSeries
    Me.text2ValueForSeries.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.text2ValueForSeries.Location = New System.Drawing.Point(70, 50)
    Me.text2ValueForSeries.Name = "text2ValueForSeries"
    Me.text2ValueForSeries.Size = New System.Drawing.Size(45, 19)
    Me.text2ValueForSeries.TabIndex = 5
    Me.text2ValueForSeries.Text = "1000"
    Me.text2ValueForSeries.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    'checkSeries1
    Me.checkSeries1.Checked = True
    Me.checkSeries1.CheckState = System.Windows.Forms.CheckState.Checked
    Me.checkSeries1.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.checkSeries1.Location = New System.Drawing.Point(50, 26)
    Me.checkSeries1.Name = "checkSeries1"
    Me.checkSeries1.Size = New System.Drawing.Size(16, 16)
    Me.checkSeries1.TabIndex = 1
    'text1ValueForSeries
    Me.text1ValueForSeries.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.text1ValueForSeries.Location = New System.Drawing.Point(70, 25)
    Me.text1ValueForSeries.Name = "text1ValueForSeries"
    Me.text1ValueForSeries.Size = New System.Drawing.Size(45, 19)
    Me.text1ValueForSeries.TabIndex = 2
    Me.text1ValueForSeries.Text = "-50.00"
    Me.text1ValueForSeries.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    'checkSeries2
    Me.checkSeries2.Checked = True
    Me.checkSeries2.CheckState = System.Windows.Forms.CheckState.Checked
    Me.checkSeries2.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.checkSeries2.Location = New System.Drawing.Point(50, 51)
    Me.checkSeries2.Name = "checkSeries2"
    Me.checkSeries2.Size = New System.Drawing.Size(16, 16)
    Me.checkSeries2.TabIndex = 4
    'checkSeries3
    Me.checkSeries3.Checked = True
    Me.checkSeries3.CheckState = System.Windows.Forms.CheckState.Checked
    Me.checkSeries3.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.checkSeries3.Location = New System.Drawing.Point(50, 76)
    Me.checkSeries3.Name = "checkSeries3"
    Me.checkSeries3.Size = New System.Drawing.Size(16, 16)
    Me.checkSeries3.TabIndex = 7
    'styleDataAutoUpdate
    Me.styleDataAutoUpdate.Controls.Add(Me.labelInterval)
    Me.styleDataAutoUpdate.Controls.Add(Me.radioDataManual)
    Me.styleDataAutoUpdate.Controls.Add(Me.radioDataAuto)
    Me.styleDataAutoUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.styleDataAutoUpdate.Location = New System.Drawing.Point(15, 15)
    Me.styleDataAutoUpdate.Name = "styleDataAutoUpdate"
    Me.styleDataAutoUpdate.Size = New System.Drawing.Size(165, 105)
    Me.styleDataAutoUpdate.TabIndex = 0
    Me.styleDataAutoUpdate.TabStop = False
    Me.styleDataAutoUpdate.Text = "データ自動更新"
    'labelInterval
    Me.labelInterval.Location = New System.Drawing.Point(26, 45)
    Me.labelInterval.Name = "labelInterval"
    Me.labelInterval.Size = New System.Drawing.Size(130, 19)
    Me.labelInterval.TabIndex = 1
    Me.labelInterval.Text = "指定の更新間隔で開始"
    Me.labelInterval.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    'radioDataManual
    Me.radioDataManual.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.radioDataManual.Location = New System.Drawing.Point(20, 70)
    Me.radioDataManual.Name = "radioDataManual"
    Me.radioDataManual.Size = New System.Drawing.Size(135, 20)
    Me.radioDataManual.TabIndex = 2
    Me.radioDataManual.Text = "自動更新を使用しない"
    'radioDataAuto
    Me.radioDataAuto.Checked = True
    Me.radioDataAuto.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.radioDataAuto.Location = New System.Drawing.Point(20, 25)
    Me.radioDataAuto.Name = "radioDataAuto"
    Me.radioDataAuto.Size = New System.Drawing.Size(135, 20)
    Me.radioDataAuto.TabIndex = 0
    Me.radioDataAuto.TabStop = True
    Me.radioDataAuto.Text = "自動更新を使用する"
    'styleDataAutoStart
    Me.styleDataAutoStart.Controls.Add(Me.radioDataStop)
    Me.styleDataAutoStart.Controls.Add(Me.radioDataAutoStart)
    Me.styleDataAutoStart.Controls.Add(Me.numericDataAutoInterval)
    Me.styleDataAutoStart.Controls.Add(Me.label1Interval)
    Me.styleDataAutoStart.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.styleDataAutoStart.Location = New System.Drawing.Point(195, 15)
    Me.styleDataAutoStart.Name = "styleDataAutoStart"
    Me.styleDataAutoStart.Size = New System.Drawing.Size(175, 105)
    Me.styleDataAutoStart.TabIndex = 1
    Me.styleDataAutoStart.TabStop = False
    Me.styleDataAutoStart.Text = "自動更新"
    'radioDataStop
    Me.radioDataStop.Appearance = System.Windows.Forms.Appearance.Button
    Me.radioDataStop.Checked = True
    Me.radioDataStop.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.radioDataStop.Location = New System.Drawing.Point(93, 61)
    Me.radioDataStop.Name = "radioDataStop"
    Me.radioDataStop.Size = New System.Drawing.Size(60, 24)
    Me.radioDataStop.TabIndex = 3
    Me.radioDataStop.TabStop = True
    Me.radioDataStop.Text = "停止(&T)"
    Me.radioDataStop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    'radioDataAutoStart
    Me.radioDataAutoStart.Appearance = System.Windows.Forms.Appearance.Button
    Me.radioDataAutoStart.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.radioDataAutoStart.Location = New System.Drawing.Point(22, 61)
    Me.radioDataAutoStart.Name = "radioDataAutoStart"
    Me.radioDataAutoStart.Size = New System.Drawing.Size(60, 24)
    Me.radioDataAutoStart.TabIndex = 2
    Me.radioDataAutoStart.Text = "開始(&S)"
    Me.radioDataAutoStart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    'numericDataAutoInterval
    Me.numericDataAutoInterval.Location = New System.Drawing.Point(96, 27)
    Me.numericDataAutoInterval.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
    Me.numericDataAutoInterval.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
    Me.numericDataAutoInterval.Name = "numericDataAutoInterval"
    Me.numericDataAutoInterval.Size = New System.Drawing.Size(56, 19)
    Me.numericDataAutoInterval.TabIndex = 1
    Me.numericDataAutoInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.numericDataAutoInterval.Value = New Decimal(New Integer() {1000, 0, 0, 0})
    'label1Interval
    Me.label1Interval.Location = New System.Drawing.Point(8, 27)
    Me.label1Interval.Name = "label1Interval"
    Me.label1Interval.Size = New System.Drawing.Size(80, 19)
    Me.label1Interval.TabIndex = 0
    Me.label1Interval.Text = "更新間隔（ms）"
    Me.label1Interval.TextAlign = System.Drawing.ContentAlignment.MiddleRight

    'panelBottom
    Me.panelBottom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.panelBottom.Controls.Add(Me.vcg)
    Me.panelBottom.Controls.Add(Me.buttonPreview)
    Me.panelBottom.Controls.Add(Me.panelMoveButtons)
    Me.panelBottom.Controls.Add(Me.checkDataLastItemOnly)
    Me.panelBottom.Controls.Add(Me.buttonReset)
    Me.panelBottom.Location = New System.Drawing.Point(1, 25)
    Me.panelBottom.Name = "panelBottom"
    Me.panelBottom.Size = New System.Drawing.Size(742, 370)
    Me.panelBottom.TabIndex = 1

    'vcg
    Me.vcg.Location = New System.Drawing.Point(15, 15)
    Me.vcg.Name = "vcg"
    Me.vcg.ItemSeriesCount = 1
    Me.vcg.Size = New System.Drawing.Size(710, 300)
    Me.vcg.TabIndex = 0
    'buttonPreview
    Me.buttonPreview.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.buttonPreview.Location = New System.Drawing.Point(15, 330)
    Me.buttonPreview.Name = "buttonPreview"
    Me.buttonPreview.Size = New System.Drawing.Size(80, 24)
    Me.buttonPreview.TabIndex = 1
    Me.buttonPreview.Text = "全体表示(&R)"
    'panelMoveButtons
    Me.panelMoveButtons.Controls.Add(Me.panelMoveTextBox)
    Me.panelMoveButtons.Controls.Add(Me.buttonMovePrevious)
    Me.panelMoveButtons.Controls.Add(Me.buttonMoveLast)
    Me.panelMoveButtons.Controls.Add(Me.buttonMoveFirst)
    Me.panelMoveButtons.Controls.Add(Me.buttonMoveNext)
    Me.panelMoveButtons.Location = New System.Drawing.Point(251, 330)
    Me.panelMoveButtons.Name = "panelMoveButtons"
    Me.panelMoveButtons.Size = New System.Drawing.Size(240, 24)
    Me.panelMoveButtons.TabIndex = 3
    'panelMoveTextBox
    Me.panelMoveTextBox.BackColor = System.Drawing.SystemColors.Window
    Me.panelMoveTextBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.panelMoveTextBox.Controls.Add(Me.labelPosition)
    Me.panelMoveTextBox.Location = New System.Drawing.Point(70, 0)
    Me.panelMoveTextBox.Name = "panelMoveTextBox"
    Me.panelMoveTextBox.Size = New System.Drawing.Size(100, 24)
    Me.panelMoveTextBox.TabIndex = 2
    'labelPosition
    Me.labelPosition.BackColor = System.Drawing.SystemColors.Window
    Me.labelPosition.Location = New System.Drawing.Point(8, 5)
    Me.labelPosition.Name = "labelPosition"
    Me.labelPosition.Size = New System.Drawing.Size(80, 14)
    Me.labelPosition.TabIndex = 0
    Me.labelPosition.Text = "1 / 1"
    Me.labelPosition.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    'buttonMovePrevious
    Me.buttonMovePrevious.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.buttonMovePrevious.Location = New System.Drawing.Point(38, 0)
    Me.buttonMovePrevious.Name = "buttonMovePrevious"
    Me.buttonMovePrevious.Size = New System.Drawing.Size(28, 24)
    Me.buttonMovePrevious.TabIndex = 1
    Me.buttonMovePrevious.Text = "<"
    'buttonMoveLast
    Me.buttonMoveLast.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.buttonMoveLast.Location = New System.Drawing.Point(203, 0)
    Me.buttonMoveLast.Name = "buttonMoveLast"
    Me.buttonMoveLast.Size = New System.Drawing.Size(28, 24)
    Me.buttonMoveLast.TabIndex = 4
    Me.buttonMoveLast.Text = ">>"
    'buttonMoveFirst
    Me.buttonMoveFirst.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.buttonMoveFirst.Location = New System.Drawing.Point(10, 0)
    Me.buttonMoveFirst.Name = "buttonMoveFirst"
    Me.buttonMoveFirst.Size = New System.Drawing.Size(28, 24)
    Me.buttonMoveFirst.TabIndex = 0
    Me.buttonMoveFirst.Text = "<<"
    'buttonMoveNext
    Me.buttonMoveNext.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.buttonMoveNext.Location = New System.Drawing.Point(175, 0)
    Me.buttonMoveNext.Name = "buttonMoveNext"
    Me.buttonMoveNext.Size = New System.Drawing.Size(28, 24)
    Me.buttonMoveNext.TabIndex = 3
    Me.buttonMoveNext.Text = ">"

    'checkDataLastItemOnly
    Me.checkDataLastItemOnly.Checked = True
    Me.checkDataLastItemOnly.CheckState = System.Windows.Forms.CheckState.Checked
    Me.checkDataLastItemOnly.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.checkDataLastItemOnly.Location = New System.Drawing.Point(510, 334)
    Me.checkDataLastItemOnly.Name = "checkDataLastItemOnly"
    Me.checkDataLastItemOnly.Size = New System.Drawing.Size(225, 16)
    Me.checkDataLastItemOnly.TabIndex = 4
    Me.checkDataLastItemOnly.Text = "データを上書きした項目以降を更新する"
    'buttonReset
    Me.buttonReset.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.buttonReset.Location = New System.Drawing.Point(105, 330)
    Me.buttonReset.Name = "buttonReset"
    Me.buttonReset.Size = New System.Drawing.Size(80, 24)
    Me.buttonReset.TabIndex = 2
    Me.buttonReset.Text = "リセット(&C)"

    'MainForm
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.ClientSize = New System.Drawing.Size(744, 655)
    Me.Controls.Add(Me.panelTop)
    Me.Controls.Add(Me.panelMiddle)
    Me.Controls.Add(Me.panelBottom)
    Me.Controls.Add(Me.MenuStrip)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = CType(myResources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.Name = "MainForm"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "DsaGraph_PE_VB"

    Me.MenuStrip.ResumeLayout(False)
    Me.MenuStrip.PerformLayout()
    Me.panelTop.ResumeLayout(False)
    Me.stylePreviewType.ResumeLayout(False)
    Me.styleRangeFraming.ResumeLayout(False)
    Me.styleSeriesColors.ResumeLayout(False)
    Me.range0Itmes.ResumeLayout(False)
    Me.range0Values.ResumeLayout(False)

    Me.panelMiddle.ResumeLayout(False)
    Me.styleDataOverride.ResumeLayout(False)
    Me.styleDataOverride.PerformLayout()
    CType(Me.numericItemIndex, System.ComponentModel.ISupportInitialize).EndInit()
    Me.styleDataAutoUpdate.ResumeLayout(False)
    Me.styleDataAutoStart.ResumeLayout(False)
    CType(Me.numericDataAutoInterval, System.ComponentModel.ISupportInitialize).EndInit()

    Me.panelBottom.ResumeLayout(False)
    Me.panelMoveButtons.ResumeLayout(False)
    Me.panelMoveTextBox.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

End Class
