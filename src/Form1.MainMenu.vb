' Handles the main form's menu commands and loads plot files into one of three viewer tabs. A
' single click handler tells menu items apart by reference and dispatches to file-list upkeep,
' dialogs, help, support mail, the update check and viewer loading. Paired items, one with a 1
' suffix, run the same action. PlotViewer_LoadFile picks a viewer control by tab number, stores it
' in the shared Viewer field, loads the file, applies AutoRotation, zoom and pen settings, and
' records folder and file name per tab index. isCurrentVersion leaves the fetched version text in
' sVersion for the caller's message.
Imports System.Drawing.Printing
Imports System.Xml
Imports System.IO
Imports Microsoft.VisualBasic

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves every listed item; sender is cast to ToolStripMenuItem and compared by
    ''' reference, so a block runs only when its own item or its twin was clicked.
    ''' </summary>
    Private Sub MenuStrip1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    OptionsToolStripMenuItem.Click, _
    HelpToolStripMenuItem.Click, _
    SupportToolStripMenuItem.Click, _
    InfoToolStripMenuItem.Click, _
    HomepageToolStripMenuItem.Click, _
    UpdateToolStripMenuItem.Click, _
    ExitToolStripMenuItem.Click, _
    FolderWatchToolStripMenuItem.Click, _
    RefreshFileListToolStripMenuItem1.Click, _
    RefreshFileListToolStripMenuItem.Click, _
    OpenExplorerToolStripMenuItem1.Click, _
    OpenExplorerToolStripMenuItem.Click, _
    OnlyShowPlotFilesToolStripMenuItem.Click, _
    OnlyShowPlotFilesToolStripMenuItem1.Click, _
    DeleteFileList.Click, _
    DeleteFileList1.Click, _
    DeleteFilesFromList.Click, _
    DeleteFilesFromList1.Click, _
    OpenFileInNewWindowToolStripMenuItem.Click, _
    OpenFileInPlotViewer21ToolStripMenuItem.Click, _
    OpenFileInPlotViewer22ToolStripMenuItem.Click, _
    OpenFileInPlotViewer23ToolStripMenuItem.Click

        Dim MenuItem As ToolStripMenuItem

        MenuItem = sender

        ' The number passed selects viewer tab 1, 2 or 3 directly, so the radio buttons inside
        ' PlotViewer_LoadFile are not consulted.
        If MenuItem Is OpenFileInPlotViewer21ToolStripMenuItem Then
            PlotViewer_LoadFile(AxScviewerCurrentFile, 1)
        End If
        If MenuItem Is OpenFileInPlotViewer22ToolStripMenuItem Then
            PlotViewer_LoadFile(AxScviewerCurrentFile, 2)
        End If
        If MenuItem Is OpenFileInPlotViewer23ToolStripMenuItem Then
            PlotViewer_LoadFile(AxScviewerCurrentFile, 3)
        End If

        ' Starts a second instance of this executable with the current file path as its
        ' command-line argument.
        If MenuItem Is OpenFileInNewWindowToolStripMenuItem Then
            Process.Start(Application.ExecutablePath, AxScviewerCurrentFile)
        End If

        ' The clicked item's Checked state decides the new value for both twins and the saved
        ' setting, keeping them in step; the list is then refilled and the tabs re-evaluated so
        ' the filter applies at once.
        If MenuItem Is OnlyShowPlotFilesToolStripMenuItem Or MenuItem Is OnlyShowPlotFilesToolStripMenuItem1 Then
            If MenuItem.Checked Then
                OnlyShowPlotFilesToolStripMenuItem.Checked = False
                OnlyShowPlotFilesToolStripMenuItem1.Checked = False
                My.Settings.OnlyShowPlotFiles = False
            Else
                OnlyShowPlotFilesToolStripMenuItem.Checked = True
                OnlyShowPlotFilesToolStripMenuItem1.Checked = True
                My.Settings.OnlyShowPlotFiles = True
            End If
            ListView1_Fill()
            TabSwitcher()
        End If

        If MenuItem Is RefreshFileListToolStripMenuItem Or MenuItem Is RefreshFileListToolStripMenuItem1 Then 'Dateiliste aktualisieren
            ListView1_Fill()
        End If

        If MenuItem Is OpenExplorerToolStripMenuItem Or MenuItem Is OpenExplorerToolStripMenuItem1 Then 'Verzeichnis öffnen
            TabControl1.SelectedIndex = 0
            ' Tab 0 is shown first, then Button1's text is handed to the shell as a folder path.
            Process.Start(Button1.Text)
        End If

        If MenuItem Is DeleteFileList Or MenuItem Is DeleteFileList1 Then 'Dateiliste löschen
            If ListView1.Items.Count > 0 Then
                TabControl1.SelectedIndex = 0
                ' Asks only when the list has items; on Yes, ListView1_PrepareDragAndDrop runs and
                ' the saved drag-and-drop list file in SaveDir is deleted if present.
                If MsgBox(My.Resources.strDRAGANDDROP & ":" & vbCrLf & My.Resources.strDELETEFILELIST & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Yes Then
                    ListView1_PrepareDragAndDrop()
                    If File.Exists(SaveDir & "\draganddrop_filelist.xml") Then
                        File.Delete(SaveDir & "\draganddrop_filelist.xml")
                    End If
                End If
            End If
        End If

        If MenuItem Is DeleteFilesFromList Or MenuItem Is DeleteFilesFromList1 Then 'Dateien aus Liste entfernen
            If ListView1.Items.Count > 0 Then
                TabControl1.SelectedIndex = 0
                If MsgBox(My.Resources.strDRAGANDDROP & ":" & vbCrLf & My.Resources.strDELETEFILESFROMLIST & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Yes Then
Restart:
                    ' Removing an item shifts the indexes, so after each removal the scan restarts
                    ' at index 0, and it ends only after a full pass finds nothing selected. With
                    ' A, B(selected), C, D(selected), the first pass removes B, the second removes
                    ' D and the third finds none.
                    For dNr = 0 To ListView1.Items.Count - 1
                        If ListView1.Items.Item(dNr).Selected Then
                            ListView1.Items.Item(dNr).Remove()
                            ListView1.Refresh()
                            GoTo Restart
                        End If
                    Next
                    ' Both count labels and the per-type counters are refreshed once, after all
                    ' removals.
                    Label12.Text = ListView1.Items.Count
                    Label20.Text = ListView1.Items.Count
                    DateienZaehlenPM()
                    DateienZaehlenPC()
                    ' An emptied list resets the file display and deletes the saved list file;
                    ' otherwise the first item is selected and at once deselected, leaving nothing
                    ' selected.
                    If ListView1.Items.Count < 1 Then
                        NoFileSelected()
                        Label28.Text = My.Resources.strFILE & ":"
                        If File.Exists(SaveDir & "\draganddrop_filelist.xml") Then
                            File.Delete(SaveDir & "\draganddrop_filelist.xml")
                        End If
                    Else
                        ListView1.Items.Item(0).Selected = True
                        ListView1.Items.Item(0).Selected = False
                    End If
                    ListView1.Focus()
                End If
            End If
        End If

        If MenuItem Is ExitToolStripMenuItem Then 'Beenden
            Me.Close()
        End If

        If MenuItem Is OptionsToolStripMenuItem Then 'Optionen
            ' The options dialog is modal, so the handler continues only after it closes.
            Dim FO As New FormOptionen
            FO.ShowDialog()
            FO = Nothing
        End If

        If MenuItem Is FolderWatchToolStripMenuItem Then 'FolderWatch
            ' A registered copy with UserOtherInfo opens FolderWatch directly. A registered copy
            ' without it shows the notice and the registration dialog with CheckBox1 forced on and
            ' locked, then rereads the user name, appends UserOtherInfo to the title if it is now
            ' set, and re-evaluates the tabs. An unregistered copy shows the notice and still
            ' opens FolderWatch.
            If sevLock_IsRegistered() <> 0 Then
                If sevLock_GetUserData(eUserData.UserOtherInfo) <> Nothing Then
                    LoadFolderWatch()
                Else
                    MsgBox(My.Resources.strFOLDERWATCH & " " & My.Resources.strISONLYAVAILABLEIN & " evdeRen PlotManager MAX!", MsgBoxStyle.Information, Me.Text)
                    Dim FR As New FormRegistrieren
                    FR.CheckBox1.Checked = True
                    FR.CheckBox1.Enabled = False
                    FR.ShowDialog()
                    FR = Nothing
                    USERNAME = sevLock_GetUserData(eUserData.UserName)
                    If sevLock_GetUserData(eUserData.UserOtherInfo) <> Nothing Then Me.Text = Me.Text & " " & sevLock_GetUserData(eUserData.UserOtherInfo)
                    TabSwitcher()
                End If
            Else
                MsgBox(My.Resources.strFOLDERWATCH & " " & My.Resources.strISONLYAVAILABLEIN & " evdeRen PlotManager MAX!", MsgBoxStyle.Information, Me.Text)
                LoadFolderWatch()
            End If
        End If

        If MenuItem Is HelpToolStripMenuItem Then 'Handbuch
            Dim PlotManagerHelp As String
            ' UI cultures whose name starts with de-, such as de-DE or de-AT, get the German help
            ' file and all others the English one. The file is expected beside the executable, and
            ' any failure to start it is reported as file not found.
            If System.Globalization.CultureInfo.CurrentUICulture.Name.StartsWith("de-") Then
                PlotManagerHelp = "evdeRen.PlotManager.de.chm"
            Else
                PlotManagerHelp = "evdeRen.PlotManager.en.chm"
            End If
            Try
                Process.Start(My.Application.Info.DirectoryPath & "\" & PlotManagerHelp)
            Catch
                MsgBox(My.Resources.strFILENOTFOUND & ": '" & PlotManagerHelp & "'!", MsgBoxStyle.Exclamation, Me.Text)
            End Try
        End If

        If MenuItem Is HomepageToolStripMenuItem Then 'Homepage
            ' The same de- culture test picks the German or English start page under a host built
            ' from the lowercased ProgName.
            If System.Globalization.CultureInfo.CurrentUICulture.Name.StartsWith("de-") Then
                Process.Start("http://www." & LCase(ProgName) & ".example/index.php")
            Else
                Process.Start("http://www." & LCase(ProgName) & ".example/index_en.php")
            End If
        End If

        If MenuItem Is SupportToolStripMenuItem Then 'Anfrage an Support senden
            ' The subject carries the program version. The body carries the OS version, the viewer
            ' version and, after an encoded line break (%0D%0A), the registered user name.
            Process.Start("mailto:info@plotmanager.example?subject=" & My.Resources.strSUPPORTREQUEST & " evdeRen PlotManager " & Version & "&body=" & System.Environment.OSVersion.ToString & ", Viewer " & ViewerVersion & "%0D%0A" & My.Resources.strREGISTEREDTO & ": " & USERNAME)
        End If

        If MenuItem Is UpdateToolStripMenuItem Then 'Update prüfen
            Cursor = Cursors.WaitCursor
            ' The wait cursor covers the blocking download. A result of 1 means up to date and 2
            ' means the check failed. 0 means a newer version exists and falls to the Else branch,
            ' which shows the sVersion that this call just set.
            Dim Result As Integer = isCurrentVersion()
            Cursor = Cursors.Default
            If Result = 1 Then
                MsgBox(My.Resources.strUPDATEOK & "!", MsgBoxStyle.Information, Me.Text)
            ElseIf Result = 2 Then
                MsgBox(My.Resources.strUPDATEFAILED & "!", MsgBoxStyle.Exclamation, Me.Text)
            Else
                ' OK opens the localized start page; Cancel closes the message without further
                ' action.
                Dim msg As Object = MsgBox("evdeRen PlotManager " & Version & vbCrLf & vbCrLf & My.Resources.strNEWVERSION & "!" & vbCrLf & vbCrLf & "Version: " & sVersion & vbCrLf & vbCrLf & My.Resources.strOPENHOMEPAGE & "?", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Me.Text)
                Select Case msg
                    Case MsgBoxResult.Ok
                        If System.Globalization.CultureInfo.CurrentUICulture.Name.StartsWith("de-") Then
                            Process.Start("http://www." & LCase(ProgName) & ".example/index.php")
                        Else
                            Process.Start("http://www." & LCase(ProgName) & ".example/index_en.php")
                        End If
                    Case MsgBoxResult.Cancel
                End Select
            End If
        End If

        If MenuItem Is InfoToolStripMenuItem Then 'Info
            Dim Company As String = Nothing
            ' The license line is added only for registered copies: the company license when
            ' UserOtherInfo is set, the single license otherwise. Unregistered copies show just
            ' the user name.
            If sevLock_IsRegistered() <> 0 Then
                If sevLock_GetUserData(eUserData.UserOtherInfo) <> Nothing Then
                    Company = vbCrLf & vbCrLf & My.Resources.strLICENSETYPE & ": " & My.Resources.strCOMPANYLICENSE
                Else
                    Company = vbCrLf & vbCrLf & My.Resources.strLICENSETYPE & ": " & My.Resources.strSINGLELICENSE
                End If
            End If
            MsgBox("evdeRen PlotManager " & Version & vbCrLf & vbCrLf & System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).LegalCopyright & " se-eb" & vbCrLf & "Softwareentwicklung Erika Beispiel" & vbCrLf & vbCrLf & My.Resources.strREGISTEREDTO & ":" & vbCrLf & USERNAME & Company, MsgBoxStyle.Information, Me.Text)
        End If

    End Sub

    ''' <summary>
    ''' Returns 1 when the published version is not newer than Me.Version, 0 when it is newer, and 2
    ''' when the download, parsing or length check fails.
    ''' </summary>
    Public Function isCurrentVersion() As Integer
        Try
            ' The version file is downloaded into SaveDir, its first line is kept in the shared
            ' sVersion field, and the temporary file is deleted before parsing.
            Dim sTemp As String = SaveDir & "\update.ver"
            My.Computer.Network.DownloadFile("http://www." & LCase(ProgName) & ".example/downloads/evderen_" & LCase(ProgName) & ".version", sTemp)
            Dim myStreamReader As StreamReader = New StreamReader(sTemp)
            sVersion = myStreamReader.ReadLine
            myStreamReader.Close()
            System.IO.File.Delete(sTemp)

            ' Each part after the first is padded to two digits, then the first three parts are
            ' joined and converted to an integer. For example, 2.5.10 becomes 2, 05, 10 and then
            ' 20510, while 2.10.3 becomes 21003. Text with fewer than three parts fails on
            ' aVersion(2) and ends in Catch with 2.
            Dim aVersion As Object = Split(sVersion, ".")
            Dim aiVersion As Integer
            Dim i As Integer
            For i = 1 To UBound(aVersion)
                If aVersion(i).ToString.Length = 1 Then aVersion(i) = "0" & aVersion(i)
            Next
            aiVersion = aVersion(0) & aVersion(1) & aVersion(2)

            ' The running version is normalized the same way, so the two integers are directly
            ' comparable.
            Dim aMyVersion As Object = Split(Me.Version, ".")
            Dim aiMyVersion As Integer
            For i = 1 To UBound(aMyVersion)
                If aMyVersion(i).ToString.Length = 1 Then aMyVersion(i) = "0" & aMyVersion(i)
            Next
            aiMyVersion = aMyVersion(0) & aMyVersion(1) & aMyVersion(2)

            ' An equal or older published version counts as current.
            If aiVersion <= aiMyVersion Then
                isCurrentVersion = 1
            Else
                isCurrentVersion = 0
            End If
            ' This check runs after the comparison, so an empty first line or one longer than 10
            ' characters replaces any earlier result with 2.
            If Len(sVersion) > 10 Or Len(sVersion) = 0 Then isCurrentVersion = 2
        Catch
            isCurrentVersion = 2
        End Try
    End Function

    ''' <summary>
    ''' Rotates only when the rotated extent is taller than wide and auto rotation is enabled,
    ''' choosing 90 or 270 degrees by PVR_90. Wide or square pages and a disabled setting leave
    ''' Rotation unchanged.
    ''' </summary>
    Private Sub AutoRotation()
        Dim Width, Height As Integer
        ' Width and Height receive the extent from whichever control Viewer currently refers to.
        Viewer.GetRotatedFileExtent(Width, Height)

        If Height > Width Then
            If My.Settings.PVR_AutoRotation Then
                If My.Settings.PVR_90 Then
                    Viewer.Rotation = 90
                Else
                    Viewer.Rotation = 270
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the FolderWatch dialog modally and sets the main form visible once it closes.
    ''' </summary>
    Private Sub LoadFolderWatch()
        Dim f As New FormFolderWatch
        f.ShowDialog()
        f = Nothing
        Me.Visible = True
    End Sub

    'PlotViewer laden und Tabs setzen
    Private Sub PlotViewer_LoadFile(ByVal PlotFile As String, ByVal SelTab As Integer)
        ' For a missing file, a message is shown and the first list entry whose text equals the
        ' full path is removed. Either way the method exits before loading and before TabSwitcher.
        If File.Exists(PlotFile) = False Then
            MsgBox(My.Resources.strFILENOTFOUND & ": '" & PlotFile & "'!", MsgBoxStyle.Exclamation, Me.Text)
            For i = 0 To ListView1.Items.Count - 1
                If ListView1.Items.Item(i).Text = PlotFile Then
                    ListView1.Items.Item(i).Remove()
                    Exit Sub
                End If
            Next
            Exit Sub
        End If

        ' Files failing CheckIfPlotFile skip loading but still reach TabSwitcher at the end.
        If CheckIfPlotFile(PlotFile) Then

            ' SelTab 1 to 3 picks the control and tab directly. Any other value follows the radio
            ' buttons, and if none is checked, Viewer and the selected tab stay as they were.
            Select Case SelTab
                Case 3
                    Viewer = AxScviewer23
                    TabControl1.SelectedIndex = 3
                Case 2
                    Viewer = AxScviewer22
                    TabControl1.SelectedIndex = 2
                Case 1
                    Viewer = AxScviewer21
                    TabControl1.SelectedIndex = 1
                Case Else 'keine Einstellung, per Radiobutton aufrufen
                    If RadioButton9.Checked Then
                        Viewer = AxScviewer21
                        TabControl1.SelectedIndex = 1
                    End If
                    If RadioButton10.Checked Then
                        Viewer = AxScviewer22
                        TabControl1.SelectedIndex = 2
                    End If
                    If RadioButton11.Checked Then
                        Viewer = AxScviewer23
                        TabControl1.SelectedIndex = 3
                    End If

            End Select

            'Standard-Dateipfade festlegen
            My.Settings.FD_PV_OpenPlotFile = PlotFile.Substring(0, PlotFile.LastIndexOfAny("\/"))
            ' The folder part, cut at the last backslash or slash, becomes the default for the
            ' open, compare and export dialogs; for C:\plots\a.plt that is C:\plots.
            My.Settings.FD_PV_OpenCompareFile = My.Settings.FD_PV_OpenPlotFile
            My.Settings.FD_PV_ExportPlotFile = My.Settings.FD_PV_OpenPlotFile

            'ToolStripProgressBar anzeigen
            ToolStripProgressBar1.Value = 0
            ' The progress bar spans 0 to 100 and is visible only while loading; it is hidden
            ' again after the pen settings.
            ToolStripProgressBar1.Minimum = 0
            ToolStripProgressBar1.Maximum = 100
            ToolStripProgressBar1.Visible = True

            Viewer_RESET()

            'Datei laden
            Viewer.LoadFile(PlotFile)

            ' AutoRotation reads the loaded file's extent, so it must follow LoadFile. The
            ' fit-to-window zoom comes after it, so the fit uses the rotated page.
            AutoRotation()

            'Datei auf Fenster anpassen
            Viewer.SetZoomType(SCVIEWERLib.enumZoomType.enumZoomNorm)

            'Verwendete Datei erfassen
            PlotViewerPathName(TabControl1.SelectedIndex) = PlotFile.Substring(0, PlotFile.LastIndexOfAny("\/"))
            ' Folder and name are stored under the selected tab index, so each viewer tab keeps
            ' its own pair; for C:\plots\a.plt the tab text ends with the tab number and a.plt.
            PlotViewerFileName(TabControl1.SelectedIndex) = PlotFile.Substring(PlotFile.LastIndexOfAny("\/") + 1)

            'Tabtexte anpassen
            TabControl1.SelectedTab.Text = My.Resources.strPLOTVIEWER & " " & TabControl1.SelectedIndex & ": " & PlotViewerFileName(TabControl1.SelectedIndex)

            'Speziellen Stift anwenden
            Viewer.UsePenTable = My.Settings.PersonalPenSettings
            ' With the personal pen setting on, the pen table is applied only if CheckPenSetFile
            ' succeeds; with it off, pens 0 through 255 are all set back to normal.
            If Viewer.UsePenTable Then
                If CheckPenSetFile() Then UsePenTable()
            Else
                'Nur relevant, wenn beim letzten UsePenTable-Aufruf UsePenTable eingestellt war.
                For dNr As Integer = 0 To 255
                    Viewer.SetPenState(dNr, SCVIEWERLib.SCPenState.SCPS_NORMAL)
                Next
            End If

            'ToolStripProgressBar ausblenden
            ToolStripProgressBar1.Visible = False
        End If

        'Tabs umstellen
        TabSwitcher()
    End Sub

    'Seiten durchblättern
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' The combo box index is used directly as the page number. The new page then gets the same
        ' rotation and fit-to-window steps as a freshly loaded file.
        Viewer.CurrentPage = ToolStripComboBox1.SelectedIndex
        AutoRotation()
        Viewer.SetZoomType(SCVIEWERLib.enumZoomType.enumZoomNorm)
    End Sub

    ''' <summary>
    ''' Each checked radio button among the three triggers a load into its own tab with an explicit
    ''' number, bypassing the radio test inside PlotViewer_LoadFile.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If RadioButton9.Checked Then
            PlotViewer_LoadFile(AxScviewerCurrentFile, 1)
        End If

        If RadioButton10.Checked Then
            PlotViewer_LoadFile(AxScviewerCurrentFile, 2)
        End If

        If RadioButton11.Checked Then
            PlotViewer_LoadFile(AxScviewerCurrentFile, 3)
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ListView1_Selector(2)
    End Sub

End Class
