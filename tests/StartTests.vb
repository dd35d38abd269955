''' <summary>Job 1: the licence start, the main window with its texts, and the settings it restores.</summary>
Public Class StartTests
    <Fact> Public Sub FirstStartShowsEvaluationAndMainWindow()
        Dim f = Start()
        Assert.Contains("30", Messages(0))
        Assert.True(f.Visible)
        Assert.Equal("&Program", f.ProgramToolStripMenuItem.Text)
        Assert.Contains("30", f.ToolStripStatusLabel1.Text)
    End Sub
End Class
