' Handles the main form's persistence work and the setup of its viewer controls. On close it saves
' favorites, the optional drag-and-drop file list, window geometry and the print and convert
' options into My.Settings. Favorite folders live in two places, FolderList in memory and the M4
' menu's drop-down items, and are stored as favorites.xml in SaveDir. Every change to favorites
' runs the same sequence: FavClear, change FolderList, FavWrite, FavRead, which keeps the file,
' the list and the menu in step. Button1.Text holds the current plot folder. CheckIfPlotFile uses
' the hidden CheckViewer to decide which saved files are loaded back.
Imports System.ComponentModel
Imports SCVIEWERLib
Imports System.IO
Imports System.Security.Permissions
Imports System.Xml

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Form1_Handles"

    ''' <summary>
    ''' Favorites are written first, so they are saved whatever the view mode. FileListSave runs
    ''' only in file-list mode (RadioButton15), and it can show a Yes/No prompt while the form is
    ''' closing.
    ''' </summary>
    Private Sub Form1_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Aktuelle Favoriten speichern
        FavWrite()

        'Aktuelle FileList speichern
        If RadioButton15.Checked = True Then
            FileListSave()
        End If

        'Fenstereinstellungen speichern
        If Me.WindowState = FormWindowState.Normal Then
            My.Settings.Form1Location = Me.Location
            My.Settings.Form1Size = Me.Size
        End If
        ' Minimized is never stored, so the next start is Normal or Maximized, never minimized.
        If Me.WindowState <> FormWindowState.Minimized Then
            My.Settings.Form1WindowState = Me.WindowState
        End If
        ' Button1's caption is the current folder path, so it is saved as the last folder.
        My.Settings.LastFolder = Button1.Text
        My.Settings.TC1 = TabControl1.SelectedIndex
        My.Settings.TC2 = TabControl2.SelectedIndex

        'Ansichtsmodus: FileList
        If RadioButton15.Checked Then
            ' 1 marks file-list mode and 0 any other mode.
            My.Settings.ListViewMode = 1
        Else
            My.Settings.ListViewMode = 0
        End If

        ' The printer is saved by its name, but the combo boxes below are saved by SelectedIndex.
        ' Reordering their items would change what a saved index means, and an empty selection
        ' saves -1.
        My.Settings.PM_PrinterName = ComboBox1.Text
        My.Settings.PM_Print = RadioButton1.Checked
        My.Settings.PM_Copy = RadioButton2.Checked
        My.Settings.PM_Color = RadioButton3.Checked
        My.Settings.PM_Grayscale = RadioButton4.Checked
        My.Settings.PM_Monochrome = RadioButton5.Checked
        My.Settings.PM_Scale = NumericUpDown3.Value
        My.Settings.PM_Rotation = NumericUpDown4.Value
        My.Settings.PM_FitToPage = CheckBox1.Checked
        My.Settings.PM_CenterOnPage = CheckBox2.Checked
        My.Settings.PM_UseDefault = RadioButton12.Checked
        My.Settings.PM_ShowDialog = RadioButton13.Checked

        My.Settings.PC_ExportFormat = ComboBox2.SelectedIndex
        My.Settings.PC_CreateFolder = CheckBox4.Checked
        My.Settings.PC_OpenFolder = CheckBox5.Checked
        My.Settings.PC_Color = RadioButton6.Checked
        My.Settings.PC_Grayscale = RadioButton7.Checked
        My.Settings.PC_Monochrome = RadioButton8.Checked
        My.Settings.PC_Scale = NumericUpDown5.Value
        My.Settings.PC_Rotation = NumericUpDown6.Value
        My.Settings.PC_ColorDepth = ComboBox3.SelectedIndex
        My.Settings.PC_Resolution = ComboBox4.SelectedIndex
    End Sub

    ''' <summary>
    ''' Adds the current folder to favorites after confirmation. The tab switch to index 0 happens
    ''' before the prompt.
    ''' </summary>
    Private Sub M41ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M41ToolStripMenuItem.Click
        TabControl1.SelectedIndex = 0

        Dim MsgBoxResult As MsgBoxResult = MsgBox(My.Resources.strFAVORITESADD & "?" & ControlChars.NewLine & ControlChars.NewLine & "'" & Button1.Text & "'", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Text)
        If MsgBoxResult = vbYes Then
            ' IndexOf uses case-sensitive string equality, so "C:\Plots" and "c:\plots" count as
            ' two different favorites.
            If FolderList.IndexOf(Button1.Text) = -1 Then
                ' FavClear must come before FavRead. FavRead appends menu items for the whole
                ' FolderList, so skipping it would leave duplicate entries in the menu.
                FavClear()
                FolderList.Add(Button1.Text)
                FavWrite()
                FavRead()
            Else
                MsgBox(My.Resources.strFAVORITESEXISTSALREADY & "!", MsgBoxStyle.Exclamation, Text)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Removes the current folder from favorites after confirmation. When the last one is removed,
    ''' FavWrite deletes favorites.xml instead of writing an empty file.
    ''' </summary>
    Private Sub M42ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M42ToolStripMenuItem.Click
        TabControl1.SelectedIndex = 0

        Dim MsgBoxResult As MsgBoxResult = MsgBox(My.Resources.strFAVORITESREMOVE & "?" & ControlChars.NewLine & ControlChars.NewLine & "'" & Button1.Text & "'", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Text)
        If MsgBoxResult = vbYes Then
            If FolderList.IndexOf(Button1.Text) > -1 Then
                FavClear()
                FolderList.Remove(Button1.Text)
                FavWrite()
                FavRead()
            Else
                MsgBox(My.Resources.strFAVORITESEXISTSNOT & "!", MsgBoxStyle.Exclamation, Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears every favorite. Both the menu entries and FolderList are emptied before the file is
    ''' deleted, so the menu is empty even when the file was already gone and the warning is shown.
    ''' </summary>
    Private Sub M43ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M43ToolStripMenuItem.Click
        TabControl1.SelectedIndex = 0

        Dim MsgBoxResult As MsgBoxResult = MsgBox(My.Resources.strFAVORITESDELETE & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Text)
        If MsgBoxResult = vbYes Then
            FavClear()
            FolderList.Clear()

            If File.Exists(SaveDir & "\favorites.xml") Then
                File.Delete(SaveDir & "\favorites.xml")
            Else
                MsgBox(My.Resources.strFILENOTFOUND & "!", MsgBoxStyle.Exclamation, Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the folder picker on the current folder. Only OK changes Button1.Text and refills
    ''' ListView1; Cancel leaves both as they were.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Reset drops any state left from an earlier use of the shared dialog before the new
        ' options are applied.
        FolderBrowserDialog1.Reset()
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.SelectedPath = Button1.Text
        FolderBrowserDialog1.Description = My.Resources.strSELECTFOLDERWITHPLOTFILES & ":"

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            Button1.Text = FolderBrowserDialog1.SelectedPath
            ListView1_Fill()
        End If

    End Sub

#End Region

#Region "RESET AXVIEWER"

    ''' <summary>
    ''' Sets AxScviewer1 to the baseline that every viewer here shares: 96 DPI metafiles, the same
    ''' zoom-window colours, 100 % scale with fit and center on paper, no rotation, mirror or flip,
    ''' and context menus and the about box disabled. This viewer has BorderStyle 1 and always hides
    ''' its scroll bars.
    ''' </summary>
    Private Sub AxScviewer1_RESET()
        With AxScviewer1
            Call .SetMetaFileDPI(96)
            ' RGB packs each red, green and blue triple into one colour value. Every viewer
            ' receives the same two colours, so the zoom rectangle looks the same in all of them.
            Call .SetZoomWindowColors(RGB(101, 114, 224), RGB(199, 216, 248), 0)

            .AdjustColorFlag = False
            .AntiAliaseRaster = True
            .ArcResolution = 60
            .BackColor = Color.White
            .BorderStyle = 1
            .CenterImage = 1
            .CreateMultiPageFiles = True
            .DXFWriterMM = 1
            .EnableAboutBox = False
            .EnableContextMenu = False
            .EnableContextMenuPrint = False
            .EnableDithering = True
            .ExportAlignmentH = 0
            .ExportAlignmentV = 0
            .FillPolygons = 1
            .Flip = 0
            .ForeColor = Color.Black
            .Grayscale = False
            .LoadEmbeddedRaster = True
            .Mirror = 0
            .Monochrome = False
            .PDFLargeFormatMode = 1
            .PDFWriterFormat = SCVIEWERLib.SCPDFWriterFormat.SCPDFWFT_PDFAUTO
            .PrintCenterOnPaper = True
            .PrintFitToPaper = True
            .PrintScale = 100
            .Rotation = 0
            .ScalePenTable = True
            .ShowScrollBars = False
            .TransparentRaster = 1
            .TrueSize = True
            .UseDefaultPaperSize = 0
            .UseDefaultPrinter = False
            .UseFilePaperSize = 0
            .UsePenTable = False
            .WorkspaceColor = Color.LightGray
        End With
    End Sub

    ''' <summary>
    ''' AxScviewer21, 22 and 23 get the shared baseline with BorderStyle 0. Their scroll bars follow
    ''' the PV_ScrollBars user setting, so changing that setting and calling this again applies it
    ''' to all three.
    ''' </summary>
    Private Sub AxScviewer2_RESET()
        'Viewer21
        With AxScviewer21
            Call .SetMetaFileDPI(96)
            Call .SetZoomWindowColors(RGB(101, 114, 224), RGB(199, 216, 248), 0)

            .AdjustColorFlag = False
            .AntiAliaseRaster = True
            .ArcResolution = 60
            .BackColor = Color.White
            .BorderStyle = 0
            .CenterImage = 1
            .CreateMultiPageFiles = True
            .DXFWriterMM = 1
            .EnableAboutBox = False
            .EnableContextMenu = False
            .EnableContextMenuPrint = False
            .EnableDithering = True
            .ExportAlignmentH = 0
            .ExportAlignmentV = 0
            .FillPolygons = 1
            .Flip = 0
            .ForeColor = Color.Black
            .Grayscale = False
            .LoadEmbeddedRaster = True
            .Mirror = 0
            .Monochrome = False
            .PDFLargeFormatMode = 1
            .PDFWriterFormat = SCVIEWERLib.SCPDFWriterFormat.SCPDFWFT_PDFAUTO
            .PrintCenterOnPaper = True
            .PrintFitToPaper = True
            .PrintScale = 100
            .Rotation = 0
            .ScalePenTable = True
            .ShowScrollBars = My.Settings.PV_ScrollBars
            .TransparentRaster = 1
            .TrueSize = True
            .UseDefaultPaperSize = 0
            .UseDefaultPrinter = False
            .UseFilePaperSize = 0
            .UsePenTable = False
            .WorkspaceColor = Color.LightGray
        End With

        With AxScviewer22
            Call .SetMetaFileDPI(96)
            Call .SetZoomWindowColors(RGB(101, 114, 224), RGB(199, 216, 248), 0)

            .AdjustColorFlag = False
            .AntiAliaseRaster = True
            .ArcResolution = 60
            .BackColor = Color.White
            .BorderStyle = 0
            .CenterImage = 1
            .CreateMultiPageFiles = True
            .DXFWriterMM = 1
            .EnableAboutBox = False
            .EnableContextMenu = False
            .EnableContextMenuPrint = False
            .EnableDithering = True
            .ExportAlignmentH = 0
            .ExportAlignmentV = 0
            .FillPolygons = 1
            .Flip = 0
            .ForeColor = Color.Black
            .Grayscale = False
            .LoadEmbeddedRaster = True
            .Mirror = 0
            .Monochrome = False
            .PDFLargeFormatMode = 1
            .PDFWriterFormat = SCVIEWERLib.SCPDFWriterFormat.SCPDFWFT_PDFAUTO
            .PrintCenterOnPaper = True
            .PrintFitToPaper = True
            .PrintScale = 100
            .Rotation = 0
            .ScalePenTable = True
            .ShowScrollBars = My.Settings.PV_ScrollBars
            .TransparentRaster = 1
            .TrueSize = True
            .UseDefaultPaperSize = 0
            .UseDefaultPrinter = False
            .UseFilePaperSize = 0
            .UsePenTable = False
            .WorkspaceColor = Color.LightGray
        End With

        With AxScviewer23
            Call .SetMetaFileDPI(96)
            Call .SetZoomWindowColors(RGB(101, 114, 224), RGB(199, 216, 248), 0)

            .AdjustColorFlag = False
            .AntiAliaseRaster = True
            .ArcResolution = 60
            .BackColor = Color.White
            .BorderStyle = 0
            .CenterImage = 1
            .CreateMultiPageFiles = True
            .DXFWriterMM = 1
            .EnableAboutBox = False
            .EnableContextMenu = False
            .EnableContextMenuPrint = False
            .EnableDithering = True
            .ExportAlignmentH = 0
            .ExportAlignmentV = 0
            .FillPolygons = 1
            .Flip = 0
            .ForeColor = Color.Black
            .Grayscale = False
            .LoadEmbeddedRaster = True
            .Mirror = 0
            .Monochrome = False
            .PDFLargeFormatMode = 1
            .PDFWriterFormat = SCVIEWERLib.SCPDFWriterFormat.SCPDFWFT_PDFAUTO
            .PrintCenterOnPaper = True
            .PrintFitToPaper = True
            .PrintScale = 100
            .Rotation = 0
            .ScalePenTable = True
            .ShowScrollBars = My.Settings.PV_ScrollBars
            .TransparentRaster = 1
            .TrueSize = True
            .UseDefaultPaperSize = 0
            .UseDefaultPrinter = False
            .UseFilePaperSize = 0
            .UsePenTable = False
            .WorkspaceColor = Color.LightGray
        End With


        ' Each Edit item exists as a pair (with and without the suffix 1), and both members get
        ' the same check state so the two menus agree. After a reset, Edit5 and Edit8 to Edit11
        ' are checked, and Edit3, Edit4, Edit6 and Edit7 are cleared.
        Edit3ToolStripMenuItem.Checked = False
        Edit3ToolStripMenuItem1.Checked = False
        Edit4ToolStripMenuItem.Checked = False
        Edit4ToolStripMenuItem1.Checked = False
        Edit5ToolStripMenuItem.Checked = True
        Edit5ToolStripMenuItem1.Checked = True
        Edit6ToolStripMenuItem.Checked = False
        Edit6ToolStripMenuItem1.Checked = False
        Edit7ToolStripMenuItem.Checked = False
        Edit7ToolStripMenuItem1.Checked = False
        Edit8ToolStripMenuItem.Checked = True
        Edit8ToolStripMenuItem1.Checked = True
        Edit9ToolStripMenuItem.Checked = True
        Edit9ToolStripMenuItem1.Checked = True
        Edit10ToolStripMenuItem.Checked = True
        Edit10ToolStripMenuItem1.Checked = True
        Edit11ToolStripMenuItem.Checked = True
        Edit11ToolStripMenuItem1.Checked = True
    End Sub

    ''' <summary>
    ''' AxScviewer3 and CheckViewer are both made invisible and have scroll bars forced off,
    ''' whatever PV_ScrollBars says.
    ''' </summary>
    Private Sub AxScviewer3_RESET()
        With AxScviewer3
            .Visible = False
            Call .SetMetaFileDPI(96)
            Call .SetZoomWindowColors(RGB(101, 114, 224), RGB(199, 216, 248), 0)

            .AdjustColorFlag = False
            .AntiAliaseRaster = True
            .ArcResolution = 60
            .BackColor = Color.White
            .BorderStyle = 1
            .CenterImage = 1
            .CreateMultiPageFiles = True
            .DXFWriterMM = 1
            .EnableAboutBox = False
            .EnableContextMenu = False
            .EnableContextMenuPrint = False
            .EnableDithering = True
            .ExportAlignmentH = 0
            .ExportAlignmentV = 0
            .FillPolygons = 1
            .Flip = 0
            .ForeColor = Color.Black
            .Grayscale = False
            .LoadEmbeddedRaster = True
            .Mirror = 0
            .Monochrome = False
            .PDFLargeFormatMode = 1
            .PDFWriterFormat = SCVIEWERLib.SCPDFWriterFormat.SCPDFWFT_PDFAUTO
            .PrintCenterOnPaper = True
            .PrintFitToPaper = True
            .PrintScale = 100
            .Rotation = 0
            .ScalePenTable = True
            .ShowScrollBars = False '«««
            .TransparentRaster = 1
            .TrueSize = True
            .UseDefaultPaperSize = 0
            .UseDefaultPrinter = False
            .UseFilePaperSize = 0
            .UsePenTable = False
            .WorkspaceColor = Color.LightGray
        End With

        ' CheckViewer is the control that CheckIfPlotFile calls, so this reset fixes its settings
        ' before any file check.
        With CheckViewer
            .Visible = False
            Call .SetMetaFileDPI(96)
            Call .SetZoomWindowColors(RGB(101, 114, 224), RGB(199, 216, 248), 0)

            .AdjustColorFlag = False
            .AntiAliaseRaster = True
            .ArcResolution = 60
            .BackColor = Color.White
            .BorderStyle = 1
            .CenterImage = 1
            .CreateMultiPageFiles = True
            .DXFWriterMM = 1
            .EnableAboutBox = False
            .EnableContextMenu = False
            .EnableContextMenuPrint = False
            .EnableDithering = True
            .ExportAlignmentH = 0
            .ExportAlignmentV = 0
            .FillPolygons = 1
            .Flip = 0
            .ForeColor = Color.Black
            .Grayscale = False
            .LoadEmbeddedRaster = True
            .Mirror = 0
            .Monochrome = False
            .PDFLargeFormatMode = 1
            .PDFWriterFormat = SCVIEWERLib.SCPDFWriterFormat.SCPDFWFT_PDFAUTO
            .PrintCenterOnPaper = True
            .PrintFitToPaper = True
            .PrintScale = 100
            .Rotation = 0
            .ScalePenTable = True
            .ShowScrollBars = False '««« Checkviewer invisible
            .TransparentRaster = 1
            .TrueSize = True
            .UseDefaultPaperSize = 0
            .UseDefaultPrinter = False
            .UseFilePaperSize = 0
            .UsePenTable = False
            .WorkspaceColor = Color.LightGray
        End With
    End Sub

    ''' <summary>
    ''' Viewer gets the shared baseline with BorderStyle 0 and scroll bars taken from PV_ScrollBars,
    ''' like the 21 to 23 viewers.
    ''' </summary>
    Private Sub Viewer_RESET()
        With Viewer
            Call .SetMetaFileDPI(96)
            Call .SetZoomWindowColors(RGB(101, 114, 224), RGB(199, 216, 248), 0)

            .AdjustColorFlag = False
            .AntiAliaseRaster = True
            .ArcResolution = 60
            .BackColor = Color.White
            .BorderStyle = 0
            .CenterImage = 1
            .CreateMultiPageFiles = True
            .DXFWriterMM = 1
            .EnableAboutBox = False
            .EnableContextMenu = False
            .EnableContextMenuPrint = False
            .EnableDithering = True
            .ExportAlignmentH = 0
            .ExportAlignmentV = 0
            .FillPolygons = 1
            .Flip = 0
            .ForeColor = Color.Black
            .Grayscale = False
            .LoadEmbeddedRaster = True
            .Mirror = 0
            .Monochrome = False
            .PDFLargeFormatMode = 1
            .PDFWriterFormat = SCVIEWERLib.SCPDFWriterFormat.SCPDFWFT_PDFAUTO
            .PrintCenterOnPaper = True
            .PrintFitToPaper = True
            .PrintScale = 100
            .Rotation = 0
            .ScalePenTable = True
            .ShowScrollBars = My.Settings.PV_ScrollBars
            .TransparentRaster = 1
            .TrueSize = True
            .UseDefaultPaperSize = 0
            .UseDefaultPrinter = False
            .UseFilePaperSize = 0
            .UsePenTable = False
            .WorkspaceColor = Color.LightGray
        End With
    End Sub

#End Region

#Region "FAVORITES.XML "

    ''' <summary>
    ''' Returns a new list without repeats, keeping the first occurrence of each item in its
    ''' original order; for example {"B","A","B"} becomes {"B","A"}. The Dictionary is used only as
    ''' a set of seen keys with Nothing values. Its default comparer makes strings case-sensitive,
    ''' and items must not be Nothing because dictionary keys cannot be null.
    ''' </summary>
    Public Function DeleteDoublicates(Of Type)(ByVal oList As List(Of Type)) As List(Of Type)
        Dim newList As New List(Of Type)
        Dim HashList As New Dictionary(Of Type, Type)

        With HashList
            For Each item As Type In oList
                If Not .ContainsKey(item) Then
                    .Add(item, Nothing)
                    newList.Add(item)
                End If
            Next
        End With

        Return newList
    End Function

    Private Sub FavClear()
        ' Removes drop-down items from the last one down to index 4, so the first four fixed
        ' entries stay. Removing backwards keeps the remaining indices valid; with 7 items it
        ' removes 6, 5 and 4, and with 4 or fewer the loop does not run.
        For idx As Integer = M4ToolStripMenuItem.DropDownItems.Count - 1 To 4 Step -1
            M4ToolStripMenuItem.DropDownItems.RemoveAt(idx)
        Next
    End Sub

    ''' <summary>
    ''' Appends the folders stored in the file to FolderList without clearing it first, and keeps
    ''' only folders that exist now. It then sorts and deduplicates the list and adds one menu item
    ''' per entry. When the file is missing, nothing changes, the menu included.
    ''' </summary>
    Private Sub FavRead()
        If File.Exists(SaveDir & "\favorites.xml") Then
            Dim MyXMLReader As XmlReader = XmlReader.Create(SaveDir & "\favorites.xml")
            ' ReadToFollowing finds the next Folder element at any depth.
            ' ReadElementContentAsString returns its text and moves past the end tag, so the loop
            ' continues with the next one. Version and Favorite elements are never read.
            While MyXMLReader.ReadToFollowing("Folder")
                Dim Temp As String = MyXMLReader.ReadElementContentAsString()
                If Directory.Exists(Temp) Then
                    FolderList.Add(Temp)
                End If
            End While
            MyXMLReader.Close()

            ' Sorting before deduplication makes the menu alphabetical with the default
            ' culture-aware comparison. The duplicates that appear when the file echoes entries
            ' already in FolderList are then dropped.
            FolderList.Sort()
            FolderList = DeleteDoublicates(Of String)(FolderList)

            For i As Integer = 0 To FolderList.Count - 1
                ' The menu text is the folder path itself. newFav_Click reads it back through
                ' sender.ToString, which for a ToolStripItem returns its Text.
                Dim tsp As ToolStripMenuItem = M4ToolStripMenuItem.DropDownItems.Add(FolderList.Item(i))
                AddHandler tsp.Click, AddressOf newFav_Click
            Next
        End If
    End Sub

    ''' <summary>
    ''' Handles a favorite menu click. If the folder still exists it becomes the current folder.
    ''' Otherwise it is removed from FolderList, the file and the menu, and a warning names the
    ''' path. ListView1_Fill runs in both cases, and in the missing case it refills from the
    ''' unchanged Button1.Text.
    ''' </summary>
    Private Sub newFav_Click(ByVal sender As Object, ByVal e As EventArgs)
        If Directory.Exists(sender.ToString()) = True Then
            Button1.Text = sender.ToString
        Else
            FavClear()
            FolderList.Remove(sender.ToString)
            FavWrite()
            FavRead()
            MsgBox(My.Resources.strFOLDERNOTFOUND & "!" & ControlChars.NewLine & ControlChars.NewLine & "'" & sender.ToString & "'", MsgBoxStyle.Exclamation, Text)
        End If
        ListView1_Fill()
    End Sub
    ''' <summary>
    ''' Creates SaveDir if needed, then either overwrites favorites.xml with the sorted,
    ''' deduplicated list or, when FolderList is empty, deletes the file. The result looks like
    ''' &lt;iPM_Favorites&gt;&lt;Version&gt;1&lt;/Version&gt;&lt;Favorite&gt;&lt;Folder&gt;path&lt;/Folder&gt;&lt;/Favorite&gt;...&lt;/iPM_Favorites&gt;,
    ''' with XmlWriter escaping special characters in paths.
    ''' </summary>
    Private Sub FavWrite()
        Directory.CreateDirectory(SaveDir)
        If FolderList.Count > 0 Then
            ' FolderList is replaced by the deduplicated copy, so callers see the cleaned list
            ' after this call, not only the file.
            FolderList.Sort()
            FolderList = DeleteDoublicates(Of String)(FolderList)

            Dim oSetting As XmlWriterSettings = New XmlWriterSettings
            oSetting.Indent = True

            Dim MyXMLWriter As XmlWriter = XmlWriter.Create(SaveDir & "\favorites.xml", oSetting)
            MyXMLWriter.WriteStartDocument()
            MyXMLWriter.WriteStartElement("iPM_Favorites")
            MyXMLWriter.WriteElementString("Version", "1")
            For i As Integer = 0 To FolderList.Count - 1
                With MyXMLWriter
                    .WriteStartElement("Favorite")
                    .WriteElementString("Folder", FolderList.Item(i))
                    .WriteEndElement()
                End With
            Next
            MyXMLWriter.WriteEndElement()
            MyXMLWriter.WriteEndDocument()
            ' Close flushes the buffered output; without it the file could be left incomplete.
            MyXMLWriter.Close()
        ElseIf File.Exists(SaveDir & "\favorites.xml") Then
            File.Delete(SaveDir & "\favorites.xml")
        End If
    End Sub

#End Region

#Region "FILECOUNT PRINTER"

    ''' <summary>
    ''' Shows a wait cursor and, if a saved drag-and-drop list exists, asks whether to load it. Yes
    ''' appends its files to ListView1 without clearing items already there. No deletes the saved
    ''' file, so the prompt does not come back next time.
    ''' </summary>
    Private Sub FileListRead()
        Me.Cursor = Cursors.WaitCursor

        If File.Exists(SaveDir & "\draganddrop_filelist.xml") Then
            Dim FilelistMsgBoxResult As MsgBoxResult = MsgBox(My.Resources.strDRAGANDDROP & ":" & ControlChars.NewLine & My.Resources.strREADFILELIST & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Text)
            If FilelistMsgBoxResult = vbYes Then

                Dim MyXMLReader As XmlReader = XmlReader.Create(SaveDir & "\draganddrop_filelist.xml")
                While MyXMLReader.ReadToFollowing("File")
                    Dim Temp As String = MyXMLReader.ReadElementContentAsString()
                    ' And does not short-circuit, so CheckIfPlotFile also runs for missing paths.
                    ' Its catch returns False there, so such entries are skipped either way.
                    If File.Exists(Temp) And CheckIfPlotFile(Temp) = True Then 'wir lesen alles in, aber es wird nur als Datei erkannt, was auch in die iPM passt!
                        Dim FileInfo = New IO.FileInfo(Temp)

                        ' Each row holds the full path, then the size in bytes, the last write
                        ' time and "0" as the fourth column's starting value. The FileInfo is kept
                        ' in Tag.
                        Dim li As ListViewItem = ListView1.Items.Add(FileInfo.FullName)
                        li.SubItems.Add(FileInfo.Length)
                        li.SubItems.Add(FileInfo.LastWriteTime)
                        li.SubItems.Add("0")
                        li.Tag = FileInfo
                        ' Refresh repaints after every added row, so the list visibly grows while
                        ' a long file is being read.
                        ListView1.Refresh()
                    End If
                End While
                MyXMLReader.Close()

                ' Both labels show the total row count, which includes any rows present before the
                ' load.
                Label12.Text = ListView1.Items.Count
                Label20.Text = ListView1.Items.Count

                ' The two count routines run only after every row has been added.
                DateienZaehlenPM()
                DateienZaehlenPC()

                If ListView1.Items.Count < 1 Then
                    NoFileSelected()
                Else
                    ' Selecting and then clearing the first row raises the ListView's selection
                    ' events twice and leaves no row selected.
                    ListView1.Items.Item(0).Selected = True
                    ListView1.Items.Item(0).Selected = False
                End If
                ListView1.Focus()

            Else
                ' Reached when the user answers No: the saved list is discarded.
                If File.Exists(SaveDir & "\draganddrop_filelist.xml") Then
                    File.Delete(SaveDir & "\draganddrop_filelist.xml")
                End If
            End If
        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves ListView1's paths only when it has at least one row. With an empty list no prompt
    ''' appears, and an existing saved file is left untouched. Yes overwrites
    ''' draganddrop_filelist.xml, while No deletes it.
    ''' </summary>
    Private Sub FileListSave()

        If ListView1.Items.Count > 0 Then
            Dim FilelistMsgBoxResult As MsgBoxResult = MsgBox(My.Resources.strDRAGANDDROP & ":" & ControlChars.NewLine & My.Resources.strSAVEFILELIST & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Text)
            If FilelistMsgBoxResult = vbYes Then
                Directory.CreateDirectory(SaveDir)

                Dim oSetting As XmlWriterSettings = New XmlWriterSettings
                oSetting.Indent = True

                Dim MyXMLWriter As XmlWriter = XmlWriter.Create(SaveDir & "\draganddrop_filelist.xml", oSetting)
                MyXMLWriter.WriteStartDocument()
                ' Each path goes into a File element inside a ListViewItem. FileListRead reads
                ' only the File elements, so the root name and Version are not checked on load.
                MyXMLWriter.WriteStartElement("iPM_DragAndDrop_FileList")
                MyXMLWriter.WriteElementString("Version", "1")

                For i As Integer = 0 To ListView1.Items.Count - 1
                    With MyXMLWriter
                        .WriteStartElement("ListViewItem")
                        .WriteElementString("File", ListView1.Items(i).Text)
                        .WriteEndElement()
                    End With
                Next
                MyXMLWriter.WriteEndElement()
                MyXMLWriter.WriteEndDocument()
                MyXMLWriter.Close()
            Else
                If File.Exists(SaveDir & "\draganddrop_filelist.xml") Then
                    File.Delete(SaveDir & "\draganddrop_filelist.xml")
                End If
            End If
        End If
    End Sub

#End Region

#Region "CHECK PLOTFILE"

    ''' <summary>
    ''' Reports whether the hidden CheckViewer control accepts the file. Any exception from the
    ''' control is caught and reported as False, so an unreadable or missing file counts as "not a
    ''' plot file" instead of stopping the caller's loop.
    ''' </summary>
    Public Function CheckIfPlotFile(FileName As String) As Boolean
        'Viewer check!
        Try
            If CheckViewer.CheckFile(FileName) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

End Class
