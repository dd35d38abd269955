' Handles the switch between two file-list modes, the status-bar indicators for the alternative
' command and personal pen settings, loading and checking an XML pen-settings file, applying its
' pen table to five viewer controls, and the plot viewer's File and Print menus. CheckPenSetFile
' and LoadPenSetFile call each other: a failed check opens the file dialog, and a chosen file is
' checked again, so the user is asked repeatedly until a valid file is picked or the dialog is
' cancelled. Each menu handler serves two parallel sets of items and tells them apart by
' reference. Both handlers act on Viewer and on per-tab arrays indexed by
' TabControl1.SelectedIndex. Chosen folders, the export filter index and the export options
' persist between calls through My.Settings.
Imports AxSCVIEWERLib
Imports SCVIEWERLib
Imports System
Imports System.Xml
Imports System.Drawing
Imports System.IO
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' FileListSave runs before any control changes. The enable and disable settings below are the
    ''' exact inverse of those in RadioButton15_CheckedChanged, so a control added to one handler
    ''' needs the opposite setting in the other.
    ''' </summary>
    Private Sub RadioButton14_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton14.CheckedChanged

        If RadioButton14.Checked = True Then

            FileListSave()

            Button1.Enabled = True
            GroupBox13.Enabled = True
            M4ToolStripMenuItem.Enabled = True
            OnlyShowPlotFilesToolStripMenuItem.Enabled = True
            OnlyShowPlotFilesToolStripMenuItem1.Enabled = True
            RefreshFileListToolStripMenuItem.Enabled = True
            RefreshFileListToolStripMenuItem1.Enabled = True
            OpenExplorerToolStripMenuItem.Enabled = True
            OpenExplorerToolStripMenuItem1.Enabled = True
            DeleteFileList.Enabled = False
            DeleteFileList1.Enabled = False
            DeleteFilesFromList.Enabled = False
            DeleteFilesFromList1.Enabled = False
            ListView1.AllowDrop = False

            ' ListView1_Fill is called here only when TextBox1 already held the saved filter. When
            ' the text had to be reset to My.Settings.FileFilter, the direct call is skipped.
            Dim bListViewFilled As Boolean = False

            If Not Me.TextBox1.Text = My.Settings.FileFilter Then
                Me.TextBox1.Text = My.Settings.FileFilter
                bListViewFilled = True
            End If

            If bListViewFilled = False Then
                ListView1_Fill()
            End If
            ' StartedFromExplorer is cleared on first use, so only the first mode switch after
            ' starting that way jumps to tab 1.
            If StartedFromExplorer = True Then
                StartedFromExplorer = False
                Me.TabControl1.SelectedIndex = 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mirrors RadioButton14_CheckedChanged. It turns on the list-deletion items and drag-and-drop,
    ''' turns off the browsing controls, and then loads the list with FileListRead.
    ''' </summary>
    Private Sub RadioButton15_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton15.CheckedChanged

        If RadioButton15.Checked = True Then

            Button1.Enabled = False
            GroupBox13.Enabled = False
            M4ToolStripMenuItem.Enabled = False
            OnlyShowPlotFilesToolStripMenuItem.Enabled = False
            OnlyShowPlotFilesToolStripMenuItem1.Enabled = False
            RefreshFileListToolStripMenuItem.Enabled = False
            RefreshFileListToolStripMenuItem1.Enabled = False
            OpenExplorerToolStripMenuItem.Enabled = False
            OpenExplorerToolStripMenuItem1.Enabled = False
            DeleteFileList.Enabled = True
            DeleteFileList1.Enabled = True
            DeleteFilesFromList.Enabled = True
            DeleteFilesFromList1.Enabled = True
            ListView1.AllowDrop = True

            ListView1_PrepareDragAndDrop()

            FileListRead()
            If StartedFromExplorer = True Then
                StartedFromExplorer = False
                Me.TabControl1.SelectedIndex = 1
            End If

            ' Clears the text and styling of status label 4 whenever this mode is entered.
            ToolStripStatusLabel4.Text = Nothing
            ToolStripStatusLabel4.ForeColor = Color.Black
            ToolStripStatusLabel4.BorderSides = ToolStripStatusLabelBorderSides.None

        End If

    End Sub

    ''' <summary>
    ''' NumericUpDown3 and its label can be used only while CheckBox1 is unchecked.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

        If CheckBox1.Checked = False Then
            NumericUpDown3.Enabled = True
            Label17.Enabled = True
        Else
            NumericUpDown3.Enabled = False
            Label17.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Builds the alternative command line for display only. The string appears in the status
    ''' tooltip while the alternative command is on and is not run here.
    ''' </summary>
    Public Sub CommandSwitcher()

        Dim strCommand As String

        ' Suffixes are appended with no separator, so any spacing must be part of the suffix text.
        ' Example: prefix cmd with only suffix 2 enabled and set to /p gives cmd "test.plt" /p,
        ' because the quoted name is followed by one space.
        strCommand = My.Settings.PMO_PrefixT & " " & Chr(34) & "test.plt" & Chr(34) & " "
        If My.Settings.PMO_Suffix1S = True Then
            strCommand = strCommand & My.Settings.PMO_Suffix1T
        End If
        If My.Settings.PMO_Suffix2S = True Then
            strCommand = strCommand & My.Settings.PMO_Suffix2T
        End If
        If My.Settings.PMO_Suffix3S = True Then
            strCommand = strCommand & My.Settings.PMO_Suffix3T
        End If

        ' Off shows black text. On shows red text and adds the built command in brackets to the
        ' tooltip.
        If My.Settings.PMO_AlternativeCommand = False Then
            ToolStripStatusLabel2.Text = "  " & My.Resources.strAC & ": " & My.Resources.strOFF
            ToolStripStatusLabel2.ToolTipText = My.Resources.strALTERNATIVECOMMAND & ": " & My.Resources.strOFF
            ToolStripStatusLabel2.ForeColor = Color.Black
        Else
            ToolStripStatusLabel2.Text = "  " & My.Resources.strAC & ": " & My.Resources.strON
            ToolStripStatusLabel2.ToolTipText = My.Resources.strALTERNATIVECOMMAND & ": " & My.Resources.strON & vbNewLine &
                                                "[ " & strCommand & " ]"
            ToolStripStatusLabel2.ForeColor = Color.Red
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as CommandSwitcher. When personal pen settings are on, the tooltip shows the
    ''' stored pen-file path.
    ''' </summary>
    Public Sub PenSwitcher()

        If My.Settings.PersonalPenSettings = False Then
            ToolStripStatusLabel3.Text = "  " & My.Resources.strPPS & ": " & My.Resources.strOFF
            ToolStripStatusLabel3.ToolTipText = My.Resources.strPERSONALPENSETTINGS & ": " & My.Resources.strOFF
            ToolStripStatusLabel3.ForeColor = Color.Black
        Else
            ToolStripStatusLabel3.Text = "  " & My.Resources.strPPS & ": " & My.Resources.strON
            ToolStripStatusLabel3.ToolTipText = My.Resources.strPERSONALPENSETTINGS & ": " & My.Resources.strON & vbNewLine &
                                                                "[ " & My.Settings.PersonalPenSettingsCurrent & " ]"
            ToolStripStatusLabel3.ForeColor = Color.Red
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when the stored file contains an iPM_PersonalPenSettings element followed
    ''' by a Version whose value equals PersonalPenSettingsVersion. Any failure shows a message,
    ''' opens the file dialog through LoadPenSetFile, and returns False. The result stays False even
    ''' if the user then picks a valid file in that dialog, so the current setting reflects the
    ''' outcome more reliably than the return value.
    ''' </summary>
    Public Function CheckPenSetFile() As Boolean

        Dim strPPS As String = My.Settings.PersonalPenSettingsCurrent
        Dim reader As XmlReader = Nothing

        Try

            reader = XmlReader.Create(strPPS)

            If reader.ReadToFollowing("iPM_PersonalPenSettings") = True Then

                reader.ReadToFollowing("Version")

                ' The text is converted implicitly to Integer. A non-numeric Version throws and is
                ' handled in the Catch block like any other read error.
                Dim iVersion As Integer = reader.ReadElementContentAsString

                If iVersion = PersonalPenSettingsVersion Then
                    reader.Close()
                    Return True
                Else
                    reader.Close()
                    MsgBox((My.Resources.strNOTAVALIDPENSETTINGSFILE & " (" & My.Resources.strWRONGVERSION & "): '" & strPPS & "'!"), MsgBoxStyle.Exclamation, My.Resources.strPERSONALPENSETTINGS)
                    LoadPenSetFile()
                    Return False
                End If
            Else
                reader.Close()
                MsgBox((My.Resources.strNOTAVALIDPENSETTINGSFILE & ": '" & strPPS & "'!"), MsgBoxStyle.Exclamation, My.Resources.strPERSONALPENSETTINGS)
                LoadPenSetFile()
                Return False
            End If

        Catch

            ' Every exception ends up here, including a missing file, malformed XML or a bad
            ' Version value, and each shows the same file-not-found text. The message is skipped
            ' when no path is stored, so the dialog opens directly.
            If reader IsNot Nothing Then reader.Close()
            If Not My.Settings.PersonalPenSettingsCurrent = "" Then
                MsgBox((My.Resources.strFILENOTFOUND & ": '" & strPPS & "'!"), MsgBoxStyle.Exclamation, My.Resources.strPERSONALPENSETTINGS)
            End If
            LoadPenSetFile()
            Return False

        End Try

    End Function

    ''' <summary>
    ''' OpenFileDialog1 is shared with the File menu, and Reset clears the filter and file name left
    ''' from earlier use. Choosing a file stores it and rechecks it through CheckPenSetFile.
    ''' Cancelling turns personal pen settings off only when no existing file remains in the
    ''' setting.
    ''' </summary>
    Public Sub LoadPenSetFile()

        Dim strPenSetFile As String

        OpenFileDialog1.Reset()
        OpenFileDialog1.InitialDirectory = My.Settings.FD_PenSetFile
        OpenFileDialog1.Filter = My.Resources.strPERSONALPENSETTINGS & " (*.xml)|*.xml"
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            strPenSetFile = OpenFileDialog1.FileName
            ' Keeps the folder for the next dialog. For example, C:\pens\set.xml stores C:\pens.
            ' The string argument is taken as the two separator characters.
            My.Settings.FD_PenSetFile = strPenSetFile.Substring(0, strPenSetFile.LastIndexOfAny("\/"))
            My.Settings.PersonalPenSettingsCurrent = OpenFileDialog1.FileName
            CheckPenSetFile()
        Else
            ' Or evaluates both sides. An empty path fails either test and switches the feature
            ' off, and the status label is then refreshed.
            If My.Settings.PersonalPenSettingsCurrent = "" Or Not IO.File.Exists(My.Settings.PersonalPenSettingsCurrent) Then
                My.Settings.PersonalPenSettings = False
                PenSwitcher()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reads pen entries from the stored file and sends each one to all five viewer controls under
    ''' the same pen number. ReadToFollowing only moves forward, so within each entry Number, Width,
    ''' Color, Style and State must appear in that order. If an element is missing, the reader takes
    ''' the matching element from the next entry instead.
    ''' </summary>
    Public Sub UsePenTable()

        Dim strPPS As String = My.Settings.PersonalPenSettingsCurrent
        Dim reader As XmlReader = Nothing

        Try

            reader = XmlReader.Create(strPPS)

            Dim i As Integer = 0
            ' Exactly 256 pen entries (i from 0 to 255) are read in document order. If the file
            ' runs out of entries, the read throws and the Catch closes the file and ends the loop
            ' silently, and the pens already applied stay set.
            Do
                Dim iNumber As Integer

                reader.ReadToFollowing("Number")
                iNumber = reader.ReadElementContentAsInt()

                Dim dWidth As Double
                reader.ReadToFollowing("Width")
                ' Width is read as text and converted with Visual Basic's implicit
                ' String-to-Double conversion, which follows the current culture's number format.
                dWidth = reader.ReadElementContentAsString

                Dim iColor As Integer
                reader.ReadToFollowing("Color")
                iColor = reader.ReadElementContentAsInt

                Dim iStyle As Integer
                reader.ReadToFollowing("Style")
                iStyle = reader.ReadElementContentAsInt

                Dim iState As Integer
                reader.ReadToFollowing("State")
                iState = reader.ReadElementContentAsInt

                ' A new viewer control that should share the pen table must be added to this
                ' group.
                Me.AxScviewer1.SetPenTableEntry(iNumber, dWidth, iColor, iStyle)
                Me.AxScviewer1.SetPenState(iNumber, iState)
                Me.AxScviewer21.SetPenTableEntry(iNumber, dWidth, iColor, iStyle)
                Me.AxScviewer21.SetPenState(iNumber, iState)
                Me.AxScviewer22.SetPenTableEntry(iNumber, dWidth, iColor, iStyle)
                Me.AxScviewer22.SetPenState(iNumber, iState)
                Me.AxScviewer23.SetPenTableEntry(iNumber, dWidth, iColor, iStyle)
                Me.AxScviewer23.SetPenState(iNumber, iState)
                Me.AxScviewer3.SetPenTableEntry(iNumber, dWidth, iColor, iStyle)
                Me.AxScviewer3.SetPenState(iNumber, iState)

                i = i + 1
            Loop Until i > 255

            ' This Close runs only when all entries were read. The Catch block closes the reader
            ' on any early exit.
            reader.Close()

        Catch
            If reader IsNot Nothing Then reader.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Shows the options form modally. Both callers in this file set My.Settings.optTC to 2 just
    ''' before calling.
    ''' </summary>
    Public Sub OpenOptions()

        Dim FO As New FormOptionen
        FO.ShowDialog()
        FO = Nothing

    End Sub

    ''' <summary>
    ''' Returns the text after the last slash or backslash. Example: for C:\a\b.plt the last
    ''' separator is at index 4, giving Substring(5, 10 - 4 - 1) = b.plt. A path with no separator
    ''' gives an index of -1, so the whole string is returned.
    ''' </summary>
    Public Function FileFromPath(ByVal strPath As String) As String
        Return strPath.Substring((strPath.LastIndexOfAny("\/")) + 1, (strPath.Length) - strPath.LastIndexOfAny("\/") - 1)
    End Function

    ''' <summary>
    ''' Both File menus share this handler. Each block checks for one item pair by reference, and
    ''' only the block for the clicked item runs.
    ''' </summary>
    Private Sub File_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles File1ToolStripMenuItem.Click, File2ToolStripMenuItem.Click, File3ToolStripMenuItem.Click, File4ToolStripMenuItem.Click, File5ToolStripMenuItem.Click, File6ToolStripMenuItem.Click, File1ToolStripMenuItem1.Click, File2ToolStripMenuItem1.Click, File3ToolStripMenuItem1.Click, File4ToolStripMenuItem1.Click, File5ToolStripMenuItem1.Click, File6ToolStripMenuItem1.Click

        Dim menuitemclicked As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        If menuitemclicked Is File1ToolStripMenuItem Or menuitemclicked Is File1ToolStripMenuItem1 Then

            Me.OpenFileDialog1.Reset()
            Me.OpenFileDialog1.InitialDirectory = My.Settings.FD_PV_OpenPlotFile
            ' TextBox1 holds an extension without the dot, and * means all files. Example: plt
            ' gives a filter for *.plt plus an all-files entry. With *, only the all-files entry
            ' is offered.
            If Not Me.TextBox1.Text = "*" Then
                Me.OpenFileDialog1.Filter = My.Resources.strFILTER1 & " (*." & Me.TextBox1.Text & ")|*." & Me.TextBox1.Text & "|" & My.Resources.strFILTER2 & " (*.*)|*.*"
            Else
                Me.OpenFileDialog1.Filter = My.Resources.strFILTER2 & " (*.*)|*.*"
            End If

            If Me.OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

                If CheckIfPlotFile(OpenFileDialog1.FileName) = True Then

                    ' The file is loaded into the viewer slot of the currently selected tab.
                    PlotViewer_LoadFile(OpenFileDialog1.FileName, Me.TabControl1.SelectedIndex)

                Else
                    MsgBox(My.Resources.strNOPLOTFILE & "!", MsgBoxStyle.Exclamation, Me.Text)
                End If

            Else
                Exit Sub
            End If
        End If

        ' Closes the compare document and clears its per-tab entries before closing the main file.
        ' It then renames the tab to the plot-viewer text plus its index, for example index 2, and
        ' returns to tab 0.
        If menuitemclicked Is File2ToolStripMenuItem Or menuitemclicked Is File2ToolStripMenuItem1 Then
            Viewer.CloseCompareDocument()
            PlotViewerCompFile(TabControl1.SelectedIndex) = Nothing
            PlotViewerCompFull(TabControl1.SelectedIndex) = Nothing
            ToolStripComboBox1.Visible = False
            ToolStripSeparator20.Visible = False
            Page1ToolStripMenuItem.Visible = False
            Page2ToolStripMenuItem.Visible = False
            Viewer.CloseFile()
            PlotViewerPathName(TabControl1.SelectedIndex) = Nothing
            PlotViewerFileName(TabControl1.SelectedIndex) = Nothing
            Me.TabControl1.SelectedTab.Text = My.Resources.strPLOTVIEWER & " " & TabControl1.SelectedIndex
            Me.TabControl1.SelectedIndex = 0
        End If

        If menuitemclicked Is File3ToolStripMenuItem Or menuitemclicked Is File3ToolStripMenuItem1 Then

            SaveFileDialog1.Reset()
            ' Suggests the current tab's file name without its extension, so the chosen filter
            ' supplies the extension.
            SaveFileDialog1.FileName = Path.GetFileNameWithoutExtension(PlotViewerFileName(TabControl1.SelectedIndex))
            SaveFileDialog1.InitialDirectory = My.Settings.FD_PV_ExportPlotFile

            ' The order of these 18 entries must match the Select Case on FilterIndex below,
            ' because FilterIndex is 1-based. The four PDF entries, 10 to 13, share one extension
            ' and differ only in writer format.
            SaveFileDialog1.Filter = "*.bmp - BMP (Windows Bitmap)|*.bmp|" _
                                    & "*.cal - CALS (CALS Type 1 CCITT-G4 Raster Format)|*.cal|" _
                                    & "*.cgm - CGM (Computer Graphics Metafile)|*.cgm|" _
                                    & "*.dwf - DWF (Drawing Web Format)|*.dwf|" _
                                    & "*.dxf - DXF (Drawing Exchange Format)|*.dxf|" _
                                    & "*.emf - EMF (Windows Enhanced Metafile)|*.emf|" _
                                    & "*.gbr - GBR (Gerber RS274X)|*.gbr|" _
                                    & "*.jpg - JPEG (JFIF Compliant)|*.jpg|" _
                                    & "*.pcx - PCX (Paintbrush Format)|*.pcx|" _
                                    & "*.pdf - PDF (Portable Document Format)|*.pdf|" _
                                    & "*.pdf - PDF/A-1B (Portable Document Format)|*.pdf|" _
                                    & "*.pdf - PDF/A-2B (Portable Document Format)|*.pdf|" _
                                    & "*.pdf - PDFRASTER (Raster Portable Document Format)|*.pdf|" _
                                    & "*.png - PNG (Portable Network Graphics)|*.png|" _
                                    & "*.ps - PS (Postscript)|*.ps|" _
                                    & "*.svg - SVG (Scalable Vector Graphics)|*.svg|" _
                                    & "*.tif - TIFF (Tagged Image File Format)|*.tif|" _
                                    & "*.wmf - WMF (Windows Metafile)|*.wmf"

            'Select filter index depending on settings
            SaveFileDialog1.FilterIndex = My.Settings.PV_FilterIndex

            If Me.SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' Stores the export folder and the chosen filter index so the next export starts
                ' from the same place and type.
                My.Settings.FD_PV_ExportPlotFile = SaveFileDialog1.FileName.Substring(0, SaveFileDialog1.FileName.LastIndexOfAny("\/"))
                My.Settings.PV_FilterIndex = SaveFileDialog1.FilterIndex

                Me.Cursor = Cursors.WaitCursor

                ' The bar fills in 100 steps of 50 ms, about five seconds on the UI thread, before
                ' the export starts. It is timed and does not reflect export progress.
                Me.ToolStripProgressBar1.Style = ProgressBarStyle.Blocks
                Me.ToolStripProgressBar1.Value = 0
                Me.ToolStripProgressBar1.Minimum = 0
                Me.ToolStripProgressBar1.Maximum = 100
                Me.ToolStripProgressBar1.Visible = True

                For i As Integer = 1 To 100
                    Thread.Sleep(50)
                    Me.ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
                Next

                Dim strExpT As String

                strExpT = Nothing

                ' Maps the filter position to the export type name passed to Viewer.Export.
                ' Several names differ from the extension, such as cals, jpeg, tiff and pdfraster.
                ' An index outside 1 to 18 leaves strExpT as Nothing.
                Select Case Me.SaveFileDialog1.FilterIndex
                    Case 1 : strExpT = "bmp"
                    Case 2 : strExpT = "cals"
                    Case 3 : strExpT = "cgm"
                    Case 4 : strExpT = "dwf"
                    Case 5 : strExpT = "dxf"
                    Case 6 : strExpT = "emf"
                    Case 7 : strExpT = "gbr"
                    Case 8 : strExpT = "jpeg"
                    Case 9 : strExpT = "pcx"
                    Case 10 : strExpT = "pdf" : Viewer.PDFWriterFormat = SCPDFWriterFormat.SCPDFWFT_PDFAUTO 'PDF
                    Case 11 : strExpT = "pdf" : Viewer.PDFWriterFormat = SCPDFWriterFormat.SCPDFWFT_PDFA1B 'PDF/A-1B
                    Case 12 : strExpT = "pdf" : Viewer.PDFWriterFormat = SCPDFWriterFormat.SCPDFWFT_PDFA2B 'PDF/A-2B
                    Case 13 : strExpT = "pdfraster" : Viewer.PDFWriterFormat = SCPDFWriterFormat.SCPDFWFT_PDFAUTO 'PDF
                    Case 14 : strExpT = "png"
                    Case 15 : strExpT = "ps"
                    Case 16 : strExpT = "svg"
                    Case 17 : strExpT = "tiff"
                    Case 18 : strExpT = "wmf"
                End Select

                Dim sXscale As Double

                ' The setting is a percentage, so 50 becomes 0.5.
                sXscale = My.Settings.PVE_Scale / 100

                Dim sXcolor As Integer

                sXcolor = My.Settings.PVE_ColorDepth

                ' Setting indexes become bit depths: 0 gives 8 and 1 gives 24. Any other stored
                ' value is passed through unchanged.
                Select Case sXcolor
                    Case 0 : sXcolor = 8
                    Case 1 : sXcolor = 24
                End Select

                Dim sXresolution As Integer

                sXresolution = My.Settings.PVE_Resolution

                ' Resolution indexes 0 to 3 become 75, 150, 300 and 600 dpi. Other values pass
                ' through unchanged.
                Select Case sXresolution
                    Case 0 : sXresolution = 75
                    Case 1 : sXresolution = 150
                    Case 2 : sXresolution = 300
                    Case 3 : sXresolution = 600
                End Select

                ' Units 0 makes the DXF writer use millimetres. Any other unit value turns that
                ' off.
                If My.Settings.Units = 0 Then
                    Viewer.DXFWriterMM = 1
                Else
                    Viewer.DXFWriterMM = 0
                End If

                'Checking if can be exported (another program is using it)
                Dim fileInfo As New FileInfo(Me.SaveFileDialog1.FileName)
                ' The write time is captured as text before exporting. If it has not changed
                ' afterwards, the file is treated as not written. FileInfo also returns a fixed
                ' placeholder time for a file that does not exist yet, so a newly created file
                ' counts as changed.
                Dim s1 = fileInfo.LastWriteTime.ToString

                'Export
                Viewer.Export(SaveFileDialog1.FileName, strExpT, sXscale, sXcolor, sXresolution)

                'Checking if can be exported (another program is using it)
                Dim fileInfo2 As New FileInfo(Me.SaveFileDialog1.FileName)
                Dim s2 = fileInfo2.LastWriteTime.ToString
                If s1 = s2 Then
                    MsgBox(My.Resources.strPLOTVIEWER & ": " & My.Resources.strFILEACCESSDENIED & "!" & vbNewLine & vbNewLine & "'" & SaveFileDialog1.FileName & "' " & My.Resources.strCOULDNOTBECREATED & "!", MsgBoxStyle.Exclamation, Me.Text)
                End If

                ' The bar is hidden and returned to Marquee style, which it keeps outside exports.
                Me.ToolStripProgressBar1.Visible = False
                Me.ToolStripProgressBar1.Style = ProgressBarStyle.Marquee

                Me.Cursor = Cursors.Default

                ' This message appears only when the access-denied message above was not shown.
                If s1 <> s2 Then MsgBox(My.Resources.strPLOTVIEWER & ": " & My.Resources.strCOMPLETED & "!", MsgBoxStyle.Information, Me.Text)

            Else
                Exit Sub
            End If
        End If

        If menuitemclicked Is File4ToolStripMenuItem Or menuitemclicked Is File4ToolStripMenuItem1 Then
            My.Settings.optTC = 2
            OpenOptions()
        End If

        ' Adds a compare document to the current tab. The file must be a plot file with the same
        ' page count as the open document.
        If menuitemclicked Is File5ToolStripMenuItem Or menuitemclicked Is File5ToolStripMenuItem1 Then

            Me.OpenFileDialog1.Reset()
            Me.OpenFileDialog1.InitialDirectory = My.Settings.FD_PV_OpenCompareFile
            If Not Me.TextBox1.Text = "*" Then
                Me.OpenFileDialog1.Filter = My.Resources.strFILTER1 & " (*." & Me.TextBox1.Text & ")|*." & Me.TextBox1.Text & "|" & My.Resources.strFILTER2 & " (*.*)|*.*"
            Else
                Me.OpenFileDialog1.Filter = My.Resources.strFILTER2 & " (*.*)|*.*"
            End If

            If Me.OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' The folder is stored before the plot-file check, so it is remembered even when
                ' the file is rejected.
                My.Settings.FD_PV_OpenCompareFile = OpenFileDialog1.FileName.Substring(0, OpenFileDialog1.FileName.LastIndexOfAny("\/"))

                If CheckIfPlotFile(OpenFileDialog1.FileName) = True Then

                    ' CheckViewer is used only to count pages. It is closed in both branches
                    ' before the compare document is attached.
                    CheckViewer.LoadFile(OpenFileDialog1.FileName)
                    If CheckViewer.GetNumPages() = Viewer.GetNumPages Then
                        CheckViewer.CloseFile()

                        Viewer.AddCompareDocument(OpenFileDialog1.FileName)
                        ' CompFile keeps only the name after the last separator, and CompFull
                        ' keeps the full path. Both are indexed by the current tab.
                        PlotViewerCompFile(TabControl1.SelectedIndex) = OpenFileDialog1.FileName.Substring(OpenFileDialog1.FileName.LastIndexOfAny("\/") + 1)
                        PlotViewerCompFull(TabControl1.SelectedIndex) = OpenFileDialog1.FileName
                        TabSwitcher()

                    Else
                        CheckViewer.CloseFile()
                        MsgBox(My.Resources.strDIFFERENTNUMBEROFPAGES & ". " & My.Resources.strCANNOTCOMPARE & "!", MsgBoxStyle.Exclamation, Me.Text)
                    End If

                Else
                    MsgBox(My.Resources.strNOPLOTFILE & "!", MsgBoxStyle.Exclamation, Me.Text)
                End If

            Else
                Exit Sub
            End If
        End If

        ' Removes the compare document and clears both per-tab compare entries before calling
        ' TabSwitcher.
        If menuitemclicked Is File6ToolStripMenuItem Or menuitemclicked Is File6ToolStripMenuItem1 Then
            Viewer.CloseCompareDocument()
            PlotViewerCompFile(TabControl1.SelectedIndex) = Nothing
            PlotViewerCompFull(TabControl1.SelectedIndex) = Nothing
            TabSwitcher()
        End If

    End Sub

    ''' <summary>
    ''' Both Print menus share this handler. Scale, fit and centring are copied from the settings
    ''' before every branch, including the one that only opens the options form.
    ''' </summary>
    Private Sub Print_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Print1ToolStripMenuItem.Click, Print2ToolStripMenuItem.Click, Print3ToolStripMenuItem.Click, Print4ToolStripMenuItem.Click, Print1ToolStripMenuItem1.Click, Print2ToolStripMenuItem1.Click, Print3ToolStripMenuItem1.Click, Print4ToolStripMenuItem1.Click

        Viewer.PrintScale = My.Settings.PVP_Scale
        Viewer.PrintFitToPaper = My.Settings.PVP_FitToPage
        Viewer.PrintCenterOnPaper = My.Settings.PVP_CenterOnPage

        Dim menuitemclicked As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        If menuitemclicked Is Print1ToolStripMenuItem Or menuitemclicked Is Print1ToolStripMenuItem1 Then
            Viewer.Print()
        End If
        If menuitemclicked Is Print2ToolStripMenuItem Or menuitemclicked Is Print2ToolStripMenuItem1 Then
            Viewer.PrintDisplay()
        End If
        If menuitemclicked Is Print3ToolStripMenuItem Or menuitemclicked Is Print3ToolStripMenuItem1 Then
            Viewer.PrintPoster()
        End If
        If menuitemclicked Is Print4ToolStripMenuItem Or menuitemclicked Is Print4ToolStripMenuItem1 Then
            My.Settings.optTC = 2
            OpenOptions()
        End If

    End Sub

End Class
