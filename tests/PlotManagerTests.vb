''' <summary>Plot Manager output (Button4: raw copy, print, system command, output record) and the Plot Converter (Button7).</summary>
Public Class PlotManagerTests
    ''' <summary>Starts the main window on a fresh plot folder, the Plot Manager (1) or Converter (2) tab, printer Plotter; returns the folder.</summary>
    Private Shared Function Open(ByRef f As norvoRia.Form1, tab As Integer) As String
        f = Start()
        f.TabControl2.SelectedIndex = tab
        Dim d = PlotFolder()
        ListFolder(f, d)
        ' Tests that print compare new spool jobs, so a printer must be chosen. ComboBox1 is
        ' picked by its item text; OutputNeedsFilesAndAnInstalledPrinter later sets SelectedIndex
        ' to -1 to leave none chosen.
        f.ComboBox1.SelectedItem = "Plotter"
        Return d
    End Function

    Private Shared Function Row(f As norvoRia.Form1, name As String) As ListViewItem
        ' Single throws when no row, or more than one row, has this text, so a wrong file name
        ' fails the test at once instead of acting on some other row.
        Return f.ListView1.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = name)
    End Function

    ''' <summary>Gives a row its copies as a user does: select it, set the up-down.</summary>
    Private Shared Sub Copies(f As norvoRia.Form1, name As String, n As Integer)
        ' With the selection cleared first, only this row is selected when NumericUpDown2 changes.
        f.ListView1.SelectedItems.Clear()
        Row(f, name).Selected = True
        f.NumericUpDown2.Value = n
    End Sub

    Private Shared Function Completed(title As String) As String
        ' Completed(strPLOTMANAGER) gives strPLOTMANAGER & ": " & strCOMPLETED & "!", the exact
        ' last message a finished run is expected to leave.
        Return title & ": " & norvoRia.My.Resources.strCOMPLETED & "!"
    End Function

    <Fact> Public Sub CopyModeSendsRawCopiesAndWritesTheOutputRecord()
        norvoRia.My.Settings.PMO_AlternativeCommand = False
        norvoRia.My.Settings.PMO_CreateOutputRecord = True
        Dim f As norvoRia.Form1 = Nothing
        Dim d = Open(f, 1)
        ' Copy mode; the output record later names it as strOUTPUTMODE: strCOPY.
        f.RadioButton2.Checked = True
        Copies(f, "a.plt", 2)
        Copies(f, "b.plt", 1)
        ' Label16 totals the copies of all rows: 2 for a.plt plus 1 for b.plt gives "3".
        Assert.Equal("3", f.Label16.Text)
        ' The spool is listed before the click so that Except leaves only the jobs this click
        ' produced.
        Dim before = Spool()
        f.Button4.PerformClick()
        ' The record setting is switched off straight after the click, before any assert can fail,
        ' so it does not carry into later tests.
        norvoRia.My.Settings.PMO_CreateOutputRecord = False
        ' In copy mode each job must equal a plot file byte for byte: two jobs match a.plt and one
        ' matches b.plt.
        Dim jobs = Spool().Except(before).Select(Function(x) File.ReadAllBytes(x)).ToList()
        Assert.Equal(2, jobs.Where(Function(j) j.SequenceEqual(File.ReadAllBytes(Path.Combine(d, "a.plt")))).Count())
        Assert.Equal(1, jobs.Where(Function(j) j.SequenceEqual(File.ReadAllBytes(Path.Combine(d, "b.plt")))).Count())
        Assert.Equal(Completed(norvoRia.My.Resources.strPLOTMANAGER), LastMessage())
        Assert.Equal("0", f.Label16.Text)
        ' After output, the total and each row's copies column (SubItems(3)) are back at 0.
        Assert.Equal("0", Row(f, "a.plt").SubItems(3).Text)
        ' Earlier runs may have left other records in this folder under My Documents, so the .html
        ' file with the newest write time is taken as this run's record.
        Dim record = New DirectoryInfo(Path.Combine(FileIO.SpecialDirectories.MyDocuments, "evdeRen PlotManager")).GetFiles("*.html").OrderBy(Function(x) x.LastWriteTime).Last()
        Dim html = File.ReadAllText(record.FullName)
        Assert.Contains(norvoRia.My.Resources.strPLOTTER & ": Plotter<", html)
        Assert.Contains(norvoRia.My.Resources.strOUTPUTMODE & ": " & norvoRia.My.Resources.strCOPY & "<", html)
        Assert.Contains("<td class=field_l>a.plt</td><td class=field_r><div align=right>1/2</div></td><td class=field_r>420 x 297</td><td class=field_r>100 x 50</td><td class=field_r>" & norvoRia.My.Resources.strLANDSCAPE & "</td><td class=field_r><div align=right>0.01</div></td><td class=field_r><div align=right>2</div></td></tr>", html)
        Assert.Contains("<td class=field_l>a.plt</td><td class=field_r><div align=right>2/2</div></td><td class=field_r>420 x 297</td><td class=field_r>50 x 200</td><td class=field_r>" & norvoRia.My.Resources.strPORTRAIT & "</td>", html)
        ' b.plt has no paper size, so its paper cell holds strNOTDEFINED in red.
        Assert.Contains("<td class=field_l>b.plt</td><td class=field_r><div align=right>1/1</div></td><td class=field_r><font color=""#FF0000"">" & norvoRia.My.Resources.strNOTDEFINED & "</font></td><td class=field_r>50 x 100</td>", html)
        ' The last totals cell, 5, matches 2 copies of the two-page a.plt plus 1 copy of b.plt.
        Assert.Contains("<div align=right>0.04</div></td>" & vbLf & "<td class=head_r><div align=right>5</div></td></tr>", html)
        Assert.Contains(record.FullName, Opened(record.FullName))
    End Sub

    <Fact> Public Sub PrintModePrintsEveryPageThroughTheViewer()
        Dim f As norvoRia.Form1 = Nothing
        Open(f, 1)
        f.RadioButton1.Checked = True
        f.RadioButton12.Checked = True
        Copies(f, "a.plt", 1)
        Copies(f, "c.plt", 1)
        Dim before = Spool()
        f.Button4.PerformClick()
        Dim jobs = Spool().Except(before).Select(Function(x) File.ReadAllText(x)).ToList()
        ' a.plt has two pages and one copy, giving two jobs; c.plt adds none, because it is
        ' rejected as not a plot file.
        Assert.Equal(2, jobs.Count)
        Assert.All(jobs, Sub(j) Assert.StartsWith("%!PS", j))
        ' The rejection message ends with the quoted file name.
        Assert.Contains(Messages, Function(m) m.StartsWith(norvoRia.My.Resources.strNOPLOTFILE & "!") AndAlso m.EndsWith("c.plt'"))
        Assert.Equal(Completed(norvoRia.My.Resources.strPLOTMANAGER), LastMessage())
    End Sub

    <Fact> Public Sub AlternativeCommandRunsThroughCmd()
        norvoRia.My.Settings.PMO_AlternativeCommand = True
        norvoRia.My.Settings.PMO_PrefixT = "cp"
        Dim f As norvoRia.Form1 = Nothing
        Dim d = Open(f, 1)
        ' The suffix is an absolute path in the fresh plot folder, so the command writes
        ' b-copy.plt next to b.plt.
        norvoRia.My.Settings.PMO_Suffix3S = True
        norvoRia.My.Settings.PMO_Suffix3T = d & "\b-copy.plt"
        f.RadioButton2.Checked = True
        Copies(f, "b.plt", 1)
        Dim before = Spool()
        f.Button4.PerformClick()
        ' These settings are reset before the asserts, so a failing assert cannot leave them on
        ' for later tests.
        norvoRia.My.Settings.PMO_AlternativeCommand = False
        norvoRia.My.Settings.PMO_Suffix3S = False
        ' The command runs outside the form and may finish after the click returns, so the test
        ' waits for the copy to appear.
        Assert.True(WaitFor(Function() File.Exists(Path.Combine(d, "b-copy.plt"))))
        Assert.Equal(File.ReadAllBytes(Path.Combine(d, "b.plt")), File.ReadAllBytes(Path.Combine(d, "b-copy.plt")))
        ' With the alternative command on, nothing goes to the spool.
        Assert.Empty(Spool().Except(before))
    End Sub

    <Fact> Public Sub OutputNeedsFilesAndAnInstalledPrinter()
        Dim f As norvoRia.Form1 = Nothing
        Open(f, 1)
        f.Button4.PerformClick()
        ' When no row has copies, the run stops with strNOFILESSELECTED before the printer is
        ' checked.
        Assert.Equal(norvoRia.My.Resources.strPLOTMANAGER & ": " & norvoRia.My.Resources.strNOFILESSELECTED & "!", LastMessage())
        Copies(f, "a.plt", 1)
        f.ComboBox1.SelectedIndex = -1
        f.Button4.PerformClick()
        Assert.Equal(norvoRia.My.Resources.strPRINTERNOTFOUND & "!", LastMessage())
        ' Nothing was output, so the total still reads 1.
        Assert.Equal("1", f.Label16.Text)
    End Sub

    <Fact> Public Sub ConverterExportsCheckedFilesWithTheOptions()
        norvoRia.My.Settings.PersonalPenSettings = False
        Dim f As norvoRia.Form1 = Nothing
        Dim d = Open(f, 2)
        f.ComboBox2.SelectedIndex = 10
        ' The expected file pairs 50 here with "Scale: 0.5" and 90 below with "Rotation: 90".
        f.NumericUpDown5.Value = 50
        f.NumericUpDown6.Value = 90
        f.RadioButton8.Checked = True
        f.ComboBox3.SelectedIndex = 0
        f.ComboBox4.SelectedIndex = 1
        f.CheckBox4.Checked = True
        f.CheckBox5.Checked = True
        Row(f, "a.plt").Checked = True
        ' Label22 counts the checked rows.
        Assert.Equal("1", f.Label22.Text)
        ' A prompt during conversion is answered in advance; an unanswered dialog would block
        ' until the runner's watchdog ends the run.
        Answer("No")
        f.Button7.PerformClick()
        ' Skip(1) drops the file's first line. The pages match the plot: page 1 is 2000 x 4000
        ' with 5 segments, and page 2 is 8000 x 2000 with 2.
        Assert.Equal({"Format: pdf", "Scale: 0.5", "Color depth: 8", "Resolution: 150", "PDF variant: PDF/A-1b", "Rotation: 90", "Color mode: monochrome", "Pen table: off",
                      "Page 1: 2000 x 4000, 5 line segments", "Page 2: 8000 x 2000, 2 line segments"}, File.ReadAllLines(Path.Combine(d, "pdfa-1b", "a.pdf")).Skip(1))
        ' A converted row is unchecked, and the count drops to 0.
        Assert.False(Row(f, "a.plt").Checked)
        Assert.Equal("0", f.Label22.Text)
        Assert.Equal(Completed(norvoRia.My.Resources.strPLOTCONVERTER), LastMessage())
        Assert.Contains(d & "/pdfa-1b", Opened(d & "/pdfa-1b"))
    End Sub

    <Fact> Public Sub ConverterAsksBeforeOverwritingAndReportsBadFiles()
        Dim f As norvoRia.Form1 = Nothing
        Dim d = Open(f, 2)
        f.Button7.PerformClick()
        Assert.Equal(norvoRia.My.Resources.strPLOTCONVERTER & ": " & norvoRia.My.Resources.strNOFILESSELECTED & "!", LastMessage())
        ' Index 9 writes a.pdf into the plot folder itself, where an old a.pdf is placed below.
        f.ComboBox2.SelectedIndex = 9
        f.CheckBox4.Checked = False
        f.CheckBox5.Checked = False
        File.WriteAllText(Path.Combine(d, "a.pdf"), "old")
        For Each r As ListViewItem In f.ListView1.Items
            ' The single-line If runs both statements only for rows other than b.plt. The answers
            ' are queued in row order: "No" for a.plt and "OK" for the others. The final "Yes"
            ' follows after them.
            If r.Text <> "b.plt" Then r.Checked = True : Answer(If(r.Text = "a.plt", "No", "OK"))
        Next
        Answer("Yes")
        f.Button7.PerformClick()
        ' "No" to the overwrite question keeps the old file.
        Assert.Equal("old", File.ReadAllText(Path.Combine(d, "a.pdf")))
        Assert.Contains(Messages, Function(m) m.StartsWith(norvoRia.My.Resources.strFILEALREADYEXISTS))
        Assert.Contains(Messages, Function(m) m.StartsWith(norvoRia.My.Resources.strNOPLOTFILE & "!"))
        ' Declining the overwrite is not reported as a file that could not be created.
        Assert.DoesNotContain(Messages, Function(m) m.Contains(norvoRia.My.Resources.strCOULDNOTBECREATED))
        File.Delete(Path.Combine(d, "b.plt"))
        Row(f, "b.plt").Checked = True
        f.Button7.PerformClick()
        ' A checked row whose file has gone gives strFILENOTFOUND with the full path, and the row
        ' is dropped from the list.
        Assert.Equal(norvoRia.My.Resources.strFILENOTFOUND & ": '" & d & "\b.plt'!", LastMessage())
        Assert.DoesNotContain("b.plt", f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
    End Sub
End Class
