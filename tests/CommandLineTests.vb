''' <summary>The command-line converter, opening a file from the command line, and opening it in a new window (child processes).</summary>
Public Class CommandLineTests
    ''' <summary>Runs the program (Harness.Child) on the file, written with backslashes as the start script does, and the switches.</summary>
    Private Shared Function Run(file As String, switches As String, ParamArray env As String()) As String
        ' The quotes keep the path one argument; env is read as name, value pairs, so
        ' ("PM_ANSWERS", "No,No") sets one variable for the child.
        Return RunChild(ControlChars.Quote & file.Replace("/", "\") & ControlChars.Quote & " " & switches, env)
    End Function

    ''' <summary>The lines of an exported file after its first (the source path).</summary>
    Private Shared Function Lines(file As String) As String()
        Return IO.File.ReadAllLines(file).Skip(1).ToArray()
    End Function

    <Fact> Public Sub ConvertsToEachFormatWithTheSwitches()
        ' Paths keep their case; switches may be written in capitals; a name without an extension is kept whole.
        Dim d = Directory.CreateDirectory(Path.Combine(PlotFolder(), "Plots")).FullName
        ' The copy named a has no extension, yet the exports below are named a.pdf and a.png.
        File.Copy(Path.Combine(d, "..", "a.plt"), Path.Combine(d, "a"))
        File.WriteAllText(Path.Combine(d, "Pens.xml"), "<iPM_PersonalPenSettings><Version>1</Version></iPM_PersonalPenSettings>")
        ' /s(62.5) gives Scale 0.625, the percent over 100; with /n no plot converter message
        ' appears.
        Dim output = Run(Path.Combine(d, "a"), "/E(pdf, pdfa-1b,png) /s(62.5) /r(90) /b(8) /d(150) /P(""" & Path.Combine(d, "Pens.xml").Replace("/", "\") & """) /G /f /n")
        Assert.Contains("CLOSED=True", output)
        Assert.DoesNotContain(norvoRia.My.Resources.strPLOTCONVERTER, output)
        Dim common = {"Scale: 0.625", "Color depth: 8", "Resolution: 150"}
        ' Page 1's lines span 4000 by 2000 units in five segments and read 2000 x 4000, so /r(90)
        ' swaps width and height.
        Dim pages = {"Rotation: 90", "Color mode: grayscale", "Pen table: on", "Page 1: 2000 x 4000, 5 line segments", "Page 2: 8000 x 2000, 2 line segments"}
        Assert.Equal({"Format: pdf"}.Concat(common).Concat({"PDF variant: PDF"}).Concat(pages), Lines(Path.Combine(d, "pdf", "a.pdf")))
        Assert.Equal({"Format: pdf"}.Concat(common).Concat({"PDF variant: PDF/A-1b"}).Concat(pages), Lines(Path.Combine(d, "pdfa-1b", "a.pdf")))
        Assert.Equal({"Format: png"}.Concat(common).Concat(pages), Lines(Path.Combine(d, "png", "a.png")))
        ' With several formats each export goes to a subfolder named after its format, none beside
        ' the source.
        Assert.False(File.Exists(Path.Combine(d, "a.pdf")))
    End Sub

    <Fact> Public Sub ExistingOutputIsKeptOrOverwrittenAsAnsweredOrWithO()
        Dim d = PlotFolder()
        Dim pdf = Path.Combine(d, "a.pdf")
        File.WriteAllText(pdf, "old")
        ' The answers go to the message boxes in order; the second No leaves the existing file, so
        ' it still reads old.
        Dim output = Run(Path.Combine(d, "a.plt"), "/e(pdf) /n", "PM_ANSWERS", "No,No")
        Assert.Contains("MSG=" & norvoRia.My.Resources.strFILEALREADYEXISTS, output)
        Assert.DoesNotContain(norvoRia.My.Resources.strCOULDNOTBECREATED, output)
        Assert.Equal("old", File.ReadAllText(pdf))
        ' Without /n the run ends with the completed message, and Yes replaces the file with an
        ' export.
        output = Run(Path.Combine(d, "a.plt"), "/e(pdf)", "PM_ANSWERS", "No,Yes")
        Assert.Contains("MSG=" & norvoRia.My.Resources.strPLOTCONVERTER & ": " & norvoRia.My.Resources.strCOMPLETED, output)
        Assert.Equal("Format: pdf", Lines(pdf)(0))
        File.WriteAllText(pdf, "old")
        ' /o overwrites without asking.
        Assert.DoesNotContain(norvoRia.My.Resources.strFILEALREADYEXISTS, Run(Path.Combine(d, "a.plt"), "/e(pdf) /o /n"))
        Assert.Equal("Format: pdf", Lines(pdf)(0))
    End Sub

    <Fact> Public Sub CommandLineErrorsConvertNothing()
        Dim d = PlotFolder()
        ' Each set breaks one rule: an unknown format, scale 0, rotation 300, 16 bits, 100 dpi, a
        ' scale without /e, or a pen file that is absent.
        For Each switches In {"/e(pdf,doc)", "/e(pdf) /s(0)", "/e(pdf) /r(300)", "/e(pdf) /b(16)", "/e(pdf) /d(100)", "/s(50)", "/e(pdf) /p(" & d.Replace("/", "\") & "\none.xml)"}
            Dim output = Run(Path.Combine(d, "a.plt"), switches)
            Assert.Contains("MSG=" & norvoRia.My.Resources.strCOMMANDLINEERROR & "!", output)
            Assert.Contains("CLOSED=True", output)
            Assert.False(File.Exists(Path.Combine(d, "a.pdf")), switches)
        Next
    End Sub

    <Fact> Public Sub OpensTheFileInPlotViewer1()
        Dim d = PlotFolder()
        Dim output = Run(Path.Combine(d, "a.plt"), "")
        ' a.plt has one PG between line work, hence two pages; the folder list shows the file's
        ' folder.
        Assert.Contains("TAB=1|TITLE=" & norvoRia.My.Resources.strPLOTVIEWER & " 1: a.plt|FOLDER=" & d & "|PAGES=2|CLOSED=False", output)
        ' The message repeats the path as given, with backslashes; a text file gives the
        ' no-plot-file message instead.
        Assert.Contains("MSG=" & norvoRia.My.Resources.strFILENOTFOUND & ": '" & d.Replace("/", "\") & "\none.plt'!", Run(Path.Combine(d, "none.plt"), ""))
        Assert.Contains("MSG=" & norvoRia.My.Resources.strNOPLOTFILE & "!", Run(Path.Combine(d, "c.plt"), ""))
    End Sub

    <Fact> Public Sub OpenInNewWindowStartsASecondInstanceWithTheFile()
        Dim f = Start()
        Dim d = PlotFolder()
        SelectRow(f, d, "a.plt")
        For Each click As Action In {Sub() f.Button8.PerformClick(), Sub() f.OpenFileInNewWindowToolStripMenuItem.PerformClick()}
            Dim log = Path.Combine(NewFolder(), "child.log")
            ' Set only around the click, the variables reach the started process but keep this
            ' process's message handling from printing.
            Environment.SetEnvironmentVariable("PM_CHILD", "1")
            Environment.SetEnvironmentVariable("PM_CHILD_LOG", log)
            click()
            Environment.SetEnvironmentVariable("PM_CHILD", Nothing)
            Environment.SetEnvironmentVariable("PM_CHILD_LOG", Nothing)
            ' WaitFor polls for the second process's status line; a fresh log per click keeps the
            ' first log from passing the second check.
            Assert.True(WaitFor(Function() File.Exists(log) AndAlso File.ReadAllText(log).Contains("TAB=")))
            Assert.Contains("TAB=1|TITLE=" & norvoRia.My.Resources.strPLOTVIEWER & " 1: a.plt|FOLDER=" & d & "|PAGES=2", File.ReadAllText(log))
        Next
    End Sub
End Class
