''' <summary>
''' A Windows form that feeds three series of points into the graph control _MainGraph and lets the
''' user page through, edit, save and load them. Points come from timer1, which adds one random-walk
''' step per tick, or from values typed and applied with buttonSet. xValue, yValue and zValue carry
''' the walk from tick to tick, and current_index is the next slot to fill; the generators,
''' LoadPoints, SavePoints and buttonReset all share it. Radio and interval choices are read from
''' SettingsStore on Load, applied to the graph by their CheckedChanged handlers, and written back
''' on FormClosing.
''' </summary>
Public NotInheritable Class MainForm

    ''' <summary>
    ''' One generator for every step and bounce, so successive calls give different values.
    ''' </summary>
    Private Rand As New Random()

    ''' <summary>
    ''' Walk value of series 0, starting at 50; buttonReset restores 50, 0 and -50 for the three
    ''' series.
    ''' </summary>
    Private xValue As Single = 50
    Private yValue As Single

    Private zValue As Single = -50

    ''' <summary>
    ''' Slot the next generated point goes to. LoadPoints sets it to the number of points read,
    ''' SavePoints writes only the points below it, and buttonReset sets it to 0.
    ''' </summary>
    Private current_index As Integer

    ''' <summary>
    ''' Exclusive upper bounds of Rand.Next for the wide steps. A bounce sets a bound to 11 after
    ''' the low wall and to 7 after the high wall. With -9 and 11 the integer part of a step runs
    ''' from -9 to 10; with 7 it runs from -9 to 6, so the walk leans away from the wall it hit.
    ''' </summary>
    Private sign_x1 As Integer = 11
    Private sign_y1 As Integer = 9
    Private sign_z1 As Integer = 7

    ''' <summary>
    ''' Inclusive lower bounds of the wide steps; nothing in this form changes them.
    ''' </summary>
    Private sign_x2 As Integer = -9
    Private sign_y2 As Integer = -9

    Private sign_z2 As Integer = -9

    ''' <summary>
    ''' InitializeComponent must run before Load, since every handler reads or sets the designer's
    ''' controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Private Sub ShowPosition()
        ' Shows the current page, a decoded separator, then the page count; each handler that
        ' moves or changes data calls this last.
        label8.Text = _MainGraph.CurrentPage.ToString() & TextDecoder.Decode(-1203083982) & _MainGraph.PageCount.ToString()
    End Sub

    ''' <summary>
    ''' Adds one step to each walk, keeps it near ±70, and writes the point to slot current_index.
    ''' Example: xValue 50, Rand.Next(-9, 11) = 8, NextDouble gives 0.3 then 0.7, so dx = 7.6 and
    ''' xValue becomes 57.6. Any exception is swallowed, so a failed tick leaves current_index where
    ''' it was and the next tick writes the same slot.
    ''' </summary>
    Private Sub GenerateWideData()
        Try
            ' The difference of two NextDouble calls lies between -1 and 1, so with bounds -9 and
            ' 11 a step lies between -10 and 11.
            Dim dx As Single = CSng(Rand.Next(sign_x2, sign_x1) + Rand.NextDouble() - Rand.NextDouble())
            Dim dy As Single = CSng(Rand.Next(sign_y2, sign_y1) + Rand.NextDouble() - Rand.NextDouble())
            Dim dz As Single = CSng(Rand.Next(sign_z2, sign_z1) + Rand.NextDouble() - Rand.NextDouble())
            xValue += dx
            yValue += dy
            zValue += dz
            ' Rounding to two places keeps the stored and saved values short.
            xValue = CSng(Math.Round(xValue, 2))
            yValue = CSng(Math.Round(yValue, 2))
            zValue = CSng(Math.Round(zValue, 2))
            ' A value at or past a wall jumps back by 9 to 35. Example: xValue 72.1 is at least
            ' 70, Rand.Next(9, 36) = 20 gives 52.1, and sign_x1 becomes 7. The rounding is done
            ' before this test, so the jump moves the rounded value.
            If xValue <= -70.0F Then
                xValue += Rand.Next(9, 36)
                sign_x1 = 11
            ElseIf 70.0F <= xValue Then
                xValue -= Rand.Next(9, 36)
                sign_x1 = 7
            End If
            If yValue <= -70.0F Then
                yValue += Rand.Next(9, 36)
                sign_y1 = 11
            ElseIf 70.0F <= yValue Then
                yValue -= Rand.Next(9, 36)
                sign_y1 = 7
            End If
            If zValue <= -70.0F Then
                zValue += Rand.Next(9, 36)
                sign_z1 = 11
            ElseIf 70.0F <= zValue Then
                zValue -= Rand.Next(9, 36)
                sign_z1 = 7
            End If
            ' The three values and the time label go into the same slot before PrepareGraph runs
            ' once for the whole point.
            _MainGraph.Set_Percent(current_index, 0, xValue, False)
            _MainGraph.Set_Percent(current_index, 1, yValue, False)
            _MainGraph.Set_Percent(current_index, 2, zValue, False)
            _MainGraph.SetItemText(current_index, DateTime.Now.ToString(TextDecoder.Decode(-1203083970)), False)
            ' When checked, the view follows the newest point; the First, Previous and Next
            ' buttons clear this box so the next tick does not jump back.
            If checkBoxResetData.Checked Then
                _MainGraph.Move_Last(False)
            End If
            _MainGraph.PrepareGraph()
            ShowPosition()
            current_index += 1
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as GenerateWideData but on the ±0.7 scale: each step is the difference of two
    ''' NextDouble calls times 0.1, so it lies between -0.1 and 0.1, and rounding to four places
    ''' comes after the wall test. As there, an exception leaves current_index unchanged.
    ''' </summary>
    Private Sub GenerateNarrowData()
        Try
            Dim dx As Single = CSng(Rand.NextDouble() - Rand.NextDouble())
            Dim dy As Single = CSng(Rand.NextDouble() - Rand.NextDouble())
            Dim dz As Single = CSng(Rand.NextDouble() - Rand.NextDouble())
            xValue += dx * 0.1F
            yValue += dy * 0.1F
            zValue += dz * 0.1F
            ' A value at or past a wall is set to the wall minus this tick's step. Example: xValue
            ' 0.65 with dx 0.8 becomes 0.73, which is at least 0.7, so it becomes 0.7 - 0.08 =
            ' 0.62. A value far outside, such as the 50 left by the wide walk or buttonReset,
            ' lands within 0.1 of the wall on the first tick.
            If xValue <= -0.7F Then
                xValue = -0.7F - dx * 0.1F
            ElseIf 0.7F <= xValue Then
                xValue = 0.7F - dx * 0.1F
            End If
            If yValue <= -0.7F Then
                yValue = -0.7F - dy * 0.1F
            ElseIf 0.7F <= yValue Then
                yValue = 0.7F - dy * 0.1F
            End If
            If zValue <= -0.7F Then
                zValue = -0.7F - dz * 0.1F
            ElseIf 0.7F <= zValue Then
                zValue = 0.7F - dz * 0.1F
            End If
            xValue = CSng(Math.Round(xValue, 4))
            yValue = CSng(Math.Round(yValue, 4))
            zValue = CSng(Math.Round(zValue, 4))
            _MainGraph.Set_Percent(current_index, 0, xValue, False)
            _MainGraph.Set_Percent(current_index, 1, yValue, False)
            _MainGraph.Set_Percent(current_index, 2, zValue, False)
            _MainGraph.SetItemText(current_index, DateTime.Now.ToString(TextDecoder.Decode(-1203083970)), False)
            If checkBoxResetData.Checked Then
                _MainGraph.Move_Last(False)
            End If
            _MainGraph.PrepareGraph()
            ShowPosition()
            current_index += 1
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets up three named, coloured series and restores the saved choices. Then it enables the
    ''' file and preview features by product name, and offers to start automatic data.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        _MainGraph.Series = 3
        _MainGraph.SeriesName(0) = TextDecoder.Decode(-1203083987)
        _MainGraph.SeriesName(1) = TextDecoder.Decode(-1203083814)
        _MainGraph.SeriesName(2) = TextDecoder.Decode(-1203083833)
        _MainGraph.Color(0) = Color.Red
        _MainGraph.Color(1) = Color.Blue
        _MainGraph.Color(2) = Color.Green
        Dim settings As New SettingsStore()
        Try
            ' Assigning Checked raises the matching CheckedChanged handler when the value changes,
            ' so each restored choice reaches the graph. All the reads share one Try: a value that
            ' fails to parse stops the rest, and the controls after it keep their designer values.
            radioDataAuto.Checked = Boolean.Parse(settings.ReadValue(Me.Name, TextDecoder.Decode(-1203083788), TextDecoder.Decode(-1203083800)))
            radioButton13.Checked = Boolean.Parse(settings.ReadValue(Me.Name, TextDecoder.Decode(-1203083885), TextDecoder.Decode(-1203083895)))
            ' FormClosing stores the interval with Decimal.ToString. Integer.Parse reads it back
            ' here as a whole number of milliseconds.
            numericUpDownIntervalTime1.Value = New Decimal(Integer.Parse(settings.ReadValue(Me.Name, TextDecoder.Decode(-1203083851), TextDecoder.Decode(-1203084205))))
            radioCrossBorderTrue.Checked = Boolean.Parse(settings.ReadValue(Me.Name, "radioCrossBorderTrue", TextDecoder.Decode(-1203083800)))
            radioButton6.Checked = Boolean.Parse(settings.ReadValue(Me.Name, "radioButton6", TextDecoder.Decode(-1203083895)))
            radioColor1.Checked = Boolean.Parse(settings.ReadValue(Me.Name, "radioColor1", TextDecoder.Decode(-1203083800)))
            radioButton8.Checked = Boolean.Parse(settings.ReadValue(Me.Name, "radioButton8", TextDecoder.Decode(-1203083895)))
            radioValueRange1.Checked = Boolean.Parse(settings.ReadValue(Me.Name, "radioValueRange1", TextDecoder.Decode(-1203083800)))
            radioButton12.Checked = Boolean.Parse(settings.ReadValue(Me.Name, "radioButton12", TextDecoder.Decode(-1203083895)))
            radioItemRange1.Checked = Boolean.Parse(settings.ReadValue(Me.Name, "radioItemRange1", TextDecoder.Decode(-1203083800)))
            radioButton10.Checked = Boolean.Parse(settings.ReadValue(Me.Name, "radioButton10", TextDecoder.Decode(-1203083895)))
            radioButton4.Checked = Boolean.Parse(settings.ReadValue(Me.Name, "radioButton4", TextDecoder.Decode(-1203083800)))
            radioButton3.Checked = Boolean.Parse(settings.ReadValue(Me.Name, "radioButton3", TextDecoder.Decode(-1203083895)))
        Catch ex As Exception
        End Try
        ' Only when the product name matches the decoded value are Open, Save, Preview and
        ' groupBox6 enabled.
        If AppInfo.ProductName = TextDecoder.Decode(-1203084194) Then
            menuFileOpen.Enabled = True
            menuFileSave.Enabled = True
            buttonPreview.Enabled = True
            groupBox6.Enabled = True
        Else
            menuFileOpen.Enabled = False
            menuFileSave.Enabled = False
            buttonPreview.Enabled = False
            groupBox6.Enabled = False
        End If
        ' Load runs before the form first appears, so Show and Update paint it before the modal
        ' question blocks.
        Me.Show()
        Me.Update()
        Dim msg As String = TextDecoder.Decode(-1203084167)
        Dim result As DialogResult = MessageBox.Show(msg, TextDecoder.Decode(-1203084288), MessageBoxButtons.YesNo, MessageBoxIcon.Information)
        ' Checking radioDataAutoStart runs its handler, which starts timer1 with the current
        ' interval. radioDataAutoStart is neither saved nor restored, so this answer is the only
        ' way Load starts the timer.
        If result = DialogResult.Yes Then
            radioDataAuto.Checked = True
            radioDataAutoStart.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Stores each restored choice as Boolean or Decimal text, which the parses in MainForm_Load
    ''' read back.
    ''' </summary>
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        Dim settings As New SettingsStore()
        settings.WriteValue(Me.Name, "radioDataAuto", radioDataAuto.Checked.ToString())
        settings.WriteValue(Me.Name, "radioButton13", radioButton13.Checked.ToString())
        settings.WriteValue(Me.Name, "numericUpDownIntervalTime1", numericUpDownIntervalTime1.Value.ToString())
        settings.WriteValue(Me.Name, "radioCrossBorderTrue", radioCrossBorderTrue.Checked.ToString())
        settings.WriteValue(Me.Name, "radioButton6", radioButton6.Checked.ToString())
        settings.WriteValue(Me.Name, "radioColor1", radioColor1.Checked.ToString())
        settings.WriteValue(Me.Name, "radioButton8", radioButton8.Checked.ToString())
        settings.WriteValue(Me.Name, "radioButton8", radioButton8.Checked.ToString())
        settings.WriteValue(Me.Name, "radioValueRange1", radioValueRange1.Checked.ToString())
        settings.WriteValue(Me.Name, "radioButton12", radioButton12.Checked.ToString())
        settings.WriteValue(Me.Name, "radioItemRange1", radioItemRange1.Checked.ToString())
        settings.WriteValue(Me.Name, "radioButton10", radioButton10.Checked.ToString())
        settings.WriteValue(Me.Name, "radioButton4", radioButton4.Checked.ToString())
        settings.WriteValue(Me.Name, "radioButton3", radioButton3.Checked.ToString())
    End Sub

    ''' <summary>
    ''' Reads the points of a file that SavePoints wrote. It is False for a file of another
    ''' application or version, or one that cannot be read. Like the timer, the next point goes
    ''' after the points read.
    ''' </summary>
    Private Function LoadPoints(ByVal fileName As String) As Boolean
        Dim index As Integer = 0
        ' The graph is cleared before the Try, and the Finally sets current_index to the count
        ' read. A failed load therefore leaves only the points read before the failure, and the
        ' timer continues after them.
        _MainGraph.Reset(True)
        Try
            Dim document As New Xml.XmlDocument()
            ' XmlReader.Create refuses a file with a DTD.
            Using reader As Xml.XmlReader = Xml.XmlReader.Create(fileName)
                document.Load(reader)
            End Using
            ' A file without AppName or AppVersion makes SelectSingleNode return Nothing, and
            ' reading InnerText then throws; the Catch turns that into False.
            If document.SelectSingleNode("/DSAExchange/AppName").InnerText <> Application.ProductName OrElse document.SelectSingleNode("/DSAExchange/AppVersion").InnerText <> AppInfo.Version Then
                Return False
            End If
            For Each node As Xml.XmlNode In document.SelectNodes("/DSAExchange/Data/Series")
                ' A line is the point's data, a tab, then its percents: "A<tab>1.5,,-3".
                Dim fields As String() = node.InnerText.Split(ControlChars.Tab)
                ' A line without a tab has no fields(1), and the resulting exception ends the load
                ' with False.
                Dim values As String() = fields(1).Split(","c)
                ' Only the first line can add series. With Series 3, a first line "A<tab>1,2,3,4"
                ' raises it to 4; later lines with more fields lose the extras to the Math.Min
                ' below.
                If index = 0 AndAlso _MainGraph.Series < values.Length Then _MainGraph.Series = values.Length
                For series As Integer = 0 To Math.Min(values.Length, _MainGraph.Series) - 1
                    ' An empty field leaves that percent unset. Parsing uses the invariant
                    ' culture, matching SavePoints.
                    If values(series) <> String.Empty Then _MainGraph.Set_Percent(index, series, Single.Parse(values(series), Globalization.CultureInfo.InvariantCulture), False)
                Next series
                _MainGraph.SetItemText(index, fields(0), False)
                index += 1
            Next node
            Return True
        Catch ex As Exception
            Return False
        Finally
            ' The Finally runs after either Return as well, so the graph is prepared and
            ' current_index set in every case.
            _MainGraph.PrepareGraph()
            current_index = index
        End Try
    End Function

    ''' <summary>
    ''' Writes the points below current_index in the layout that LoadPoints reads; an unset percent
    ''' is an empty field.
    ''' </summary>
    Private Function SavePoints(ByVal fileName As String) As Boolean
        Try
            Using writer As New Xml.XmlTextWriter(fileName, System.Text.Encoding.UTF8)
                writer.Formatting = Xml.Formatting.Indented
                writer.WriteStartDocument()
                writer.WriteStartElement("DSAExchange")
                writer.WriteElementString("AppName", Application.ProductName)
                writer.WriteElementString("AppVersion", AppInfo.Version)
                writer.WriteStartElement("Data")
                ' With current_index 0 the file holds the header and an empty Data element.
                For index As Integer = 0 To current_index - 1
                    Dim values(_MainGraph.Series - 1) As String
                    For series As Integer = 0 To _MainGraph.Series - 1
                        Dim value As Single = _MainGraph.Get_Percent(index, series)
                        ' NaN marks an unset percent and is written as an empty field. The
                        ' invariant culture writes "1.5" rather than "1,5", which would clash with
                        ' the comma between fields.
                        values(series) = If(Single.IsNaN(value), String.Empty, value.ToString(Globalization.CultureInfo.InvariantCulture))
                    Next series
                    ' LoadPoints takes the text before the first tab as the label and the next
                    ' field as the values. A label that itself contains a tab therefore does not
                    ' read back as written.
                    writer.WriteElementString("Series", _MainGraph.GetItemText(index) & ControlChars.Tab & String.Join(",", values))
                Next index
                writer.WriteEndDocument()
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub menuFileOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuFileOpen.Click
        ' An empty name means no file was chosen, and nothing is loaded.
        Dim fileName As String = FilePicker.GetFileNameForImport(String.Empty, String.Empty, String.Empty, String.Empty)
        Me.Update()
        If fileName <> String.Empty Then
            Dim loaded As Boolean = LoadPoints(fileName)
            ' ShowPosition runs even after a failed load, since LoadPoints has already reset the
            ' graph and changed the page count.
            ShowPosition()
            If Not loaded Then
                MessageBox.Show("The file is broken or not valid.", TextDecoder.Decode(-1203084288), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Sub menuFileSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuFileSave.Click
        Dim fileName As String = FilePicker.GetFileNameForExport(String.Empty, String.Empty, String.Empty, String.Empty)
        Me.Update()
        ' AndAlso keeps an empty name from reaching SavePoints.
        If fileName <> String.Empty AndAlso Not SavePoints(fileName) Then
            MessageBox.Show("The file could not be saved.", TextDecoder.Decode(-1203084288), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub menuFileExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuFileExit.Click

        Me.Close()

    End Sub

    Private Sub menuHelpReadme_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuHelpReadme.Click

        ' The readme path is the decoded name appended to the startup folder. If no file is there,
        ' the message below is shown instead.
        Dim path As String = Application.StartupPath & TextDecoder.Decode(-1203084277)

        If IO.File.Exists(path) Then

            System.Diagnostics.Process.Start(path)

        Else

            Dim msg As String
            msg = TextDecoder.Decode(-1203084227)
            MessageBox.Show(msg, TextDecoder.Decode(-1203084288), MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    Private Sub menuHelpWebSite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuHelpWebsite.Click
        Try
            ' Errors from starting the process are ignored. The same decoded text is the Credits
            ' of the About dialog.
            System.Diagnostics.Process.Start(TextDecoder.Decode(-1203081413))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub menuHelpAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuHelpAbout.Click
        Dim msg As String = String.Empty
        ' The decoded piece for -1203084055 goes between the parts; it appears twice in a row
        ' after the version line.
        msg = msg & TextDecoder.Decode(-1203084044) & AppInfo.ProductName
        msg &= TextDecoder.Decode(-1203084055)
        msg = msg & TextDecoder.Decode(-1203084142) & AppInfo.Version
        msg &= TextDecoder.Decode(-1203084055)
        msg &= TextDecoder.Decode(-1203084055)
        msg &= TextDecoder.Decode(-1203084153)
        msg &= TextDecoder.Decode(-1203084055)
        msg &= TextDecoder.Decode(-1203084480)
        msg &= TextDecoder.Decode(-1203084055)
        msg &= AppInfo.Description
        Dim dlg As New InfoDialog()
        dlg.AppIcon = AppInfo.AppIcon
        dlg.Mode = ChartKind.InformationAndCredits
        dlg.Information = msg
        dlg.Credits = TextDecoder.Decode(-1203081413)
        dlg.ShowDialog(Me)
    End Sub

    Private Sub checkSeries1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles checkSeries1.CheckedChanged

        ' buttonSet reads this Enabled state to choose between setting a typed value and calling
        ' Set_Percent without one.
        textBoxSeries1.Enabled = checkSeries1.Checked

    End Sub

    Private Sub checkSeries2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles checkSeries2.CheckedChanged
        textBox1.Enabled = checkSeries2.Checked
    End Sub

    Private Sub checkSeries3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles checkSeries3.CheckedChanged
        textBox2.Enabled = checkSeries3.Checked
    End Sub

    Private Sub buttonPreview_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonPreview.Click
        ' The first choice of groupBox6 opens the table, the second a graph of every point.
        If radioButton4.Checked Then
            ' Both views get ChartData and are shown modeless, so several can be open beside the
            ' main form.
            Dim table As New TableViewForm(_MainGraph.ChartData)
            table.Show()
        Else
            Dim graph As New GraphViewForm(_MainGraph.ChartData)
            graph.Show()
        End If
    End Sub

    Private Sub buttonSet_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonSet.Click
        ' Fix drops any fraction of the numeric value to get the point index. Points typed here do
        ' not move current_index: a slot at or above it is not written by SavePoints and is
        ' overwritten when the timer reaches it.
        Dim index As Integer = CInt(Fix(numericUpDown1.Value))
        If textBoxSeries1.Enabled Then
            Try
                ' Single.Parse uses the current culture, unlike the invariant culture of the file
                ' format. Text that fails to parse takes the same Set_Percent call without a value
                ' as a disabled box.
                _MainGraph.Set_Percent(index, 0, Single.Parse(textBoxSeries1.Text), False)
            Catch ex As Exception
                _MainGraph.Set_Percent(index, 0, False)
            End Try
        Else
            _MainGraph.Set_Percent(index, 0, False)
        End If

        If textBox1.Enabled Then
            Try
                _MainGraph.Set_Percent(index, 1, Single.Parse(textBox1.Text), False)
            Catch ex As Exception
                _MainGraph.Set_Percent(index, 1, False)
            End Try
        Else
            _MainGraph.Set_Percent(index, 1, False)
        End If

        If textBox2.Enabled Then
            Try
                _MainGraph.Set_Percent(index, 2, Single.Parse(textBox2.Text), False)
            Catch ex As Exception
                _MainGraph.Set_Percent(index, 2, False)
            End Try
        Else
            _MainGraph.Set_Percent(index, 2, False)
        End If

        _MainGraph.SetItemText(index, textBox3.Text, False)

        If checkBoxResetData.Checked = True Then
            _MainGraph.Move_Last(False)
        End If

        _MainGraph.PrepareGraph()
        ShowPosition()

    End Sub

    Private Sub buttonReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonReset.Click
        ' The walk restarts from its initial values, but the step bounds sign_x1 to sign_z1 keep
        ' whatever the last bounce set.
        current_index = 0
        _MainGraph.Reset(True)
        ShowPosition()
        xValue = 50
        yValue = 0
        zValue = -50
    End Sub

    Private Sub buttonMoveFirst_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonMoveFirst.Click
        ' Manual paging stops the view from following new points; buttonMoveLast leaves the box as
        ' it is.
        checkBoxResetData.Checked = False
        _MainGraph.Move_First(True)
        ShowPosition()
    End Sub

    Private Sub buttonMovePrevious_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonMovePrevious.Click
        checkBoxResetData.Checked = False
        _MainGraph.Move_Previous(True)
        ShowPosition()
    End Sub

    Private Sub buttonMoveNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonMoveNext.Click
        checkBoxResetData.Checked = False
        _MainGraph.Move_Next(True)
        ShowPosition()
    End Sub

    Private Sub buttonMoveLast_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonMoveLast.Click
        _MainGraph.Move_Last(True)
        ShowPosition()
    End Sub


    Private Sub radioDataAuto_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radioDataAuto.CheckedChanged
        ' Clearing this button checks radioButton15, so restoring False from settings still leaves
        ' one choice of the pair selected. groupBox12 is usable only in automatic mode and
        ' groupBox10 only in manual mode.
        If radioDataAuto.Checked = False Then radioButton15.Checked = True
        groupBox12.Enabled = radioDataAuto.Checked
        groupBox10.Enabled = radioDataAuto.Checked = False
    End Sub

    Private Sub radioDataAutoStart_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radioDataAutoStart.CheckedChanged
        ' The interval is read only when the timer starts, so the spinner is locked while it runs.
        ' Example: a value of 500 gives a 500 ms tick.
        numericUpDownIntervalTime1.Enabled = radioDataAutoStart.Checked = False
        If radioDataAutoStart.Checked = True Then
            timer1.Interval = CInt(Fix(numericUpDownIntervalTime1.Value))
            timer1.Start()
        Else
            timer1.Stop()
        End If
    End Sub

    Private Sub radioCrossBorderTrue_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radioCrossBorderTrue.CheckedChanged
        If Me.radioCrossBorderTrue.Checked = False Then radioButton6.Checked = True
        ' The same pairing rule as the other radio handlers: clearing this button checks
        ' radioButton6. The graph's CrossBorder then takes this button's state.
        Me._MainGraph.CrossBorder = Me.radioCrossBorderTrue.Checked


    End Sub

    Private Sub radioColor1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radioColor1.CheckedChanged
        If Me.radioColor1.Checked = False Then radioButton8.Checked = True
        ' Series is raised to 3 so that the three colour slots assigned below are used. The three
        ' labels then show the chosen series colours.
        If _MainGraph.Series < 3 Then _MainGraph.Series = 3

        If radioColor1.Checked Then
            _MainGraph.Color(0) = Color.Red
            _MainGraph.Color(1) = Color.Blue
            _MainGraph.Color(2) = Color.Green

            _MainGraph.PlotBackColor = Color.White
            _MainGraph.FrameColor = Color.White


            _MainGraph.AxisLineColor = Color.Black
            _MainGraph.LegendTextColor = Color.Black


            _MainGraph.AxisYTextColor = Color.Gray
            _MainGraph.AxisXTextColor = Color.Gray

            _MainGraph.AxisYIntervalColor = Color.LightGray
            _MainGraph.AxisXIntervalColor = Color.LightGray
        Else
            _MainGraph.Color(0) = Color.Magenta
            _MainGraph.Color(1) = Color.Cyan
            _MainGraph.Color(2) = Color.Lime
            _MainGraph.PlotBackColor = Color.Black
            _MainGraph.FrameColor = Color.Blue


            _MainGraph.AxisLineColor = Color.White
            _MainGraph.LegendTextColor = Color.White

            _MainGraph.AxisYTextColor = Color.White
            _MainGraph.AxisXTextColor = Color.White

            _MainGraph.AxisYIntervalColor = Color.Silver
            _MainGraph.AxisXIntervalColor = Color.Silver
        End If
        label6.BackColor = _MainGraph.Color(0)
        label2.BackColor = _MainGraph.Color(1)
        label3.BackColor = _MainGraph.Color(2)
    End Sub

    Private Sub radioValueRange1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radioValueRange1.CheckedChanged

        If Me.radioValueRange1.Checked = False Then radioButton12.Checked = True

        If Me.radioValueRange1.Checked = True Then
            ' These ranges match the generators that timer1_Tick picks: the wide walk jumps back
            ' at ±70 and the narrow one at ±0.7.
            _MainGraph.MaxValue = 100.0F
            _MainGraph.MinValue = -100.0F

            ' AxisYIntervalValue and AxisXIntervalValue stay at a fifth of the maximum in both ranges:
            ' 20 of 100, and 0.2 of 1.
            _MainGraph.AxisYIntervalValue = 20.0F
            _MainGraph.AxisXIntervalValue = 20.0F

        Else
            _MainGraph.MaxValue = 1.0F
            _MainGraph.MinValue = -1.0F

            _MainGraph.AxisYIntervalValue = 0.2F
            _MainGraph.AxisXIntervalValue = 0.2F
        End If

    End Sub

    Private Sub radioItemRange1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radioItemRange1.CheckedChanged
        If Me.radioItemRange1.Checked = False Then radioButton10.Checked = True
        If Me.radioItemRange1.Checked = True Then
            ' Items per page, with a grid line every tenth item in each layout, 100 with lines
            ' every 10 or 10 with a line on each.
            _MainGraph.MaxItems = 100
            _MainGraph.AxisYIntervalItems = 10
            _MainGraph.AxisXIntervalItems = 10
        Else
            _MainGraph.MaxItems = 10
            _MainGraph.AxisYIntervalItems = 1
            _MainGraph.AxisXIntervalItems = 1
        End If

        ' Changing the items per page changes the page count, so a current page past the new count
        ' is moved to the last page.
        If _MainGraph.PageCount < _MainGraph.CurrentPage Then
            _MainGraph.MoveTo(_MainGraph.PageCount, True)
        End If

        ShowPosition()
    End Sub

    Private Sub timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer1.Tick
        ' The range choice also picks the generator, and xValue to zValue carry over when it
        ' changes. Moving to the narrow range pulls ±50 near ±0.7 on the first tick; moving to the
        ' wide range walks on from values near zero.
        If radioValueRange1.Checked = True Then
            GenerateWideData()
        Else
            GenerateNarrowData()
        End If
    End Sub

End Class
