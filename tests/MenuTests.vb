''' <summary>FolderWatch, registration, help, homepage, support, update, info, the unexpected-error handler and exit.</summary>
Public Class MenuTests
    ''' <summary>
    ''' Tests that write these settings take a snapshot with KeepSettings and restore it in Finally,
    ''' so values do not leak into other tests.
    ''' </summary>
    Private Shared ReadOnly S As norvoRia.My.MySettings = norvoRia.My.MySettings.Default

    ''' <summary>
    ''' Same folder as the list tests: favourites, drag-and-drop list and update file live there.
    ''' </summary>
    Private Shared Function SaveFile(name As String) As String
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "evdeRen PlotManager", name)
    End Function

    ''' <summary>
    ''' The watch prints each new plot file to the printer chosen on the main window and deletes it,
    ''' lists other files as unknown and leaves them, and no longer reacts once stopped.
    ''' </summary>
    <Fact> Public Sub FolderWatchPrintsNewPlotFilesAndLeavesOthers()
        Dim restore = KeepSettings()
        Try
            ' A first run: the printer is chosen in the Plot Manager tab, not yet saved.
            S.PM_PrinterName = ""
            Dim f = Start()
            f.ComboBox1.SelectedItem = "Plotter"
            Dim src As String = NewFolder(), watched As String = NewFolder()
            ' A random number inside each file makes its spool content unique, so jobs from
            ' earlier runs cannot match the comparison below.
            Dim id As Integer = New Random().Next(100000, 999999)
            File.WriteAllText(Path.Combine(src, "p1.plt"), "IN;SP1;PU0,0;PD" & id & ",0;")
            File.WriteAllText(Path.Combine(src, "p2.plt"), "IN;SP2;PU0,0;PD0," & id & ";")
            File.WriteAllText(Path.Combine(src, "note.txt"), "just a note " & id)
            ' Spool contents are read before and after; Except keeps only jobs that appeared
            ' during this test.
            Dim spool = Function() Harness.Spool().Select(Function(x) File.ReadAllText(x)).ToList()
            Dim before = spool()
            Dim state As String = Nothing, listed As String() = Nothing, afterStop As Integer
            ' Pumps messages so the dialog can handle file events while the test waits, and
            ' returns once n lines are listed or the given seconds are up.
            Dim wait = Sub(fw As norvoRia.FormFolderWatch, n As Integer, seconds As Integer)
                           Dim t As Date = Now.AddSeconds(seconds)
                           While fw.ListBox1.Items.Count < n AndAlso Now < t
                               Application.DoEvents()
                               Threading.Thread.Sleep(50)
                           End While
                       End Sub
            WithDialog(Sub(d)
                                        Dim fw = CType(d, norvoRia.FormFolderWatch)
                                        fw.FolderBrowserDialog1.SelectedPath = watched
                                        ' The folder dialog is answered from inside its own modal
                                        ' loop by clicking its private OK button, with
                                        ' SelectedPath set first.
                                        Inner(Sub(x) CType(Field(fw.FolderBrowserDialog1, "okButton"), Button).PerformClick())
                                        ' Button1 takes the chosen folder and Button2 starts the
                                        ' watch; while it runs the main window is hidden and
                                        ' Button2 reads Stop.
                                        fw.Button1.PerformClick()
                                        fw.Button2.PerformClick()
                                        state = String.Join("|", f.Visible, fw.Label1.Text = watched, fw.Button2.Text)
                                        For Each n In {"p1.plt", "note.txt", "p2.plt"}
                                            File.Copy(Path.Combine(src, n), Path.Combine(watched, n))
                                        Next
                                        wait(fw, 3, 15)
                                        listed = fw.ListBox1.Items.Cast(Of String).ToArray()
                                        ' After stopping, p3.plt is copied in and the two-second
                                        ' wait expects no fourth line: afterStop staying 3 shows
                                        ' the watch no longer reacts.
                                        fw.Button2.PerformClick()
                                        File.Copy(Path.Combine(src, "p1.plt"), Path.Combine(watched, "p3.plt"))
                                        wait(fw, 4, 2)
                                        afterStop = fw.ListBox1.Items.Count
                                        fw.Button3.PerformClick()
                                    End Sub, AddressOf f.FolderWatchToolStripMenuItem.PerformClick)
            ' The notice is still shown, yet the watch works as asserted below.
            Assert.Equal(norvoRia.My.Resources.strFOLDERWATCH & " " & norvoRia.My.Resources.strISONLYAVAILABLEIN & " evdeRen PlotManager MAX!", Messages.Last())
            Assert.Equal("False|True|" & norvoRia.My.Resources.strSTOP, state)
            Assert.True(f.Visible)
            ' The text up to the first triple space is cut off and the lines sorted, since only
            ' file name and result are compared and arrival order is not fixed.
            Assert.Equal({"note.txt   " & norvoRia.My.Resources.strUNKNOWNFILETYPE, "p1.plt   " & norvoRia.My.Resources.strFILEDELETED, "p2.plt   " & norvoRia.My.Resources.strFILEDELETED},
                         listed.Select(Function(l) l.Substring(l.IndexOf("   ") + 3)).OrderBy(Function(l) l).ToArray())
            ' Both plot files were deleted after printing; the text file and the file copied after
            ' stop remain.
            Assert.Equal({"note.txt", "p3.plt"}, Directory.GetFiles(watched).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x).ToArray())
            Assert.Equal(3, afterStop)
            Dim jobs = spool().Except(before).ToList()
            For Each n In {"p1.plt", "p2.plt"}
                ' Each plot file printed exactly once, and the text file not at all.
                Assert.Single(jobs, File.ReadAllText(Path.Combine(src, n)))
            Next
            Assert.DoesNotContain(File.ReadAllText(Path.Combine(src, "note.txt")), jobs)
        Finally
            restore()
        End Try
    End Sub

    <Fact> Public Sub RegistrationAttemptsRefusedAndEvaluationGoesOn()
        Answer("Yes")
        Dim f = Harness.Main
        ' OK with empty fields gives one message, with a made-up name and key another; Button2
        ' closes the dialog and the main window stays in evaluation mode.
        WithDialog(Sub(d)
                                    Dim r = CType(d, norvoRia.FormRegistrieren)
                                    r.Button1.PerformClick()
                                    r.TextBox1.Text = "Erika Muster"
                                    r.TextBox2.Text = "ABCD-1234-EFGH"
                                    r.Button1.PerformClick()
                                    r.Button2.PerformClick()
                                End Sub, AddressOf f.Show)
        Application.DoEvents()
        ' The first message is left out; only the two refusals are compared.
        Assert.Equal({norvoRia.My.Resources.strENTERNAMEKEY & "!", norvoRia.My.Resources.strKEYINVALID & "!"}, Messages.Skip(1))
        Assert.True(f.Visible)
        Assert.StartsWith("  " & norvoRia.My.Resources.strEVALUATION & " - " & norvoRia.My.Resources.strDAYSLEFT & ": ", f.ToolStripStatusLabel1.Text)
    End Sub

    <Fact> Public Sub HelpHomepageSupportAndInfo()
        Dim f = Start()
        f.HelpToolStripMenuItem.PerformClick()
        f.HomepageToolStripMenuItem.PerformClick()
        f.SupportToolStripMenuItem.PerformClick()
        Dim mail As String = "mailto:info@plotmanager.example?subject=" & norvoRia.My.Resources.strSUPPORTREQUEST & " evdeRen PlotManager 1.0.0&body="
        ' The support mail body carries the OS version, the viewer, and a registration line after
        ' an escaped line break %0D%0A.
        Dim log As String = Opened(mail & Environment.OSVersion.ToString() & ", Viewer ")
        Dim manual As String = Path.Combine(Path.GetDirectoryName(GetType(Harness).Assembly.Location), "evdeRen.PlotManager.en.chm")
        Assert.Contains(manual & vbLf, log)
        Assert.Contains("http://www.plotmanager.example/index_en.php" & vbLf, log)
        ' The registration line ends in a digit followed by the log's line break.
        Assert.Matches("%0D%0A" & norvoRia.My.Resources.strREGISTEREDTO & ": " & norvoRia.My.Resources.strEVALUATION & " - .*\d\n", log)
        f.InfoToolStripMenuItem.PerformClick()
        Dim copyright As String = Diagnostics.FileVersionInfo.GetVersionInfo(GetType(norvoRia.Form1).Assembly.Location).LegalCopyright
        Assert.StartsWith("evdeRen PlotManager 1.0.0" & vbCrLf & vbCrLf & copyright & " se-eb", LastMessage())
        Assert.Contains(vbCrLf & norvoRia.My.Resources.strEVALUATION & " - ", LastMessage())
        ' Without the manual the shell fails and the program says so.
        File.Move(manual, manual & ".gone")
        Try
            f.HelpToolStripMenuItem.PerformClick()
            Assert.Equal(norvoRia.My.Resources.strFILENOTFOUND & ": 'evdeRen.PlotManager.en.chm'!", LastMessage())
        Finally
            File.Move(manual & ".gone", manual)
        End Try
    End Sub

    <Fact> Public Sub UpdateCheckComparesPaddedVersionParts()
        ' The file named by UPDATE_VERSION_FILE holds the version the check reads; an equal
        ' version reports up to date, a newer one asks about opening the homepage, answered Cancel
        ' here.
        Dim versionFile As String = Environment.GetEnvironmentVariable("UPDATE_VERSION_FILE")
        Dim f = Start()
        Try
            f.UpdateToolStripMenuItem.PerformClick()
            Assert.Equal(norvoRia.My.Resources.strUPDATEOK & "!", LastMessage())
            ' 1.0.10 is 1.00.10, newer than 1.00.00 (unpadded it would read 1010).
            File.WriteAllText(versionFile, "1.0.10" & vbLf)
            Answer("Cancel")
            f.UpdateToolStripMenuItem.PerformClick()
            Assert.Equal("evdeRen PlotManager 1.0.0" & vbCrLf & vbCrLf & norvoRia.My.Resources.strNEWVERSION & "!" & vbCrLf & vbCrLf & "Version: 1.0.10" & vbCrLf & vbCrLf & norvoRia.My.Resources.strOPENHOMEPAGE & "?", LastMessage())
            ' Older, too few parts, not a number, longer than 10 characters.
            Dim results As New List(Of Integer)
            For Each v In {"0.99.99", "1.0", "1.0.x", "1.0.0.00000"}
                File.WriteAllText(versionFile, v & vbLf)
                ' isCurrentVersion gives 1 for the older version and 2 for each malformed one: two
                ' parts, a non-number part, or "1.0.0.00000" at 11 characters.
                results.Add(f.isCurrentVersion())
            Next
            Assert.Equal({1, 2, 2, 2}, results)
            ' The check leaves no update.ver in the save folder.
            Assert.False(File.Exists(SaveFile("update.ver")))
        Finally
            ' Restores the equal version so later checks report up to date.
            File.WriteAllText(versionFile, "1.0.0" & vbLf)
        End Try
    End Sub

    <Fact> Public Sub UnexpectedErrorShowsMessageAndSupportMail()
        Dim f = Start()
        ' An exception whose text names favorites.xml shows nothing and opens no mail; any other
        ' shows the error, opens a support mail, and the main window is not disposed.
        Application.OnThreadException(New Exception("cannot read favorites.xml"))
        ' The first message is skipped; nothing may follow it.
        Assert.Empty(Messages.Skip(1))
        Application.OnThreadException(New Exception("boom"))
        Assert.Contains(norvoRia.My.Resources.strUNEXPECTEDERROR & ": " & vbNewLine & "boom" & vbNewLine & vbNewLine & norvoRia.My.Resources.strCONTACTSUPPORT & "!", Messages)
        ' Uri.EscapeDataString turns the message's line break into %0D%0A, matching the separator
        ' appended after it.
        Dim mail As String = "mailto:support@plotmanager.example?subject=" & norvoRia.My.Resources.strSUPPORTREQUEST & " evdeRen PlotManager 1.0.0&body=" & Uri.EscapeDataString(norvoRia.My.Resources.strUNEXPECTEDERROR & ": " & vbNewLine & "boom") & "%0D%0A"
        Dim log As String = Opened(mail)
        Assert.Contains(mail & Environment.OSVersion.ToString() & ", Viewer ", log)
        Assert.DoesNotContain("favorites.xml", log)
        Assert.False(f.IsDisposed)
    End Sub

    <Fact> Public Sub ExitSavesFavouritesFileListTabsAndOptions()
        Dim restore = KeepSettings()
        Try
            ' Exit with Yes writes the favourites, the drag-and-drop list, the chosen tabs and the
            ' main window's options to files and settings.
            Dim d As String = PlotFolder()
            Dim f = Start()
            f.Button1.Text = d
            Answer("Yes")
            f.M41ToolStripMenuItem.PerformClick()
            ' Deleted right after adding, so the file existing after exit proves exit rewrote it.
            File.Delete(SaveFile("favorites.xml"))
            f.RadioButton15.Checked = True
            CallPrivate(f, "ListView1_DragDrop", f.ListView1, New DragEventArgs(New DataObject(DataFormats.FileDrop, {Path.Combine(d, "a.plt"), Path.Combine(d, "b.plt")}), 0, 0, 0, DragDropEffects.All, DragDropEffects.All))
            f.TabControl1.SelectedIndex = 2
            f.TabControl2.SelectedIndex = 1
            ' Set to "none" so the assert can see exit store the printer name from ComboBox1.
            S.PM_PrinterName = "none"
            f.RadioButton2.Checked = True
            f.RadioButton5.Checked = True
            f.NumericUpDown3.Value = 50
            f.CheckBox2.Checked = False
            f.ComboBox2.SelectedIndex = 2
            f.RadioButton7.Checked = True
            f.NumericUpDown5.Value = 70
            f.ComboBox4.SelectedIndex = 3
            Answer("Yes")
            f.ExitToolStripMenuItem.PerformClick()
            ' Lets the close finish before files and settings are read.
            Application.DoEvents()
            Assert.Equal({d}, Xml.Linq.XDocument.Load(SaveFile("favorites.xml")).Descendants("Folder").Select(Function(x) x.Value))
            Assert.Equal({"a.plt", "b.plt"}, Xml.Linq.XDocument.Load(SaveFile("draganddrop_filelist.xml")).Descendants("File").Select(Function(x) Path.GetFileName(x.Value)).OrderBy(Function(x) x))
            ' Tab indexes 2 and 1, list mode 1 after the drag-and-drop list was shown, and the
            ' printer from ComboBox1.
            Assert.Equal("2 1 1 " & f.ComboBox1.Text, String.Join(" ", S.TC1, S.TC2, S.ListViewMode, S.PM_PrinterName))
            Assert.Equal("False True True 50 False", String.Join(" ", S.PM_Print, S.PM_Copy, S.PM_Monochrome, S.PM_Scale, S.PM_CenterOnPage))
            Assert.Equal("2 True 70 3", String.Join(" ", S.PC_ExportFormat, S.PC_Grayscale, S.PC_Scale, S.PC_Resolution))
        Finally
            restore()
            ' Deleted so later tests start with no favourites and no saved list.
            File.Delete(SaveFile("favorites.xml"))
            File.Delete(SaveFile("draganddrop_filelist.xml"))
        End Try
    End Sub
End Class
