' Edits a personal pen table kept in an XML file. It reads 256 pen entries from the current
' settings file into a ListView and into PenArray, and edits the selected row through the controls
' in GroupBox3. Each edit is sent at once to three viewer controls on Form1. Saving writes all 256
' entries back. Widths are kept in the file in the viewer's unit and shown in the list as
' millimetres, using a factor of 25.4. On close, Form1's viewers are told to re-apply the pen
' table.
Imports AxSCVIEWERLib
Imports System.Xml
Imports System.IO

Public Class FormStifte

    ''' <summary>
    ''' Holds 256 rows of number, width in file units, color, style and state as strings, in file
    ''' order. LoadPenTable fills it for every pen, even when the list is filtered. SavePenSetFile
    ''' uses it as the value for any pen that has no visible row.
    ''' </summary>
    Public PenArray(255, 4) As String

    ''' <summary>
    ''' Sets localized captions and fills the style combo before the table loads. The combo order
    ''' matters because its SelectedIndex is the style number stored in column 3 of the list.
    ''' </summary>
    Private Sub FormStifte_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Text = My.Resources.strPERSONALPENSETTINGS
        GroupBox1.Text = My.Resources.strCURRENTPENSETTINGSFILE & ":"
        GroupBox2.Text = My.Resources.strPENTABLE & ":"
        GroupBox3.Text = Nothing
        CheckBox1.Text = My.Resources.strONLYSHOWPENSUSEDINDRAWING
        CheckBox2.Text = My.Resources.strON & "/" & My.Resources.strOFF
        Button1.Text = My.Resources.strSAVE
        Button2.Text = My.Resources.strSAVEAS & " ..."
        Button3.Text = My.Resources.strCANCEL
        Button4.Text = My.Resources.strRELOAD
        Label1.Text = Form1.FileFromPath(My.Settings.PersonalPenSettingsCurrent)
        ToolTip1.SetToolTip(Label1, My.Settings.PersonalPenSettingsCurrent)

        ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add(My.Resources.strSOLID)
        ComboBox1.Items.Add(My.Resources.strDASH)
        ComboBox1.Items.Add(My.Resources.strDOT)
        ComboBox1.Items.Add(My.Resources.strDASHDOT)
        ComboBox1.Items.Add(My.Resources.strDASHDOTDOT)
        ComboBox1.SelectedIndex = 0

        Call LoadPenTable()

    End Sub

    ''' <summary>
    ''' Each viewer's UsePenTable is set False, then True, then to the setting. This makes the
    ''' property change value before it ends at the user's choice.
    ''' </summary>
    Private Sub FormStifte_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Form1.PenSwitcher()
        Form1.UsePenTable()

        Form1.AxScviewer1.UsePenTable = False
        Form1.AxScviewer1.UsePenTable = True
        Form1.AxScviewer1.UsePenTable = My.Settings.PersonalPenSettings
        Form1.AxScviewer21.UsePenTable = False
        Form1.AxScviewer21.UsePenTable = True
        Form1.AxScviewer21.UsePenTable = My.Settings.PersonalPenSettings
        Form1.AxScviewer22.UsePenTable = False
        Form1.AxScviewer22.UsePenTable = True
        Form1.AxScviewer22.UsePenTable = My.Settings.PersonalPenSettings
        Form1.AxScviewer23.UsePenTable = False
        Form1.AxScviewer23.UsePenTable = True
        Form1.AxScviewer23.UsePenTable = My.Settings.PersonalPenSettings
        Form1.AxScviewer3.UsePenTable = False
        Form1.AxScviewer3.UsePenTable = True
        Form1.AxScviewer3.UsePenTable = My.Settings.PersonalPenSettings
    End Sub

    ''' <summary>
    ''' Reads the selected row and writes it as a pen entry into AxScviewer21, 22 and 23 only. A
    ''' width of "0.50" mm becomes 0.50 / 25.4 ≈ 0.0197 in file units. If no row is selected,
    ''' Item(0) throws and the empty Catch skips the whole update.
    ''' </summary>
    Private Sub UpdatePlotViewer()
        Try
            ' The cell texts are turned into numbers by implicit conversion.
            Dim PenNumber As Integer = ListView1.SelectedItems.Item(0).Text
            Dim PenWidth As Double = ListView1.SelectedItems.Item(0).SubItems(1).Text / 25.4
            Dim PenColor As Integer = ListView1.SelectedItems.Item(0).SubItems(2).Text
            Dim PenStyle As Integer = ListView1.SelectedItems.Item(0).SubItems(3).Text
            Dim PenState As Integer = ListView1.SelectedItems.Item(0).SubItems(4).Text

            Form1.AxScviewer21.SetPenTableEntry(PenNumber, PenWidth, PenColor, PenStyle)
            Form1.AxScviewer21.UsePenTable = False
            Form1.AxScviewer21.UsePenTable = True
            Form1.AxScviewer21.UsePenTable = My.Settings.PersonalPenSettings

            Form1.AxScviewer22.SetPenTableEntry(PenNumber, PenWidth, PenColor, PenStyle)
            Form1.AxScviewer22.UsePenTable = False
            Form1.AxScviewer22.UsePenTable = True
            Form1.AxScviewer22.UsePenTable = My.Settings.PersonalPenSettings

            Form1.AxScviewer23.SetPenTableEntry(PenNumber, PenWidth, PenColor, PenStyle)
            Form1.AxScviewer23.UsePenTable = False
            Form1.AxScviewer23.UsePenTable = True
            Form1.AxScviewer23.UsePenTable = My.Settings.PersonalPenSettings

            ' The row's on/off state is applied only while personal pen settings are on. Otherwise
            ' the pen is forced to the normal state.
            If My.Settings.PersonalPenSettings = True Then
                Form1.AxScviewer21.SetPenState(PenNumber, PenState)
                Form1.AxScviewer22.SetPenState(PenNumber, PenState)
                Form1.AxScviewer23.SetPenState(PenNumber, PenState)
            Else
                Form1.AxScviewer21.SetPenState(PenNumber, SCVIEWERLib.SCPenState.SCPS_NORMAL)
                Form1.AxScviewer22.SetPenState(PenNumber, SCVIEWERLib.SCPenState.SCPS_NORMAL)
                Form1.AxScviewer23.SetPenState(PenNumber, SCVIEWERLib.SCPenState.SCPS_NORMAL)
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the columns and reloads every row from the current file. This runs on form load, on
    ''' a filter change and on Reload, so any unsaved edits in the list are discarded.
    ''' </summary>
    Private Sub LoadPenTable()

        ListView1.View = View.Details
        ListView1.GridLines = True
        ListView1.FullRowSelect = True
        ListView1.MultiSelect = False
        ListView1.HideSelection = False
        ListView1.HeaderStyle = ColumnHeaderStyle.Nonclickable
        ListView1.Columns.Clear()
        ListView1.Columns.Add(My.Resources.strPEN, 50, HorizontalAlignment.Left)
        ListView1.Columns.Add(My.Resources.strWIDTH & " (mm)", 70, HorizontalAlignment.Right)
        ListView1.Columns.Add(My.Resources.strCOLOR, 75, HorizontalAlignment.Right)
        ListView1.Columns.Add(My.Resources.strSTYLE, 50, HorizontalAlignment.Center)
        ListView1.Columns.Add(My.Resources.strSTATE, 50, HorizontalAlignment.Center)
        ListView1.Items.Clear()

        Dim reader As XmlReader
        reader = XmlReader.Create(My.Settings.PersonalPenSettingsCurrent)

        Dim count As Integer = 0
        Dim Pen As Integer
        Dim Width As Double
        Dim Color As Integer
        Dim Style As Integer
        Dim State As Integer
        Dim item As ListViewItem
        Dim ItemID As Integer
        Dim item1 As ListViewItem

        Try
            Do
                ' Each ReadToFollowing moves forward to the next element of that name. Within each
                ' pen, the file must list Number, Width, Color, Style and State in this order.
                reader.ReadToFollowing("Number")
                Pen = reader.ReadElementContentAsInt()

                reader.ReadToFollowing("Width")
                ' A file width of 0.01 becomes 0.254 mm, which the list shows as "0.25".
                Width = reader.ReadElementContentAsString() * 25.4

                reader.ReadToFollowing("Color")
                Color = reader.ReadElementContentAsInt()

                reader.ReadToFollowing("Style")
                Style = reader.ReadElementContentAsInt()

                reader.ReadToFollowing("State")
                State = reader.ReadElementContentAsInt()

                If CheckBox1.Checked = True Then

                    ' With the filter on, a row is added only when the pen number equals a pen
                    ' that Form1.Viewer lists as used in the drawing.
                    For ItemID = 0 To Form1.Viewer.GetNumPens - 1

                        If Pen = Form1.Viewer.EnumeratePen(ItemID) Then
                            item = ListView1.Items.Add(Pen)
                            item.SubItems.Add(Format(Width, "#0.00"))
                            item.SubItems.Add(Color)
                            item.SubItems.Add(Style)
                            item.SubItems.Add(State)
                        End If

                    Next

                Else
                    item1 = ListView1.Items.Add(Pen)
                    item1.SubItems.Add(Format(Width, "#0.00"))
                    item1.SubItems.Add(Color)
                    item1.SubItems.Add(Style)
                    item1.SubItems.Add(State)
                End If

                ' The array is filled whether or not a row was shown, indexed by the pen's
                ' position in the file.
                PenArray(count, 0) = Pen.ToString
                ' The width is converted back from millimetres to file units for the array.
                PenArray(count, 1) = (Width / 25.4).ToString
                PenArray(count, 2) = Color.ToString
                PenArray(count, 3) = Style.ToString
                PenArray(count, 4) = State.ToString

                count = count + 1

            Loop Until count > 255
        Finally
            ' Closes the file even when a read throws.
            reader.Close()
        End Try

        Try
            ' Selecting the first row raises SelectedIndexChanged, which fills the editors. If the
            ' list is empty, Item(0) throws and the Catch disables and resets the editors.
            ListView1.Items.Item(0).Selected = True
            NumericUpDown1.Enabled = True
            Button5.Enabled = True
            ComboBox1.Enabled = True
            CheckBox2.Enabled = True
        Catch
            NumericUpDown1.Enabled = False
            Button5.Enabled = False
            ComboBox1.Enabled = False
            CheckBox2.Enabled = False
            ' These resets raise the controls' change handlers. Those handlers find no selected
            ' row, so nothing is written.
            NumericUpDown1.Value = 0.25D
            Button5.BackColor = System.Drawing.Color.Black
            Try
                ComboBox1.SelectedIndex = 0
            Catch

            End Try
            CheckBox2.Checked = True
        End Try

    End Sub

    ''' <summary>
    ''' Copies the selected row into the editors. Setting each control raises its change handler,
    ''' which writes the same value back into the row and sends it to the viewers.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

        Dim SelectedRows As ListView.SelectedListViewItemCollection = CType(sender, ListView).SelectedItems

        If SelectedRows.Count > 0 Then
            Me.GroupBox3.Text = My.Resources.strEDITSETTINGSFORPEN & " " & SelectedRows.Item(0).Text & ":"
            Me.NumericUpDown1.Value = CDec(SelectedRows.Item(0).SubItems(1).Text)
            ' Colors are stored as Win32 color integers, so they are converted for display.
            Me.Button5.BackColor = ColorTranslator.FromWin32(SelectedRows.Item(0).SubItems(2).Text)
            Try
                ' An out-of-range style index throws, so the combo is left as it was.
                Me.ComboBox1.SelectedIndex = SelectedRows.Item(0).SubItems(3).Text
            Catch

            End Try
            ' A state of "1" checks the box and "0" clears it.
            Me.CheckBox2.Checked = CBool(CInt(SelectedRows.Item(0).SubItems(4).Text))

        End If
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        Try
            ' The row keeps the width with two decimals. For example, 0.254 is stored as "0.25".
            ListView1.SelectedItems.Item(0).SubItems(1).Text = Format(NumericUpDown1.Value, "#0.00")
        Catch
        End Try
        Call UpdatePlotViewer()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            ColorDialog1.Reset()
            ColorDialog1.FullOpen = True
            ' The dialog opens on the row's current color. On OK, the row stores the new color's
            ' Win32 integer and the button shows it.
            ColorDialog1.Color = ColorTranslator.FromWin32(ListView1.SelectedItems.Item(0).SubItems(2).Text)
            If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ListView1.SelectedItems.Item(0).SubItems(2).Text = ColorTranslator.ToWin32(ColorDialog1.Color)
                Button5.BackColor = ColorTranslator.FromWin32(ListView1.SelectedItems.Item(0).SubItems(2).Text)
            End If
        Catch
        End Try
        Call UpdatePlotViewer()
    End Sub

    Private Sub ComboBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.TextChanged
        Try
            ' The combo index is written as the style number, in the order added in the Load
            ' handler.
            ListView1.SelectedItems.Item(0).SubItems(3).Text = ComboBox1.SelectedIndex
        Catch

        End Try
        Call UpdatePlotViewer()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Try
            If CheckBox2.Checked = True Then
                ' The state is stored as the text "1" or "0", which the Catch skips when no row is
                ' selected.
                ListView1.SelectedItems.Item(0).SubItems(4).Text = "1"
            Else
                ListView1.SelectedItems.Item(0).SubItems(4).Text = "0"
            End If
        Catch
        End Try
        Call UpdatePlotViewer()
    End Sub

    ''' <summary>
    ''' Reloads from the file, so edits not yet saved are lost when the filter is toggled.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Call LoadPenTable()
    End Sub

    ''' <summary>
    ''' Saves to the current file, then closes. Closing lets FormClosed refresh the viewers.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call SavePenSetFile()
        MsgBox("'" & My.Settings.PersonalPenSettingsCurrent & "' " & My.Resources.strSAVED & "!", MsgBoxStyle.Information, Me.Text)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        SaveFileDialog1.Reset()
        SaveFileDialog1.InitialDirectory = My.Settings.FD_PenSetFile
        SaveFileDialog1.Filter = My.Resources.strPERSONALPENSETTINGS & " (*.xml)|*.xml"
        If Me.SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Keeps the chosen folder for the next dialog by cutting the path at its last slash or
            ' backslash. The current path is set before saving, so SavePenSetFile writes to the
            ' new file.
            My.Settings.FD_PenSetFile = SaveFileDialog1.FileName.Substring(0, SaveFileDialog1.FileName.LastIndexOfAny("\/"))
            My.Settings.PersonalPenSettingsCurrent = SaveFileDialog1.FileName
            Call SavePenSetFile()
            Label1.Text = Form1.FileFromPath(My.Settings.PersonalPenSettingsCurrent)
            ToolTip1.SetToolTip(Label1, My.Settings.PersonalPenSettingsCurrent)
            MsgBox("'" & My.Settings.PersonalPenSettingsCurrent & "' " & My.Resources.strSAVED & " " & My.Resources.strANDSETASCURRENT & "!", MsgBoxStyle.Information, Me.Text)
            Me.Close()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Closes without saving and reopens Form1's options.
        Me.Close()
        Form1.OpenOptions()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Re-reads the file into the list and has Form1 apply the file's pen table again,
        ' discarding edits in the list.
        Call LoadPenTable()
        Call Form1.UsePenTable()
    End Sub

    ''' <summary>
    ''' Writes 256 Pen elements for indexes 0 to 255. Each index starts from the PenArray row at
    ''' that position. A list row whose pen number equals the index then replaces it, so edits to
    ''' visible rows are saved and hidden pens keep their loaded values.
    ''' </summary>
    Private Sub SavePenSetFile()
        Dim settings As New System.Xml.XmlWriterSettings
        settings.Indent = True
        Dim writer As XmlWriter = XmlWriter.Create(My.Settings.PersonalPenSettingsCurrent, settings)

        Dim Pen As Integer
        Dim Width As Double
        Dim Color As Integer
        Dim Style As Integer
        Dim State As Integer
        Dim ItemID As Integer
        Dim count As Integer

        With writer
            .WriteStartDocument()
            .WriteStartElement("iPM_PersonalPenSettings")
            ' Writes the version value taken from Form1 ahead of the pens.
            .WriteElementString("Version", Form1.PersonalPenSettingsVersion)

            For count = 0 To 255

                Pen = PenArray(count, 0)
                ' The array strings are turned into numbers by implicit conversion.
                Width = PenArray(count, 1)
                Color = PenArray(count, 2)
                Style = PenArray(count, 3)
                State = PenArray(count, 4)

                For ItemID = 0 To ListView1.Items.Count - 1
                    ' The row is matched by pen number against the loop index, not by the row's
                    ' position in the list.
                    If CInt(ListView1.Items.Item(ItemID).Text) = count Then
                        Pen = ListView1.Items.Item(ItemID).Text
                        ' Converts the list's millimetres back to file units, the inverse of the
                        ' 25.4 factor used on load.
                        Width = ListView1.Items.Item(ItemID).SubItems(1).Text / 25.4
                        Color = ListView1.Items.Item(ItemID).SubItems(2).Text
                        Style = ListView1.Items.Item(ItemID).SubItems(3).Text
                        State = ListView1.Items.Item(ItemID).SubItems(4).Text
                    End If
                Next

                .WriteStartElement("Pen")
                .WriteElementString("Number", Pen.ToString)
                .WriteElementString("Width", Width.ToString)
                .WriteElementString("Color", Color.ToString)
                .WriteElementString("Style", Style.ToString)
                .WriteElementString("State", State.ToString)
                .WriteEndElement()

            Next
            .WriteEndElement()
            .WriteEndDocument()
            ' Close ends the document and releases the file.
            .Close()
        End With


    End Sub

End Class
