''' <summary>The folder list, its filter and the plot-file marking.</summary>
Public Class FolderListTests
    <Fact> Public Sub RefreshListsFolderAndMarksNonPlotFilesRed()
        Dim f = Start()
        ListFolder(f, PlotFolder())
        ' d.txt holds HP-GL yet is not listed by default; c.plt, plain text, is the one item
        ' marked red.
        Assert.Equal({"a.plt", "b.plt", "c.plt"}, f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
        Assert.Equal("3", f.Label12.Text)
        Assert.Equal({"c.plt"}, f.ListView1.Items.Cast(Of ListViewItem).Where(Function(i) i.ForeColor = Drawing.Color.Red).Select(Function(i) i.Text).ToArray())
        Assert.Equal(Drawing.Color.Red, f.ToolStripStatusLabel4.ForeColor)
        ' The first click shows only the two plot files; the second click turns that off again.
        f.OnlyShowPlotFilesToolStripMenuItem.PerformClick()
        Assert.Equal(2, f.ListView1.Items.Count)
        f.OnlyShowPlotFilesToolStripMenuItem.PerformClick()
        ' Typing txt in TextBox1 brings up d.txt; Button12 brings back the three items.
        f.TextBox1.Text = "txt"
        Assert.Equal("d.txt", f.ListView1.Items(0).Text)
        f.Button12.PerformClick()
        Assert.Equal(3, f.ListView1.Items.Count)
    End Sub
End Class
