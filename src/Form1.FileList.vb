' Fills and maintains the file list on the first tab. ListView1_Fill reads the folder named by
' Button1's text, filtered by the extension in TextBox1. ListView1_PrepareDragAndDrop sets up the
' same four-column layout but leaves it empty, so ListView1_DragDrop can add dropped files. Each
' row keeps its FileInfo in Tag and a copies count as text in the fourth column; the check-box,
' key and selector handlers keep that count in step with NumericUpDown2, then call
' DateienZaehlenPM and DateienZaehlenPC. Selecting a row either loads it into AxScviewer1 or
' disables the preview controls through NoFileSelected, and TabSwitcher picks the Viewer for the
' active tab and refreshes menus and status text.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports System.Drawing.Printing
Imports Microsoft.Win32
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the list from scratch. It resets the columns and status, falls back to the
    ''' Documents folder when the folder is missing, and counts visible files to size the progress
    ''' bar. It then adds one row per non-hidden match. Hidden files are skipped in both passes, so
    ''' the per-row increments of Value never exceed Maximum.
    ''' </summary>
    Private Sub ListView1_Fill()

        'Change Cursor to Wait
        Me.Cursor = Cursors.WaitCursor
        TabControl1.SelectedIndex = 0

        ' The sorter is cleared so new rows follow the plain Sorting order instead of a column
        ' comparer left from an earlier ListView1_ColumnClick.
        ListView1.ListViewItemSorter = Nothing
        ListView1.View = View.Details
        ListView1.GridLines = True
        ListView1.CheckBoxes = True
        ListView1.FullRowSelect = True
        ListView1.MultiSelect = True
        ListView1.HideSelection = False
        ' Mono sorts added rows only after Sorting has changed, so it is set to None first.
        ListView1.Sorting = Windows.Forms.SortOrder.None
        ListView1.Sorting = Windows.Forms.SortOrder.Ascending
        ListView1.Columns.Clear()
        ' The name column gets whatever width is left after the three fixed columns (85 + 120 +
        ' 120) and a margin; ListView1_SizeChanged reapplies the same formula. Example: a
        ' 950-pixel list gives the name column 600 pixels.
        ListView1.Columns.Add(My.Resources.strNAME, ListView1.Width - 350, HorizontalAlignment.Left)
        ListView1.Columns.Add(My.Resources.strFILESIZE + "  ", 85, HorizontalAlignment.Right)
        ListView1.Columns.Add(My.Resources.strDATE + "  ", 120, HorizontalAlignment.Right)
        ListView1.Columns.Add(My.Resources.strCOPIES + " [" + My.Resources.strPM + "] ", 120, HorizontalAlignment.Right)
        ListView1.SmallImageList = ImageList1
        ' Image 1 is the image ListView1_ColumnClick sets after a sort made with m_Sort at
        ' Ascending, so the name column shows the ascending order set above. The other headers get
        ' image 0, which ColumnClick also uses for columns that are not sorted.
        ListView1.Columns(0).ImageIndex = 1
        ListView1.Columns(1).ImageIndex = 0
        ListView1.Columns(2).ImageIndex = 0
        ListView1.Columns(3).ImageIndex = 0
        ListView1.Items.Clear()
        ' Maximum starts at 0 and is raised once per visible file in the counting pass, so Value,
        ' which steps once per added row, stays within range.
        ToolStripProgressBar1.Value = 0
        ToolStripProgressBar1.Minimum = 0
        ToolStripProgressBar1.Maximum = 0
        ToolStripProgressBar1.Visible = True

        ToolStripStatusLabel4.Text = Nothing
        ToolStripStatusLabel4.ForeColor = Color.Black
        ToolStripStatusLabel4.BorderSides = ToolStripStatusLabelBorderSides.None

        ' Button1's text serves as the current folder path. A missing folder is replaced by the
        ' Documents folder and written back, so the path that ListView1_SelectedIndexChanged
        ' builds from Button1 uses the replacement too.
        Dim myDirectory As New DirectoryInfo(Button1.Text)
        If Not myDirectory.Exists Then
            Button1.Text = SpecialDirectories.MyDocuments
            myDirectory = New DirectoryInfo(Button1.Text)
        End If

        Dim myCount As Integer = 0
        ' This first pass only counts non-hidden matches. The pattern is built from TextBox1, so
        ' "plt" in the box searches "*.plt" in the top folder only.
        For Each myFile In myDirectory.GetFiles("*." & TextBox1.Text, System.IO.SearchOption.TopDirectoryOnly)
            If (myFile.Attributes And FileAttributes.Hidden) <> FileAttributes.Hidden Then ToolStripProgressBar1.Maximum = ToolStripProgressBar1.Maximum + 1
        Next

        ' With OnlyShowPlotFiles set, files that fail CheckIfPlotFile are left out. Otherwise
        ' every visible match is listed, failing ones are coloured red, and a warning is shown,
        ' which TabSwitcher restores on returning to tab 0.
        If My.Settings.OnlyShowPlotFiles = True Then
            For Each myFile In myDirectory.GetFiles("*." & TextBox1.Text, System.IO.SearchOption.TopDirectoryOnly)
                If Not (myFile.Attributes And FileAttributes.Hidden) = FileAttributes.Hidden And CheckIfPlotFile(myFile.FullName) = True Then
                    Dim lvi As ListViewItem = ListView1.Items.Add(myFile.Name)
                    ' Size and last-write time are stored as subitem text. The copies column
                    ' starts at "0", which matches the unchecked box that ItemCheck expects.
                    lvi.SubItems.Add(myFile.Length)
                    lvi.SubItems.Add(myFile.LastWriteTime)
                    lvi.SubItems.Add("0")
                    lvi.Tag = myFile
                    If Not CheckIfPlotFile(myFile.FullName) Then
                        lvi.ForeColor = Color.Red
                        ToolStripStatusLabel4.Text = "  " + My.Resources.strREDMARKEDFILES + " (HP-GL, HP-GL/2, HP-RTL)!"
                        ToolStripStatusLabel4.ForeColor = Color.Red
                        ToolStripStatusLabel4.BorderSides = ToolStripStatusLabelBorderSides.Left
                    End If
                    ' Refreshing after each row redraws the list while this loop keeps the UI
                    ' thread busy.
                    ListView1.Refresh()

                    myCount = myCount + 1
                    ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1

                End If
            Next
        Else
            For Each myFile In myDirectory.GetFiles("*." & TextBox1.Text, System.IO.SearchOption.TopDirectoryOnly)
                If Not (myFile.Attributes And FileAttributes.Hidden) = FileAttributes.Hidden Then
                    Dim lvi As ListViewItem = ListView1.Items.Add(myFile.Name)
                    lvi.SubItems.Add(myFile.Length)
                    lvi.SubItems.Add(myFile.LastWriteTime)
                    lvi.SubItems.Add("0")
                    lvi.Tag = myFile
                    If Not CheckIfPlotFile(myFile.FullName) Then
                        lvi.ForeColor = Color.Red
                        ToolStripStatusLabel4.Text = "  " + My.Resources.strREDMARKEDFILES + " (HP-GL, HP-GL/2, HP-RTL)!"
                        ToolStripStatusLabel4.ForeColor = Color.Red
                        ToolStripStatusLabel4.BorderSides = ToolStripStatusLabelBorderSides.Left
                    End If
                    ListView1.Refresh()

                    myCount = myCount + 1
                    ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1

                End If
            Next
        End If

        ' An empty result disables the preview and reports the searched pattern. Otherwise row 0
        ' is selected and then deselected. The selection raises SelectedIndexChanged, which
        ' previews the first file; the deselection raises it again with nothing selected, which
        ' does nothing, so the preview stays.
        If ListView1.Items.Count < 1 Then
            NoFileSelected()
            Label28.Text = My.Resources.strNOFILESFOUNDINFOLDER + "!"
            ToolStripStatusLabel4.Text = "  " + My.Resources.strNOFILESFOUNDINFOLDER + " (*." + TextBox1.Text + ")!"
            ToolStripStatusLabel4.ForeColor = Color.Red
            ToolStripStatusLabel4.BorderSides = ToolStripStatusLabelBorderSides.Left
        Else
            ListView1.Items(0).Selected = True
            ListView1.Items(0).Selected = False
        End If

        ToolStripProgressBar1.Visible = False

        ' Both count labels show the number of rows added; in plot-only mode this can be less than
        ' the progress bar's Maximum.
        Label12.Text = myCount.ToString
        Label20.Text = myCount.ToString
        DateienZaehlenPM()
        DateienZaehlenPC()
        ListView1.Focus()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Gives the list the same empty column layout as ListView1_Fill without reading any folder, so
    ''' the user can fill it by dropping files. The counts drop to 0 and the preview controls are
    ''' switched off.
    ''' </summary>
    Private Sub ListView1_PrepareDragAndDrop()

        TabControl1.SelectedIndex = 0

        ListView1.ListViewItemSorter = Nothing
        ListView1.View = View.Details
        ListView1.GridLines = True
        ListView1.CheckBoxes = True
        ListView1.FullRowSelect = True
        ListView1.MultiSelect = True
        ListView1.HideSelection = False
        ' Mono sorts added rows only after Sorting has changed, so it is set to None first.
        ListView1.Sorting = Windows.Forms.SortOrder.None
        ListView1.Sorting = Windows.Forms.SortOrder.Ascending
        ListView1.Columns.Clear()
        ListView1.Columns.Add(My.Resources.strNAME, ListView1.Width - 350, HorizontalAlignment.Left)
        ListView1.Columns.Add(My.Resources.strFILESIZE + "  ", 85, HorizontalAlignment.Right)
        ListView1.Columns.Add(My.Resources.strDATE + "  ", 120, HorizontalAlignment.Right)
        ListView1.Columns.Add(My.Resources.strCOPIES + " [" + My.Resources.strPM + "] ", 120, HorizontalAlignment.Right)
        ListView1.SmallImageList = ImageList1
        ListView1.Columns(0).ImageIndex = 1
        ListView1.Columns(1).ImageIndex = 0
        ListView1.Columns(2).ImageIndex = 0
        ListView1.Columns(3).ImageIndex = 0
        ListView1.Items.Clear()

        NoFileSelected()
        Label28.Text = My.Resources.strFILE + ":"
        ' Items.Count is 0 here after the clear; the Integer is converted implicitly to label
        ' text.
        Label12.Text = ListView1.Items.Count
        Label20.Text = ListView1.Items.Count
        DateienZaehlenPM()
        DateienZaehlenPC()
        ListView1.Focus()

    End Sub

    ''' <summary>
    ''' Each dropped path that passes CheckIfPlotFile becomes a row named by its full path, unlike
    ''' the bare names from ListView1_Fill. SelectedIndexChanged uses the row text as the path
    ''' itself only when RadioButton15 is checked.
    ''' </summary>
    Private Sub ListView1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView1.DragDrop

        'Change Cursor to Wait
        Me.Cursor = Cursors.WaitCursor

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' For Each over the Object that GetData returns relies on late binding to enumerate
            ' the FileDrop paths. Each rejected file raises its own message box and is not added.
            For Each DroppedFile As String In e.Data.GetData(DataFormats.FileDrop)
                If CheckIfPlotFile(DroppedFile) = True Then
                    Dim myFile As New System.IO.FileInfo(DroppedFile)
                    Dim lvi As ListViewItem = ListView1.Items.Add(myFile.FullName)
                    lvi.SubItems.Add(myFile.Length)
                    lvi.SubItems.Add(myFile.LastWriteTime)
                    lvi.SubItems.Add("0")
                    lvi.Tag = myFile
                    ListView1.Refresh()
                Else
                    MsgBox(My.Resources.strNOPLOTFILE + "!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                End If
            Next
        End If

        'Change Cursor to Default
        Me.Cursor = Cursors.Default

        Label12.Text = ListView1.Items.Count
        Label20.Text = ListView1.Items.Count
        DateienZaehlenPM()
        DateienZaehlenPC()

        ' All rows are deselected, then row 0 is selected and deselected so SelectedIndexChanged
        ' previews the first row in sorted order, as at the end of ListView1_Fill.
        For idx As Integer = 0 To ListView1.Items.Count - 1
            ListView1.Items(idx).Selected = False
        Next
        If ListView1.Items.Count > 0 Then
            ListView1.Items(0).Selected = True
            ListView1.Items(0).Selected = False
        End If

        ListView1.Focus()

    End Sub
    Private Sub ListView1_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView1.DragOver
        ' Any drag is accepted here; the filtering happens in ListView1_DragDrop, which rejects
        ' files that are not plot files.
        e.Effect = DragDropEffects.All
    End Sub

    ''' <summary>
    ''' Reapplies the widths used in ListView1_Fill. The Catch absorbs the error raised when the
    ''' four columns have not been created yet.
    ''' </summary>
    Private Sub ListView1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SizeChanged
        Try
            ListView1.Columns(0).Width = ListView1.Width - 350
            ListView1.Columns(1).Width = 85
            ListView1.Columns(2).Width = 120
            ListView1.Columns(3).Width = 120
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Each click builds a new comparer for the clicked column from the current m_Sort, then flips
    ''' m_Sort, so the next click on any column sorts the other way. Example: with m_Sort at
    ''' Ascending, clicking the date column sorts with Ascending, shows image 1 on that header and
    ''' leaves m_Sort at Descending.
    ''' </summary>
    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        Select Case e.Column
            Case 0
                ListView1.ListViewItemSorter = New SortByName(m_Sort)
                Exit Select
            Case 1
                ListView1.ListViewItemSorter = New SortBySize(m_Sort)
                Exit Select
            Case 2
                ListView1.ListViewItemSorter = New SortByDate(m_Sort)
                Exit Select
            Case 3
                ListView1.ListViewItemSorter = New SortByPlotManager(m_Sort)
        End Select
        Dim idx As Integer
        ' All four headers are reset to image 0 before the clicked header gets its direction
        ' image.
        For idx = 0 To 3
            ListView1.Columns(idx).ImageIndex = 0
        Next

        If m_Sort = SortOrder.Ascending Then
            m_Sort = SortOrder.Descending
            ListView1.Columns(e.Column).ImageIndex = 1
        Else
            ' A value other than Ascending or Descending leaves m_Sort unchanged and the clicked
            ' header at image 0.
            If m_Sort = SortOrder.Descending Then
                m_Sort = SortOrder.Ascending
                ListView1.Columns(e.Column).ImageIndex = 2
            End If
        End If
    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
    End Sub

    ''' <summary>
    ''' Left and Right step the first selected row's copies by one, within NumericUpDown2's Minimum
    ''' and Maximum, and copy the result into the up-down. With no selection, SelectedItems(0)
    ''' throws and the Catch skips the whole handler, including the counters.
    ''' </summary>
    Private Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        Try
            ' The copies text converts implicitly to Integer; text that is not a number throws
            ' into the Catch.
            Dim Copies As Integer = ListView1.SelectedItems(0).SubItems(3).Text
            If e.KeyCode = Keys.Left And Copies > NumericUpDown2.Minimum Then
                Copies = Copies - 1
                ListView1.SelectedItems(0).SubItems(3).Text = Copies.ToString()
                NumericUpDown2.Value = Copies
            End If
            If e.KeyCode = Keys.Right And Copies < NumericUpDown2.Maximum Then
                Copies = Copies + 1
                ListView1.SelectedItems(0).SubItems(3).Text = Copies.ToString()
                NumericUpDown2.Value = Copies
            End If

            DateienZaehlenPM()
            DateienZaehlenPC()
        Catch
        End Try
    End Sub

    Private Sub ListView1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ListView1.ItemCheck
        ' ItemCheck fires before the state changes, so CurrentValue is the old state. This ties
        ' the copies column to the box: checking writes the up-down value, or 1 when that is 0,
        ' and unchecking writes 0. Example: with the up-down at 3, checking a row writes "3".
        ' A change made while Ctrl or Shift is held is reverted by ItemChecked, so it keeps the copies.
        If Control.ModifierKeys = Keys.Control Or Control.ModifierKeys = Keys.Shift Then Exit Sub
        If e.CurrentValue = CheckState.Unchecked Then
            If NumericUpDown2.Value > 0 Then
                ListView1.Items(e.Index).SubItems(3).Text = NumericUpDown2.Value
            Else
                ListView1.Items(e.Index).SubItems(3).Text = "1"
            End If
        Else
            ListView1.Items(e.Index).SubItems(3).Text = "0"
        End If
        ' Setting the up-down from the row keeps both showing the same count; the text converts
        ' implicitly to Decimal.
        NumericUpDown2.Value = ListView1.Items(e.Index).SubItems(3).Text
        DateienZaehlenPM()
        DateienZaehlenPC()
    End Sub

    ''' <summary>
    ''' With Ctrl or Shift held and bFirstChange True, the handler flips the box back and clears the
    ''' flag. That assignment raises ItemChecked again, which sets the flag back to True, so the
    ''' user's click and its reversal cancel out. ItemCheck exits early in both calls, so the copies
    ''' text is untouched.
    ''' </summary>
    Private Sub ListView1_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles ListView1.ItemChecked
        If Control.ModifierKeys = Keys.Control Or Control.ModifierKeys = Keys.Shift Then
            If bFirstChange = True Then
                bFirstChange = False
                e.Item.Checked = Not e.Item.Checked
            Else
                bFirstChange = True
            End If
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Runs on every selection change and does nothing when the selection is empty, which leaves
    ''' the last preview in place. Otherwise the first selected row is turned into a path, dropped
    ''' if the file is gone, and previewed when it is a plot file.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Dim lv As ListView = sender
        Dim lvc As ListView.SelectedListViewItemCollection = lv.SelectedItems
        Dim lvi As ListViewItem

        Dim iItemCount As Integer
        Dim idy As Integer
        Dim iFindSub As Integer
        Dim itemIdx As Integer

        If lvc.Count > 0 Then

            Dim strFile As String = Nothing
            ' With RadioButton15 checked, the row text is used as the full path; otherwise it is
            ' joined to the folder in Button1's text.
            If RadioButton15.Checked = True Then
                strFile = lvc(0).Text
            Else
                strFile = Button1.Text + "\" + lvc(0).Text
            End If

            If Not System.IO.File.Exists(strFile) Then
                MsgBox(My.Resources.strFILENOTFOUND + ": '" & strFile & "'!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                ' The row for a missing file is removed, so the same error cannot be raised for it
                ' again.
                lvc(0).Remove()
                Exit Sub
            End If

            'Select Item Index
            iItemCount = ListView1.Items.Count

            'Get Item of ListView and compare
            For itemIdx = 0 To ListView1.Items.Count - 1
                ' iFindSub becomes the 1-based position of the last row with the same text, and
                ' iItemCount holds the row count. Example: the label ends in "3/10".
                lvi = ListView1.Items(itemIdx)
                If lvi.Text = lvc(0).Text Then iFindSub = itemIdx + 1
            Next itemIdx

            'Update Labelname
            Label28.Text = My.Resources.strFILE & ": " & iFindSub & "/" & iItemCount

            'Update Progressbar
            ToolStripProgressBar1.Value = 0
            ToolStripProgressBar1.Minimum = 0
            ToolStripProgressBar1.Maximum = 100
            ToolStripProgressBar1.Visible = True

            ' The tooltip is cleared before loading, so no text from the previous file remains.
            ToolTip1.SetToolTip(AxScviewer1, Nothing)

            If CheckIfPlotFile(strFile) Then

                'Update Preview
                AxScviewer1.LoadFile(strFile)
                AxScviewerCurrentFile = strFile
                ' With personal pen settings on, UsePenTable is applied only when CheckPenSetFile
                ' returns True. With them off, all 256 pens (indices 0 to 255) are reset to
                ' SCPS_NORMAL.
                AxScviewer1.UsePenTable = My.Settings.PersonalPenSettings
                If AxScviewer1.UsePenTable = True Then
                    If CheckPenSetFile() = True Then
                        UsePenTable()
                    End If
                Else
                    For idy = 0 To 255
                        AxScviewer1.SetPenState(idy, SCVIEWERLib.SCPenState.SCPS_NORMAL)
                    Next
                End If
                OpenFileInPlotViewer21ToolStripMenuItem.Enabled = True
                OpenFileInPlotViewer22ToolStripMenuItem.Enabled = True
                OpenFileInPlotViewer23ToolStripMenuItem.Enabled = True
                OpenFileInNewWindowToolStripMenuItem.Enabled = True

                Button2.Enabled = True
                Button8.Enabled = True
                RadioButton9.Enabled = Button8.Enabled
                RadioButton10.Enabled = Button8.Enabled
                RadioButton11.Enabled = Button8.Enabled

                ' For a single page the page selector is disabled and the label reads "1/1". With
                ' several pages the range is 0 to the page count plus 1, Value starts at 1, and
                ' the label shows CurrentPage plus 1 over the count. Example: a 4-page file with
                ' CurrentPage 0 gives the range 0 to 5 and "1/4".
                If AxScviewer1.GetNumPages < 2 Then
                    NumericUpDown1.Enabled = False
                    Label1.Enabled = False
                    NumericUpDown1.Minimum = 0
                    NumericUpDown1.Maximum = AxScviewer1.GetNumPages + 1
                    Label1.Text = My.Resources.strPAGE + " 1/1"
                Else
                    NumericUpDown1.Enabled = True
                    Label1.Enabled = True
                    NumericUpDown1.Minimum = 0
                    NumericUpDown1.Maximum = AxScviewer1.GetNumPages + 1
                    NumericUpDown1.Value = 1
                    Label1.Text = My.Resources.strPAGE + " " + (AxScviewer1.CurrentPage + 1).ToString + "/" + AxScviewer1.GetNumPages().ToString
                End If

                Label2.Enabled = True
                Label3.Enabled = True
                Label4.Enabled = True
                Label5.Enabled = True
                Label6.Enabled = True
                Label7.Enabled = True
                Label8.Enabled = True
                Label9.Enabled = True

                NumericUpDown2.Enabled = True

                ' CInt throws on copies text that is not a number, and NumericUpDown2.Value throws
                ' for a number outside its range; in either case the up-down ends at 0.
                Try
                    NumericUpDown2.Value = CInt(lvc(0).SubItems(3).Text)
                Catch
                    NumericUpDown2.Value = 0
                End Try

                Label10.Enabled = True
                Button3.Enabled = True
                Button5.Enabled = True
                Button6.Enabled = True
                Button13.Enabled = True

                Preview_Info()

            ElseIf RadioButton2.Checked = False Then

                ' For a file that is not a plot file while RadioButton2 is cleared, NoFileSelected
                ' also zeros and disables the copies up-down. If the row was checked, unchecking
                ' it raises ItemCheck, which writes "0" to its copies unless Ctrl or Shift is
                ' held.
                NoFileSelected()

                'Update Labeltext
                Label28.Text = My.Resources.strFILE & ": " & iFindSub & "/" & iItemCount & " - " & My.Resources.strNOPLOTFILE & "!"

                lvc(0).Checked = False

            Else

                ' With RadioButton2 checked, NoFileSelected leaves the copies controls alone. Here
                ' they are enabled and loaded, so copies can still be set for a file that is not
                ' previewed.
                NoFileSelected()

                'Update Labeltext
                Label28.Text = My.Resources.strFILE & ": " & iFindSub & "/" & iItemCount & " - " & My.Resources.strNOPLOTFILE & "!"

                NumericUpDown2.Enabled = True

                Try
                    NumericUpDown2.Value = CInt(lvc(0).SubItems(3).Text)
                Catch
                    NumericUpDown2.Value = 0
                End Try

                Label10.Enabled = True
                Button3.Enabled = True

            End If

            'Reset Progressbar
            ToolStripProgressBar1.Visible = False

        End If

    End Sub
    ''' <summary>
    ''' CommandSender picks the action: 1 applies the up-down value to the selected rows, 2 applies
    ''' it to all rows, 3 toggles the selected rows' boxes together, and 4 and 5 check or uncheck
    ''' every row. Any other value only refocuses the list.
    ''' </summary>
    Private Sub ListView1_Selector(ByVal CommandSender As Integer)
        Dim idx As Integer
        Dim blnEnabled As Boolean

        Select Case CommandSender
            'Single Selection
            Case 1
                Try
                    For idx = 0 To ListView1.Items.Count - 1
                        If ListView1.Items.Item(idx).Selected Then
                            ' The copies text is written before Checked is set. Changing the box
                            ' raises ItemCheck, which rewrites the copies from the up-down, or 1
                            ' when it is 0. Example: with the up-down at 3, an unchecked row gets
                            ' "3", is checked, and ItemCheck writes "3" again, so the value holds.
                            ListView1.Items(idx).SubItems(3).Text = NumericUpDown2.Value.ToString
                            If ListView1.Items(idx).SubItems(3).Text = "0" Then
                                ListView1.Items(idx).Checked = False
                            Else
                                ListView1.Items(idx).Checked = True
                            End If
                            DateienZaehlenPM()
                        End If
                    Next
                Catch
                    NoFileSelected()
                    Label28.Text = My.Resources.strNOPLOTFILE + "!"
                End Try

                'Multiple Selection
            Case 2
                Try
                    For idx = 0 To ListView1.Items.Count - 1
                        ListView1.Items(idx).SubItems(3).Text = NumericUpDown2.Value.ToString
                        If ListView1.Items(idx).SubItems(3).Text = "0" Then
                            ListView1.Items(idx).Checked = False
                        Else
                            ListView1.Items(idx).Checked = True
                        End If
                    Next
                Catch
                End Try
                DateienZaehlenPM()

                'One Click Selection
            Case 3
                Try
                    ' The first selected row in index order decides: if it is checked, all
                    ' selected rows are unchecked, otherwise all are checked. Example: selecting a
                    ' checked row above an unchecked one unchecks both.
                    blnEnabled = False
                    For idx = 0 To ListView1.Items.Count - 1
                        If ListView1.Items(idx).Selected Then
                            If ListView1.Items(idx).Checked Then
                                blnEnabled = False
                                Exit For
                            End If
                            blnEnabled = True
                            Exit For
                        End If
                    Next
                    For idx = 0 To ListView1.Items.Count - 1
                        If ListView1.Items(idx).Selected Then
                            ListView1.Items(idx).Checked = blnEnabled
                        End If
                    Next

                Catch
                End Try
                ' Only DateienZaehlenPC is called here. Each check change has already passed
                ' through ItemCheck, which calls both counters unless Ctrl or Shift was held.
                DateienZaehlenPC()

                'All On
            Case 4
                Try
                    For idx = 0 To ListView1.Items.Count - 1
                        ListView1.Items(idx).Checked = True
                    Next
                Catch
                End Try
                DateienZaehlenPC()

                'All Off
            Case 5
                Try
                    For idx = 0 To ListView1.Items.Count - 1
                        ListView1.Items(idx).Checked = False
                    Next
                Catch
                End Try
                DateienZaehlenPC()
        End Select

        'Set Focus to ListView1
        ListView1.Focus()
    End Sub

    ''' <summary>
    ''' Disables every control tied to a previewed file, clears the info labels and closes the file
    ''' in AxScviewer1. The copies controls are reset only when RadioButton2 is cleared; a failure
    ''' in CloseFile is absorbed by the Catch.
    ''' </summary>
    Private Sub NoFileSelected()
        OpenFileInPlotViewer21ToolStripMenuItem.Enabled = False
        OpenFileInPlotViewer22ToolStripMenuItem.Enabled = False
        OpenFileInPlotViewer23ToolStripMenuItem.Enabled = False
        OpenFileInNewWindowToolStripMenuItem.Enabled = False
        Button2.Enabled = False
        Button8.Enabled = False
        ' The three radio buttons follow Button8, which was just disabled.
        RadioButton9.Enabled = Button8.Enabled
        RadioButton10.Enabled = Button8.Enabled
        RadioButton11.Enabled = Button8.Enabled
        NumericUpDown1.Enabled = False
        NumericUpDown1.Value = 1
        Label1.Enabled = False
        Label1.Text = Nothing
        Label2.Enabled = False
        Label3.Enabled = False
        Label4.Enabled = False
        Label5.Enabled = False
        Label6.Enabled = False
        Label7.Enabled = False
        Label8.Enabled = False
        Label9.Enabled = False
        Label3.Text = Nothing
        Label5.Text = Nothing
        Label7.Text = Nothing
        Label9.Text = Nothing
        If RadioButton2.Checked = False Then
            NumericUpDown2.Value = 0
            NumericUpDown2.Enabled = False
            Label10.Enabled = False
            Button3.Enabled = False
        End If
        Button5.Enabled = False
        Button6.Enabled = False
        Button13.Enabled = False
        Try
            AxScviewer1.CloseFile()
        Catch
        End Try
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        TabSwitcher()
        ' FormMeasure is closed on every tab change, after TabSwitcher has moved Viewer to the new
        ' tab.
        FormMeasure.Close()
    End Sub

    ''' <summary>
    ''' Tabs 2 and 3 map to AxScviewer22 and AxScviewer23; every other index, including the list tab
    ''' 0, uses AxScviewer21. The menus and the compare-file label then follow the per-tab entries
    ''' in PlotViewerFileName and PlotViewerCompFile, which are indexed by tab number.
    ''' </summary>
    Sub TabSwitcher()
        Select Case TabControl1.SelectedIndex
            Case 3
                Viewer = AxScviewer23
            Case 2
                Viewer = AxScviewer22
            Case Else
                Viewer = AxScviewer21
        End Select

        MenuChecker()
        If PlotViewerFileName(TabControl1.SelectedIndex) = Nothing Then
            MenuOFF()
        Else
            MenuON()
        End If
        If PlotViewerCompFile(TabControl1.SelectedIndex) = Nothing Then
            ToolStripLabel1.Visible = False
        Else
            ToolStripLabel1.Visible = True
            ToolStripLabel1.Text = My.Resources.strCOMPAREFILE + ": " & PlotViewerCompFile(TabControl1.SelectedIndex)
            ToolStripLabel1.ToolTipText = PlotViewerCompFull(TabControl1.SelectedIndex)
        End If

        ' On the list tab, the red-file warning is shown again if any row is red, and the scan
        ' stops at the first one. Any other tab clears the status label.
        If TabControl1.SelectedIndex = 0 Then
            For idx As Integer = 0 To ListView1.Items.Count - 1
                If ListView1.Items(idx).ForeColor = Color.Red Then
                    ToolStripStatusLabel4.Text = "  " + My.Resources.strREDMARKEDFILES + " (HP-GL, HP-GL/2, HP-RTL)!"
                    ToolStripStatusLabel4.ForeColor = Color.Red
                    ToolStripStatusLabel4.BorderSides = ToolStripStatusLabelBorderSides.Left
                    Exit For
                End If
            Next
        Else
            ToolStripStatusLabel4.Text = Nothing
            ToolStripStatusLabel4.ForeColor = Color.Black
            ToolStripStatusLabel4.BorderSides = ToolStripStatusLabelBorderSides.None
        End If

        'Set Focus to ListView1
        ListView1.Focus()

    End Sub

End Class
