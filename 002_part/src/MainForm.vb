' Main window that fills a three-series data set in the vcg control and saves it. Data arrives by
' hand through buttonSet, from a timer that adds random-walk values, or from an XML file, and can
' be written back to the same XML layout. Two fields are shared across methods. currentItemIndex
' is the slot the generators write next, the count of items Save_TextData writes, and is reset by
' loading or clearing. value1 to value3 carry the walk from one tick to the next. Radio-button
' choices are restored from SettingsStore on load, saved on closing, and pushed into vcg by their
' CheckedChanged handlers; each data change ends with AllUpdated and then UpdateDisplay.
Imports System.IO
Imports System.Xml

Public NotInheritable Class MainForm

#Region "その他"

  '----------------------------------------------------------------------------
  ' その他
  '----------------------------------------------------------------------------
  Private rnd As System.Random = New System.Random()
  ''' <summary>
  ''' Current walk positions of the three generated series; buttonReset puts them back to these
  ''' starting values of 50, 0 and -50.
  ''' </summary>
  Private value1 As Single = 50
  Private value2 As Single
  Private value3 As Single = -50
  ''' <summary>
  ''' Next item slot for generated data and the number of items Save_TextData writes; Load_TextData
  ''' sets it to the number of Series lines read.
  ''' </summary>
  Private currentItemIndex As Integer
  ''' <summary>
  ''' Exclusive upper bounds for Random.Next in GenerateWideData, paired with the inclusive -9
  ''' minimums: 11 gives -9..10 (mean +0.5), 9 gives -9..8 (mean -0.5), 7 gives -9..6 (mean -1.5).
  ''' GenerateWideData switches a bound to 11 after a low bounce and to 7 after a high one, tilting
  ''' the drift away from the limit.
  ''' </summary>
  Private rndNextRange1 As Integer = 11
  Private rndNextRange2 As Integer = 9
  Private rndNextRange3 As Integer = 7
  Private rndMinValue1 As Integer = -9
  Private rndMinValue2 As Integer = -9
  Private rndMinValue3 As Integer = -9

#End Region

#Region "Form関連"

  '----------------------------------------------------------------------------
  ' [MainForm]デフォルトコンストラクタ
  '----------------------------------------------------------------------------
  Public Sub New()
    Me.InitializeComponent()
  End Sub

  '----------------------------------------------------------------------------
  ' [MainForm]起動時の初期化
  '----------------------------------------------------------------------------
  Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Three series with fixed colours are set up before the saved settings are applied, so indexes
    ' 0 to 2 exist when the colour handler runs.
    Me.vcg.ItemSeriesCount = 3
    Me.vcg.ItemSeriesName(0) = ""
    Me.vcg.ItemSeriesName(1) = ""
    Me.vcg.ItemSeriesName(2) = ""
    Me.vcg.ItemSeriesColor(0) = Color.Red
    Me.vcg.ItemSeriesColor(1) = Color.Blue
    Me.vcg.ItemSeriesColor(2) = Color.Green

    Dim settings As SettingsStore = New SettingsStore()

    Try
      ' Each Parse feeds a radio button, and checking a button fires its CheckedChanged handler,
      ' which pushes the option into vcg. The first missing or unparsable key jumps to the empty
      ' Catch, so every control after it keeps its designer value.
      Me.radioDataAuto.Checked = Boolean.Parse(settings.ReadValue(Me.Name, "radioDataAuto", ""))
      Me.radioDataManual.Checked = Boolean.Parse(settings.ReadValue(Me.Name, "radioDataManual", ""))
      ' NumericUpDown.Value throws if the parsed number is outside the control's Minimum/Maximum;
      ' that is also swallowed by the Catch below.
      Me.numericDataAutoInterval.Value = Integer.Parse(settings.ReadValue(Me.Name, "numericDataAutoInterval", ""))
      Me.radioCrossBorderTrue.Checked = Boolean.Parse(settings.ReadValue(Me.Name, "radioCrossBorderTrue", ""))
      Me.radioCrossBorderFalse.Checked = Boolean.Parse(settings.ReadValue(Me.Name, "radioCrossBorderFalse", ""))
      Me.radioColor1.Checked = Boolean.Parse(settings.ReadValue(Me.Name, "radioColor1", ""))
      Me.radioColor0.Checked = Boolean.Parse(settings.ReadValue(Me.Name, "radioColor0", ""))
      Me.radioValueRange1.Checked = Boolean.Parse(settings.ReadValue(Me.Name, "radioValueRange1", ""))
      Me.radioValueRange0.Checked = Boolean.Parse(settings.ReadValue(Me.Name, "radioValueRange0", ""))
      Me.radioItemRange1.Checked = Boolean.Parse(settings.ReadValue(Me.Name, "radioItemRange1", ""))
      Me.radioItemRange0.Checked = Boolean.Parse(settings.ReadValue(Me.Name, "radioItemRange0", ""))
      Me.radioPreviewTable.Checked = Boolean.Parse(settings.ReadValue(Me.Name, "radioPreviewTable", ""))
      Me.radioPreviewGraph.Checked = Boolean.Parse(settings.ReadValue(Me.Name, "radioPreviewGraph", ""))
    Catch
    End Try

    ' AppInfo.Edition decides whether file open/save and the preview window are available; both
    ' branches set the same four controls.
    If AppInfo.Edition = "" Then
      Me.menuFileOpen.Enabled = True
      Me.menuFileSave.Enabled = True
      Me.buttonPreview.Enabled = True
      Me.stylePreviewType.Enabled = True
    Else
      Me.menuFileOpen.Enabled = False
      Me.menuFileSave.Enabled = False
      Me.buttonPreview.Enabled = False
      Me.stylePreviewType.Enabled = False
    End If

    ' Showing and repainting first makes the form visible behind the modal question that follows.
    Me.Show()
    Me.Update()

    Dim message As String = ""
    Dim result As System.Windows.Forms.DialogResult = MessageBox.Show(message, "Title_Notice", MessageBoxButtons.YesNo, MessageBoxIcon.Information)

    ' Yes selects automatic mode and checks the start radio; radioDataAutoStart_CheckedChanged
    ' then starts timer1 with the restored interval.
    If result = System.Windows.Forms.DialogResult.Yes Then
      Me.radioDataAuto.Checked = True
      Me.radioDataAutoStart.Checked = True
    End If
  End Sub

  '----------------------------------------------------------------------------
  ' [MainForm]終了時の設定保存
  '----------------------------------------------------------------------------
  Private Sub MainForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' Keys and value formats match MainForm_Load: Boolean.ToString writes True/False, which
    ' Boolean.Parse reads back.
    Dim settings As SettingsStore = New SettingsStore()

    settings.WriteValue(Me.Name, "radioDataAuto", Me.radioDataAuto.Checked.ToString())
    settings.WriteValue(Me.Name, "radioDataManual", Me.radioDataManual.Checked.ToString())
    settings.WriteValue(Me.Name, "numericDataAutoInterval", Me.numericDataAutoInterval.Value.ToString())
    settings.WriteValue(Me.Name, "radioCrossBorderTrue", Me.radioCrossBorderTrue.Checked.ToString())
    settings.WriteValue(Me.Name, "radioCrossBorderFalse", Me.radioCrossBorderFalse.Checked.ToString())
    settings.WriteValue(Me.Name, "radioColor1", Me.radioColor1.Checked.ToString())
    settings.WriteValue(Me.Name, "radioColor0", Me.radioColor0.Checked.ToString())
    settings.WriteValue(Me.Name, "radioColor0", Me.radioColor0.Checked.ToString())
    settings.WriteValue(Me.Name, "radioValueRange1", Me.radioValueRange1.Checked.ToString())
    settings.WriteValue(Me.Name, "radioValueRange0", Me.radioValueRange0.Checked.ToString())
    settings.WriteValue(Me.Name, "radioItemRange1", Me.radioItemRange1.Checked.ToString())
    settings.WriteValue(Me.Name, "radioItemRange0", Me.radioItemRange0.Checked.ToString())
    settings.WriteValue(Me.Name, "radioPreviewTable", Me.radioPreviewTable.Checked.ToString())
    settings.WriteValue(Me.Name, "radioPreviewGraph", Me.radioPreviewGraph.Checked.ToString())
  End Sub

#End Region

#Region "テキスト　入出力操作"

  '----------------------------------------------------------------------------
  ' テキストデータの読込
  '----------------------------------------------------------------------------
  Private Function Load_TextData(ByVal fileName As String) As Boolean
    ' Reads an XML file whose root holds AppName, AppVersion and a Data element of Series lines
    ' shaped "itemText<TAB>v1,v2,...". The result is False if the product name or version differs,
    ' if any exception occurs, or if the path is empty. The control is cleared first, so a failed
    ' load leaves it empty or partly filled.
    Dim itemIndex As Integer
    Dim result As Boolean = True
    itemIndex = 0

    ' Clearing happens before any reading, so even an empty path or a rejected file removes the
    ' previous data.
    Me.vcg.ResetAllValues(True)

    If fileName <> String.Empty Then
      Dim fs As System.IO.FileStream = Nothing
      Try
        Dim nodeValue As String

        ' 読込
        fs = New System.IO.FileStream( _
          fileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        Dim reader As New System.Xml.XmlTextReader(fs)
        ' A document containing a DTD makes the reader throw, which lands in the Catch and returns
        ' False.
        reader.DtdProcessing = System.Xml.DtdProcessing.Prohibit

        ' １ノードごとの処理
        While reader.Read()
          ' Read visits every node, including end tags and whitespace, so the name tests below
          ' match only the element starts they name.
          Dim nodeName As String = reader.Name

          'このアプリケーション名は?
          If nodeName = "AppName" Then

            nodeValue = reader.ReadString()

            ' The file must come from this same product, compared as an exact string.
            If nodeValue <> System.Windows.Forms.Application.ProductName Then
              result = False
            End If

          ElseIf nodeName = "AppVersion" Then

            nodeValue = reader.ReadString()

            ' Versions must match exactly, so a file written by any other version is rejected.
            If nodeValue <> AppInfo.Version Then
              result = False
            End If

          ElseIf nodeName = "Data" Then

            Dim seriesInitiated As Boolean = False

            ' This inner loop consumes the rest of the document, so nothing after Data is examined
            ' and the outer Read then returns False.
            While reader.Read()

              If reader.Name = "Series" Then
                ' A line with no tab leaves keyVal with one element; keyVal(1) throws and the
                ' whole load returns False.
                Dim line As String = reader.ReadString()

                Dim keyVal As String() = line.Split(ControlChars.Tab)
                Dim dataValues As String() = keyVal(1).Split(","c)

                ' The series count can only grow, and only from the first line. A first line
                ' "a<TAB>1,2,3,4" raises it to 4; extra fields on later lines are ignored.
                If seriesInitiated = False Then

                  If Me.vcg.ItemSeriesCount < dataValues.Length Then
                    Me.vcg.ItemSeriesCount = dataValues.Length
                  End If

                  seriesInitiated = True
                End If

                For seriesIndex As Integer = 0 To Me.vcg.ItemSeriesCount - 1

                  ' Empty fields are skipped, leaving that slot as ResetAllValues left it.
                  ' "x<TAB>1.5,,3" sets series 0 and 2 only. InvariantCulture matches the format
                  ' Save_TextData writes.
                  If seriesIndex < dataValues.Length AndAlso dataValues(seriesIndex) <> String.Empty Then
                    ' データがある場合のみファイルから読み込み
                    Me.vcg.SetValue(itemIndex, seriesIndex, Single.Parse(dataValues(seriesIndex), System.Globalization.CultureInfo.InvariantCulture), False)
                  End If
                Next seriesIndex

                ' Items are numbered by their order in the file, starting at 0.
                Me.vcg.SetItemText(itemIndex, keyVal(0), False)

                itemIndex += 1
              End If

            End While

          End If

          ' Stops at the first name or version mismatch instead of loading the data.
          If result = False Then
            Exit While
          End If
        End While

        ' 閉じる
        reader.Close()

        ' ファイルストリームを閉じる
        fs.Close()

      Catch
        ' エラー発生
        result = False
      Finally
        ' A line that throws skips the Close calls above.
        If fs IsNot Nothing Then
          fs.Close()
        End If
      End Try
    Else
      ' パスが無効です
      result = False
    End If

    ' Every SetValue/SetItemText above passes False and AllUpdated is called once at the end; the
    ' generators and buttonSet follow the same pattern.
    Me.vcg.AllUpdated()

    ' Later generated items append after the loaded ones, and Save_TextData writes exactly this
    ' many items.
    Me.currentItemIndex = itemIndex

    Return result
  End Function

  '----------------------------------------------------------------------------
  ' テキストデータの書き込み
  '----------------------------------------------------------------------------
  Private Function Save_TextData(ByVal fileName As String) As Boolean
    ' Writes items 0 to currentItemIndex-1 in the layout Load_TextData reads back. Returns False
    ' on an empty path or any exception.
    Dim result As Boolean = True

    If fileName <> String.Empty Then
      ' 書き込み

      Dim fs As System.IO.FileStream = Nothing
      ' Create truncates an existing file; CreateNew is used only when the file is absent.
      Try

        ' FileStreamオブジェクトを作成する
        If System.IO.File.Exists(fileName) Then
          ' ファイル　上書き
          fs = New System.IO.FileStream(fileName, FileMode.Create, FileAccess.Write)
        Else
          ' ファイル　新規作成
          fs = New System.IO.FileStream(fileName, FileMode.CreateNew, FileAccess.Write)
        End If

        ' XmlTextWriterオブジェクトを作成する
        Dim writer As New XmlTextWriter(fs, System.Text.Encoding.UTF8)

        ' インデントする
        writer.Formatting = System.Xml.Formatting.Indented

        ' 開始
        writer.WriteStartDocument()

        ' AppName and AppVersion are written so that Load_TextData can check them on the way back
        ' in.
        writer.WriteStartElement("DSAExchange")
        writer.WriteElementString("AppName", System.Windows.Forms.Application.ProductName)
        writer.WriteElementString("AppVersion", AppInfo.Version)
        writer.WriteStartElement("Data")

        ' データ
        For itemIndex As Integer = 0 To Me.currentItemIndex - 1
          ' Builds one line per item. Text "A" with values 1.5, NaN, -2 gives "A<TAB>1.5,,-2", and
          ' an empty field reloads as an unset slot.
          Dim keyValue As String
          keyValue = Me.vcg.GetItemText(itemIndex) & ControlChars.Tab
          For seriesIndex As Integer = 0 To Me.vcg.ItemSeriesCount - 1
            Dim value As Single = Me.vcg.GetValue(itemIndex, seriesIndex)

            ' Single.Equals treats NaN as equal to NaN (unlike the = operator), so this detects
            ' slots without a value.
            If Not value.Equals(Single.NaN) Then
              keyValue = keyValue & value.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
            Else
              keyValue += ","
            End If
          Next seriesIndex

          ' Only one trailing comma is removed. Values 1, 2, NaN give "1,2,," and then "1,2,",
          ' which still splits into three fields, the last one empty.
          If keyValue.EndsWith(",") Then
            keyValue = keyValue.Substring(0, keyValue.Length - 1)
          End If

          writer.WriteElementString("Series", keyValue)

        Next itemIndex

        ' Only Data is closed here; writer.Close closes the still-open root element.
        writer.WriteEndElement()  ' Data

        ' 終了
        writer.Close()

        fs.Close()
      Catch
        ' エラー発生
        result = False
      Finally
        ' A failed write skips the Close calls above.
        If fs IsNot Nothing Then
          fs.Close()
        End If
      End Try
    Else
      ' パスが無効です
      result = False
    End If

    Return result
  End Function

#End Region

#Region "表示・データ更新"

  '----------------------------------------------------------------------------
  ' 表示位置の更新
  '----------------------------------------------------------------------------
  Private Sub UpdateDisplay()
    ' Shows the current page and page count as "current / total".
    Me.labelPosition.Text = Me.vcg.CurrentPage.ToString() & " / " & Me.vcg.PageCount.ToString()
  End Sub

  '----------------------------------------------------------------------------
  ' 自動更新データ（± 100の範囲）
  '----------------------------------------------------------------------------
  Private Sub GenerateWideData()
    ' Random walk for the ±100 range. Each step is an integer drawn from Next(min, bound) plus
    ' NextDouble-NextDouble, which lies in (-1, 1). Exceptions are swallowed, and then
    ' currentItemIndex is not advanced.
    Try
      Dim delta1 As Single = CSng(Me.rnd.Next(Me.rndMinValue1, Me.rndNextRange1) + Me.rnd.NextDouble() - Me.rnd.NextDouble())
      Dim delta2 As Single = CSng(Me.rnd.Next(Me.rndMinValue2, Me.rndNextRange2) + Me.rnd.NextDouble() - Me.rnd.NextDouble())
      Dim delta3 As Single = CSng(Me.rnd.Next(Me.rndMinValue3, Me.rndNextRange3) + Me.rnd.NextDouble() - Me.rnd.NextDouble())

      Me.value1 += delta1
      Me.value2 += delta2
      Me.value3 += delta3

      ' Rounded to two decimals after each step, so stored and saved values stay short.
      Me.value1 = CSng(Math.Round(Me.value1, 2))
      Me.value2 = CSng(Math.Round(Me.value2, 2))
      Me.value3 = CSng(Math.Round(Me.value3, 2))

      ' Bounce: at -70 or below, 9 to 35 is added and the bound is set to 11 to drift upward. At
      ' 70 or above the same range is subtracted and the bound is set to 7. Example: 68.4 + 3.2 =
      ' 71.6, minus 20 gives 51.6 with rndNextRange1 = 7.
      If Me.value1 <= -70.0F Then
        Me.value1 += Me.rnd.Next(9, 36)
        Me.rndNextRange1 = 11
      ElseIf 70.0F <= Me.value1 Then
        Me.value1 -= Me.rnd.Next(9, 36)
        Me.rndNextRange1 = 7
      End If

      If Me.value2 <= -70.0F Then
        Me.value2 += Me.rnd.Next(9, 36)
        Me.rndNextRange2 = 11
      ElseIf 70.0F <= Me.value2 Then
        Me.value2 -= Me.rnd.Next(9, 36)
        Me.rndNextRange2 = 7
      End If

      If Me.value3 <= -70.0F Then
        Me.value3 += Me.rnd.Next(9, 36)
        Me.rndNextRange3 = 11
      ElseIf 70.0F <= Me.value3 Then
        Me.value3 -= Me.rnd.Next(9, 36)
        Me.rndNextRange3 = 7
      End If

      ' Writes the new point at currentItemIndex, which is only advanced after the display has
      ' been updated.
      Me.vcg.SetValue(Me.currentItemIndex, 0, Me.value1, False)
      Me.vcg.SetValue(Me.currentItemIndex, 1, Me.value2, False)
      Me.vcg.SetValue(Me.currentItemIndex, 2, Me.value3, False)
      Me.vcg.SetItemText(Me.currentItemIndex, DateTime.Now.ToString(""), False)

      ' When "last item only" is checked, the view follows the newest item.
      If Me.checkDataLastItemOnly.Checked Then
        Me.vcg.MoveLast(False)
      End If

      Me.vcg.AllUpdated()
      Me.UpdateDisplay()

      Me.currentItemIndex += 1
    Catch
    End Try
  End Sub

  '----------------------------------------------------------------------------
  ' 自動更新データ（± 1の範囲）
  '----------------------------------------------------------------------------
  Private Sub GenerateNarrowData()
    ' Random walk for the ±1 range. Each delta lies in (-1, 1) and is scaled by 0.1, so a step is
    ' under 0.1.
    Try
      Dim delta1 As Single = CSng(Me.rnd.NextDouble() - Me.rnd.NextDouble())
      Dim delta2 As Single = CSng(Me.rnd.NextDouble() - Me.rnd.NextDouble())
      Dim delta3 As Single = CSng(Me.rnd.NextDouble() - Me.rnd.NextDouble())

      Me.value1 += delta1 * 0.1F
      Me.value2 += delta2 * 0.1F
      Me.value3 += delta3 * 0.1F

      ' Reflects off ±0.7 by placing the value back inside the bound by the size of the step. 0.68
      ' + 0.05 = 0.73 becomes 0.7 - 0.05 = 0.65. -0.68 - 0.05 = -0.73 becomes -0.7 + 0.05 = -0.65.
      If Me.value1 <= -0.7F Then
        Me.value1 = -0.7F - delta1 * 0.1F
      ElseIf 0.7F <= Me.value1 Then
        Me.value1 = 0.7F - delta1 * 0.1F
      End If

      If Me.value2 <= -0.7F Then
        Me.value2 = -0.7F - delta2 * 0.1F
      ElseIf 0.7F <= Me.value2 Then
        Me.value2 = 0.7F - delta2 * 0.1F
      End If

      If Me.value3 <= -0.7F Then
        Me.value3 = -0.7F - delta3 * 0.1F
      ElseIf 0.7F <= Me.value3 Then
        Me.value3 = 0.7F - delta3 * 0.1F
      End If

      ' Rounding to four decimals happens after the reflection, so the stored value is the rounded
      ' one.
      Me.value1 = CSng(Math.Round(Me.value1, 4))
      Me.value2 = CSng(Math.Round(Me.value2, 4))
      Me.value3 = CSng(Math.Round(Me.value3, 4))

      Me.vcg.SetValue(Me.currentItemIndex, 0, Me.value1, False)
      Me.vcg.SetValue(Me.currentItemIndex, 1, Me.value2, False)
      Me.vcg.SetValue(Me.currentItemIndex, 2, Me.value3, False)
      Me.vcg.SetItemText(Me.currentItemIndex, DateTime.Now.ToString(""), False)

      If Me.checkDataLastItemOnly.Checked Then
        Me.vcg.MoveLast(False)
      End If

      Me.vcg.AllUpdated()
      Me.UpdateDisplay()

      Me.currentItemIndex += 1
    Catch
    End Try
  End Sub

#End Region

#Region "ボタン　イベント"

  '----------------------------------------------------------------------------
  ' ファイルの読込
  '----------------------------------------------------------------------------
  Private Sub menuFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuFileOpen.Click
    ' An empty name from the picker skips loading; Update repaints the area the dialog covered
    ' before the wait cursor appears.
    Dim fileName As String = FilePicker.GetFileNameForImport("", String.Empty, String.Empty, "")
    Me.Update()

    If fileName <> String.Empty Then
      System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

      Dim allright As Boolean = Load_TextData(fileName)

      ' Refreshed even on failure, because Load_TextData has already cleared the control.
      Me.UpdateDisplay()

      If allright = False Then
        Dim message As String
        message = "データが壊れているか、または無効です。"
        MessageBox.Show(message, "Title_Notice", MessageBoxButtons.OK, MessageBoxIcon.Information)
      End If

      System.Windows.Forms.Cursor.Current = Cursors.Default
    End If
  End Sub

  '----------------------------------------------------------------------------
  ' ファイルの保存
  '----------------------------------------------------------------------------
  Private Sub menuFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuFileSave.Click
    ' Same flow as opening. The control is not changed here, so only a failure needs a message.
    Dim fileName As String = FilePicker.GetFileNameForExport("", String.Empty, String.Empty, "")
    Me.Update()

    If fileName <> String.Empty Then
      System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

      Dim allright As Boolean = Save_TextData(fileName)

      If allright = False Then
        Dim message As String
        message = "ファイルの保存に失敗しました。"
        MessageBox.Show(message, "Title_Notice", MessageBoxButtons.OK, MessageBoxIcon.Information)
      End If

      System.Windows.Forms.Cursor.Current = Cursors.Default
    End If
  End Sub

  '----------------------------------------------------------------------------
  ' アプリケーション終了
  '----------------------------------------------------------------------------
  Private Sub menuFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuFileExit.Click
    Me.Close()
  End Sub

  '----------------------------------------------------------------------------
  ' ヘルプ参照
  '----------------------------------------------------------------------------
  Private Sub menuHelpReadme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuHelpReadme.Click
    ' Help.pdf is looked for next to the executable and opened with Process.Start, which uses the
    ' shell's file association.
    Dim mainPath As String = System.Windows.Forms.Application.StartupPath & "\Help.pdf"

    If System.IO.File.Exists(mainPath) Then
      System.Diagnostics.Process.Start(mainPath)
    Else
      Dim message As String = _
        "ヘルプ　ファイルが存在しません。"
      MessageBox.Show(message, "Title_Notice", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End If
  End Sub

  '----------------------------------------------------------------------------
  ' Webサイト　起動
  '----------------------------------------------------------------------------
  Private Sub menuHelpWebsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuHelpWebsite.Click
    ' Any failure to launch the browser is ignored.
    Try
      System.Diagnostics.Process.Start("http://software.example/graph")
    Catch
      'なんでもない　処理
    End Try
  End Sub

  '----------------------------------------------------------------------------
  ' アプリケーションについて　の表示　ダイアログ
  '----------------------------------------------------------------------------
  Private Sub menuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuHelpAbout.Click
    ' The about text is built from AppInfo fields joined by vbLf, with the license text last.
    Dim about As AboutDialog

    '基本情報
    Dim message As String = String.Empty
    message = message & "Version" & AppInfo.Edition
    message += vbLf
    message = message & "Product" & AppInfo.ProductName
    message += vbLf
    message += vbLf
    message += ""
    message += vbLf
    message += ""
    message += vbLf
    message += AppInfo.LicenseText

    ' SetLinkUrl gives the dialog the same address as the website menu item.
    about = New AboutDialog()
    about.SetIcon(AppInfo.Icon)
    about.SetKind(DialogKind.About)
    about.SetMessage(message)
    about.SetLinkUrl("http://software.example/graph")

    about.ShowDialog(Me)
  End Sub

  '----------------------------------------------------------------------------
  ' 系列1の有効化
  '----------------------------------------------------------------------------
  Private Sub checkSeries1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkSeries1.CheckedChanged
    ' The Enabled state of each text box is what buttonSet_Click uses to decide between setting
    ' and clearing that series.
    Me.text1ValueForSeries.Enabled = Me.checkSeries1.Checked
  End Sub

  '----------------------------------------------------------------------------
  ' 系列2の有効化
  '----------------------------------------------------------------------------
  Private Sub checkSeries2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkSeries2.CheckedChanged
    Me.text2ValueForSeries.Enabled = Me.checkSeries2.Checked
  End Sub

  '----------------------------------------------------------------------------
  ' 系列3の有効化
  '----------------------------------------------------------------------------
  Private Sub checkSeries3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkSeries3.CheckedChanged
    Me.text3ValueForSeries.Enabled = Me.checkSeries3.Checked
  End Sub

  '----------------------------------------------------------------------------
  ' 項目の　すべて表示
  '----------------------------------------------------------------------------
  Private Sub buttonPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonPreview.Click
    ' Opens a non-modal window over the control's ChartData, as a table or a graph depending on
    ' the preview radio.
    If Me.radioPreviewTable.Checked Then

      Dim tableView As TableViewForm = _
        New TableViewForm(Me.vcg.ChartData)

      tableView.Show()
    Else

      Dim graphView As GraphViewForm = _
        New GraphViewForm(Me.vcg.ChartData)

      graphView.Show()
    End If
  End Sub

  '----------------------------------------------------------------------------
  ' テストデータの設定
  '----------------------------------------------------------------------------
  Private Sub buttonSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSet.Click

    '系列1設定

    If Me.text1ValueForSeries.Enabled Then
      ' The target item comes from numericItemIndex, with Fix truncating the Decimal. Text that
      ' fails Single.Parse (current culture, unlike the file format) falls back to the overload
      ' without a value, the same call used for a disabled series.
      Try
        Me.vcg.SetValue(System.Convert.ToInt32(Fix(Me.numericItemIndex.Value)), 0, Single.Parse(Me.text1ValueForSeries.Text), False)
      Catch
        Me.vcg.SetValue(System.Convert.ToInt32(Fix(Me.numericItemIndex.Value)), 0, False)
      End Try
    Else
      Me.vcg.SetValue(System.Convert.ToInt32(Fix(Me.numericItemIndex.Value)), 0, False)
    End If

    '系列2設定

    If Me.text2ValueForSeries.Enabled Then
      Try
        Me.vcg.SetValue(System.Convert.ToInt32(Fix(Me.numericItemIndex.Value)), 1, Single.Parse(Me.text2ValueForSeries.Text), False)
      Catch
        Me.vcg.SetValue(System.Convert.ToInt32(Fix(Me.numericItemIndex.Value)), 1, False)
      End Try
    Else
      Me.vcg.SetValue(System.Convert.ToInt32(Fix(Me.numericItemIndex.Value)), 1, False)
    End If

    '系列3設定

    If Me.text3ValueForSeries.Enabled Then
      Try
        Me.vcg.SetValue(System.Convert.ToInt32(Fix(Me.numericItemIndex.Value)), 2, Single.Parse(Me.text3ValueForSeries.Text), False)
      Catch
        Me.vcg.SetValue(System.Convert.ToInt32(Fix(Me.numericItemIndex.Value)), 2, False)
      End Try
    Else
      Me.vcg.SetValue(System.Convert.ToInt32(Fix(Me.numericItemIndex.Value)), 2, False)
    End If

    ' currentItemIndex is not changed here, so Save_TextData only writes items below it even if a
    ' higher index was set by hand.
    Me.vcg.SetItemText(System.Convert.ToInt32(Fix(Me.numericItemIndex.Value)), Me.textValueForItem.Text, False)

    If Me.checkDataLastItemOnly.Checked Then
      Me.vcg.MoveLast(False)
    End If

    Me.vcg.AllUpdated()

    Me.UpdateDisplay()
  End Sub

  '----------------------------------------------------------------------------
  ' データの全部クリア
  '----------------------------------------------------------------------------
  Private Sub buttonReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonReset.Click
    ' Restarts generation at item 0 and puts the walk values back to their field initialisers; the
    ' rndNextRange bounds keep their current values.
    Me.currentItemIndex = 0

    Me.vcg.ResetAllValues(True)
    Me.UpdateDisplay()

    Me.value1 = 50
    Me.value2 = 0
    Me.value3 = -50
  End Sub

  '----------------------------------------------------------------------------
  ' 項目移動
  '----------------------------------------------------------------------------
  Private Sub buttonMoveFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonMoveFirst.Click
    ' Unchecking "last item only" stops the next generated item from jumping the view back to the
    ' end.
    Me.checkDataLastItemOnly.Checked = False
    Me.vcg.MoveFirst(True)

    Me.UpdateDisplay()
  End Sub

  '----------------------------------------------------------------------------
  ' 項目移動
  '----------------------------------------------------------------------------
  Private Sub buttonMovePrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonMovePrevious.Click
    Me.checkDataLastItemOnly.Checked = False
    Me.vcg.MovePrevious(True)

    Me.UpdateDisplay()
  End Sub

  '----------------------------------------------------------------------------
  ' 項目移動
  '----------------------------------------------------------------------------
  Private Sub buttonMoveNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonMoveNext.Click
    Me.checkDataLastItemOnly.Checked = False
    Me.vcg.MoveNext(True)

    Me.UpdateDisplay()
  End Sub

  '----------------------------------------------------------------------------
  ' 項目移動
  '----------------------------------------------------------------------------
  Private Sub buttonMoveLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonMoveLast.Click
    ' Unlike the other move buttons, this one leaves "last item only" as it is.
    Me.vcg.MoveLast(True)

    Me.UpdateDisplay()
  End Sub

  '----------------------------------------------------------------------------
  ' 自動更新システム　コントロール用操作
  '----------------------------------------------------------------------------
  Private Sub radioDataAuto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioDataAuto.CheckedChanged
    ' Leaving automatic mode selects the stop radio. Only one of the auto-start and
    ' manual-override groups is enabled at a time.
    If Me.radioDataAuto.Checked = False Then
      Me.radioDataStop.Checked = True
    End If

    Me.styleDataAutoStart.Enabled = Me.radioDataAuto.Checked
    Me.styleDataOverride.Enabled = Not Me.radioDataAuto.Checked
  End Sub

  '----------------------------------------------------------------------------
  ' 自動更新システム　コントロール用操作
  '----------------------------------------------------------------------------
  Private Sub radioDataAutoStart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioDataAutoStart.CheckedChanged
    ' The interval box is locked while running, and timer1 reads it only when starting, so a new
    ' interval needs a stop and a restart.
    Me.numericDataAutoInterval.Enabled = Not Me.radioDataAutoStart.Checked

    If Me.radioDataAutoStart.Checked Then
      Me.timer1.Interval = System.Convert.ToInt32(Fix(Me.numericDataAutoInterval.Value))
      Me.timer1.Start()
    Else
      Me.timer1.Stop()
    End If
  End Sub

  '----------------------------------------------------------------------------
  ' 範囲と目盛り区切りの設定
  '----------------------------------------------------------------------------
  Private Sub radioCrossBorderTrue_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioCrossBorderTrue.CheckedChanged
    ' CheckedChanged fires on both check and uncheck, so this single handler keeps the pair
    ' consistent: when it is unchecked the partner is checked. The colour, value-range and
    ' item-range handlers follow the same pattern.
    If Me.radioCrossBorderTrue.Checked = False Then
      Me.radioCrossBorderFalse.Checked = True
    End If

    Me.vcg.CrossBorder = Me.radioCrossBorderTrue.Checked
  End Sub

  '----------------------------------------------------------------------------
  ' 凡例の色設定
  '----------------------------------------------------------------------------
  Private Sub radioColor1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioColor1.CheckedChanged
    If Me.radioColor1.Checked = False Then
      Me.radioColor0.Checked = True
    End If

    ' Ensures that series indexes 0 to 2 exist before their colours are set.
    If Me.vcg.ItemSeriesCount < 3 Then
      Me.vcg.ItemSeriesCount = 3
    End If

    If Me.radioColor1.Checked Then

      Me.vcg.ItemSeriesColor(0) = Color.Red
      Me.vcg.ItemSeriesColor(1) = Color.Blue
      Me.vcg.ItemSeriesColor(2) = Color.Green

      Me.vcg.PlotBackColor = Color.White
      Me.vcg.FrameColor = Color.White
      Me.vcg.AxisLineColor = Color.Black
      Me.vcg.LegendTextColor = Color.Black
      Me.vcg.AxisYTextColor = Color.Gray
      Me.vcg.AxisXTextColor = Color.Gray
      Me.vcg.AxisYIntervalColor = Color.LightGray
      Me.vcg.AxisXIntervalColor = Color.LightGray
    Else

      Me.vcg.ItemSeriesColor(0) = Color.Magenta
      Me.vcg.ItemSeriesColor(1) = Color.Cyan
      Me.vcg.ItemSeriesColor(2) = Color.Lime

      Me.vcg.PlotBackColor = Color.Black
      Me.vcg.FrameColor = Color.Blue
      Me.vcg.AxisLineColor = Color.White
      Me.vcg.LegendTextColor = Color.White
      Me.vcg.AxisYTextColor = Color.White
      Me.vcg.AxisXTextColor = Color.White
      Me.vcg.AxisYIntervalColor = Color.Silver
      Me.vcg.AxisXIntervalColor = Color.Silver
    End If

    ' The swatch labels show whichever palette is now in vcg.
    Me.labelSeries1Color.BackColor = Me.vcg.ItemSeriesColor(0)
    Me.labelSeries2Color.BackColor = Me.vcg.ItemSeriesColor(1)
    Me.labelSeries3Color.BackColor = Me.vcg.ItemSeriesColor(2)

  End Sub

  '----------------------------------------------------------------------------
  ' 値の設定
  '----------------------------------------------------------------------------
  Private Sub radioValueRange1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioValueRange1.CheckedChanged
    If Me.radioValueRange1.Checked = False Then
      Me.radioValueRange0.Checked = True
    End If

    ' Both choices give ten divisions: ±100 with a step of 20, or ±1 with a step of 0.2.
    ' timer1_Tick uses the same radio to choose its generator.
    If Me.radioValueRange1.Checked Then
      Me.vcg.MaxValue = 100
      Me.vcg.MinValue = -100
      Me.vcg.AxisYIntervalValue = 20
      Me.vcg.AxisXIntervalValue = 20
    Else
      Me.vcg.MaxValue = 1
      Me.vcg.MinValue = -1
      Me.vcg.AxisYIntervalValue = 0.2F
      Me.vcg.AxisXIntervalValue = 0.2F
    End If
  End Sub

  '----------------------------------------------------------------------------
  ' 項目の設定（範囲）
  '----------------------------------------------------------------------------
  Private Sub radioItemRange1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioItemRange1.CheckedChanged
    If Me.radioItemRange1.Checked = False Then
      Me.radioItemRange0.Checked = True
    End If

    ' Either 100 items with marks every 10, or 10 items with marks every 1.
    If Me.radioItemRange1.Checked Then
      Me.vcg.MaxItems = 100
      Me.vcg.AxisYIntervalItems = 10
      Me.vcg.AxisXIntervalItems = 10
    Else
      Me.vcg.MaxItems = 10
      Me.vcg.AxisYIntervalItems = 1
      Me.vcg.AxisXIntervalItems = 1
    End If

    ' A shorter page count can leave the current page past the end, so it jumps to the last page.
    If Me.vcg.PageCount < Me.vcg.CurrentPage Then
      Me.vcg.MoveTo(Me.vcg.PageCount, True)
    End If

    Me.UpdateDisplay()
  End Sub

  '----------------------------------------------------------------------------
  ' 自動更新
  '----------------------------------------------------------------------------
  Private Sub timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer1.Tick
    ' The generator follows the value range, so generated data stays within ±70 or ±0.7 of the
    ' chosen scale.
    If Me.radioValueRange1.Checked Then
      Me.GenerateWideData()
    Else
      Me.GenerateNarrowData()
    End If
  End Sub

#End Region

End Class
