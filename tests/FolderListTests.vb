''' <summary>Job 2: the folder list, its filter, the plot-file marking and the column sorters.</summary>
Public Class FolderListTests
    Public Shared Function PlotFolder() As String
        Dim d As String = NewFolder()
        File.WriteAllText(Path.Combine(d, "a.plt"), "IN;PS16800,11880;SP1;PU0,0;PD4000,0,4000,2000,0,2000,0,0;SP2;PU1000,1000;PD3000,1000;PG;SP1;PU0,0;PD2000,0,2000,8000;")
        File.WriteAllText(Path.Combine(d, "b.plt"), "IN;SP1;PU0,0;PD0,4000,2000,4000;")
        File.WriteAllText(Path.Combine(d, "c.plt"), "just some text")
        File.WriteAllText(Path.Combine(d, "d.txt"), "IN;SP1;PD100,100;")
        Return d
    End Function

    <Fact> Public Sub RefreshListsFolderAndMarksNonPlotFilesRed()
        Dim f = Start()
        ListFolder(f, PlotFolder())
        Assert.Equal({"a.plt", "b.plt", "c.plt"}, f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(n) n).ToArray())
        Assert.Equal("3", f.Label12.Text)
        Assert.Equal({"c.plt"}, f.ListView1.Items.Cast(Of ListViewItem).Where(Function(i) i.ForeColor = Drawing.Color.Red).Select(Function(i) i.Text).ToArray())
        Assert.Equal(Drawing.Color.Red, f.ToolStripStatusLabel4.ForeColor)
        f.OnlyShowPlotFilesToolStripMenuItem.PerformClick()
        Assert.Equal(2, f.ListView1.Items.Count)
        f.OnlyShowPlotFilesToolStripMenuItem.PerformClick()
        f.TextBox1.Text = "txt"
        Assert.Equal("d.txt", f.ListView1.Items(0).Text)
        f.Button12.PerformClick()
        Assert.Equal(3, f.ListView1.Items.Count)
    End Sub
End Class
