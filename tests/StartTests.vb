''' <summary>The licence start, the main window with its texts, and the settings it restores.</summary>
Public Class StartTests
    <Fact> Public Sub FirstStartShowsEvaluationAndMainWindow()
        Dim f = Start()
        Assert.Contains("30", Messages(0))
        Assert.True(f.Visible)
        Assert.Equal("&Program", f.ProgramToolStripMenuItem.Text)
        Assert.Contains("30", f.ToolStripStatusLabel1.Text)
    End Sub

    <Fact> Public Sub CloseSavesAndNextStartRestoresWindowFolderAndFilter()
        Dim d As String = PlotFolder()
        Try
            Dim f = Start()
            f.Location = New Drawing.Point(40, 30)
            f.Size = New Drawing.Size(900, 650)
            f.Button1.Text = d
            f.TextBox1.Text = "txt"
            f.Close()
            ' What the program's exit and next start do with the settings (SaveMySettingsOnExit).
            norvoRia.My.MySettings.Default.Save()
            norvoRia.My.MySettings.Default.Reload()
            f = Start()
            Assert.Equal(New Drawing.Point(40, 30), f.Location)
            Assert.Equal(New Drawing.Size(900, 650), f.Size)
            Assert.Equal(d, f.Button1.Text)
            Assert.Equal("txt", f.TextBox1.Text)
            Assert.Equal({"d.txt"}, f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
        Finally
            norvoRia.My.MySettings.Default.FileFilter = "plt"
        End Try
    End Sub
End Class
