''' <summary>Column sort and open folder, preview, favourites, the drag-and-drop list, and copies and counters.</summary>
Public Class ListTests
    ''' <summary>
    ''' Matches on the file name part because drag-and-drop rows hold full paths while the asserts
    ''' name bare files; First throws when no row matches, so a missing file fails the test at this
    ''' call.
    ''' </summary>
    Private Shared Function Row(f As norvoRia.Form1, name As String) As ListViewItem
        Return f.ListView1.Items.Cast(Of ListViewItem).First(Function(i) Path.GetFileName(i.Text) = name)
    End Function

    ''' <summary>
    ''' Row texts in their current display order, so a changed sort shows up as a changed string.
    ''' </summary>
    Private Shared Function Names(f As norvoRia.Form1) As String
        Return String.Join(",", f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
    End Function

    ''' <summary>
    ''' Reads the copies column (sub-item 3) but orders rows by text first, so the result does not
    ''' depend on the sort on screen; for the plot folder the values come as a, b, c.
    ''' </summary>
    Private Shared Function Copies(f As norvoRia.Form1) As String
        Return String.Join(",", f.ListView1.Items.Cast(Of ListViewItem).OrderBy(Function(i) i.Text).Select(Function(i) i.SubItems(3).Text))
    End Function

    ''' <summary>
    ''' In every assert below the first and third values equal the number of rows with copies above
    ''' zero and the middle one the sum of copies, so copies 2,0,5 give 2/7/2.
    ''' </summary>
    Private Shared Function Counters(f As norvoRia.Form1) As String
        Return f.Label14.Text & "/" & f.Label16.Text & "/" & f.Label22.Text
    End Function

    ''' <summary>
    ''' Favourites and the drag-and-drop list are stored under the user's application data folder;
    ''' the tests read, seed and delete these files directly.
    ''' </summary>
    Private Shared Function SaveFile(name As String) As String
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "evdeRen PlotManager", name)
    End Function

    ''' <summary>
    ''' Skips the first four drop-down entries of M4; in the asserts only favourite folders follow
    ''' them.
    ''' </summary>
    Private Shared Function Favs(f As norvoRia.Form1) As String
        Return String.Join(",", f.M4ToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Skip(4).Select(Function(x) x.Text))
    End Function

    ''' <summary>
    ''' Expected favourites sorted with the default string comparer, the order the menu and the
    ''' saved file are asserted to have.
    ''' </summary>
    Private Shared Function Sorted(ParamArray x As String()) As String
        Return String.Join(",", x.OrderBy(Function(y) y))
    End Function

    ''' <summary>
    ''' Sizes 300, 5 and 40 bytes and last-write years with m newest and n oldest give each column a
    ''' distinct order; the clicks show one direction flag that flips on every click, whatever
    ''' column is hit: descending with header image 2, ascending with image 1, every other header
    ''' back to 0.
    ''' </summary>
    <Fact> Public Sub ColumnClickSortsEachColumnNumericallyAndAlternates()
        Dim d As String = NewFolder()
        For Each s In {"k.plt|300|2002", "m.plt|5|2003", "n.plt|40|2001"}
            Dim p() As String = s.Split("|"c)
            File.WriteAllText(Path.Combine(d, p(0)), New String("x"c, CInt(p(1))))
            File.SetLastWriteTime(Path.Combine(d, p(0)), New Date(CInt(p(2)), 1, 1))
        Next
        Dim f = ListFolder(Start(), d)
        ' Copies 10 and 9, with n keeping 0, tell numeric from text order: as text "10" sorts
        ' before "9", so an ascending click on column 3 giving n,m,k proves a numeric compare.
        Row(f, "k.plt").SubItems(3).Text = "10"
        Row(f, "m.plt").SubItems(3).Text = "9"
        ' Calls the private handler directly and reports the row order plus one ImageIndex digit
        ' per header, e.g. "k.plt,n.plt,m.plt 0200".
        Dim click = Function(c As Integer)
                        CallPrivate(f, "ListView1_ColumnClick", f.ListView1, New ColumnClickEventArgs(c))
                        Return Names(f) & " " & String.Join("", f.ListView1.Columns.Cast(Of ColumnHeader).Select(Function(h) h.ImageIndex))
                    End Function
        Assert.Equal("n.plt,m.plt,k.plt 2000", click(0))
        Assert.Equal("k.plt,m.plt,n.plt 1000", click(0))
        Assert.Equal("k.plt,n.plt,m.plt 0200", click(1))
        Assert.Equal("n.plt,k.plt,m.plt 0010", click(2))
        Assert.Equal("k.plt,m.plt,n.plt 0002", click(3))
        Assert.Equal("n.plt,m.plt,k.plt 0001", click(3))
    End Sub

    <Fact> Public Sub OpenExplorerHandsFolderToFileManager()
        Dim f = ListFolder(Start(), NewFolder())
        f.OpenExplorerToolStripMenuItem.PerformClick()
        ' The folder shown on Button1 has to come back as one whole line of what Opened returns.
        Assert.Contains(f.Button1.Text, Opened(f.Button1.Text).Split(ControlChars.Lf))
    End Sub

    ''' <summary>
    ''' a.plt has two pages of different size and orientation and the page up-down wraps: 3 shows
    ''' page 1, 0 shows page 2. b.plt has one page, no defined paper and a disabled up-down; c.plt
    ''' is refused, its labels stay empty and Button2 is disabled.
    ''' </summary>
    <Fact> Public Sub SelectingRowLoadsPreviewAndPagesWrap()
        Dim f = ListFolder(Start(), PlotFolder())
        Row(f, "a.plt").Selected = True
        Dim info = Function() String.Join("|", f.Label3.Text, f.Label5.Text, f.Label7.Text, f.Label9.Text, f.Label1.Text)
        Assert.Equal("a.plt|420 x 297 mm|100 x 50 mm|Landscape|Page 1/2", info())
        f.NumericUpDown1.Value = 2
        Assert.Equal("a.plt|420 x 297 mm|50 x 200 mm|Portrait|Page 2/2", info())
        f.NumericUpDown1.Value = 3
        Assert.Equal("Page 1/2", f.Label1.Text)
        f.NumericUpDown1.Value = 0
        Assert.Equal("Page 2/2", f.Label1.Text)
        Row(f, "a.plt").Selected = False
        Row(f, "b.plt").Selected = True
        Assert.Equal("b.plt|not defined|50 x 100 mm|Portrait|Page 1/1", info())
        Assert.False(f.NumericUpDown1.Enabled)
        Row(f, "b.plt").Selected = False
        Row(f, "c.plt").Selected = True
        ' The index is read from the row because this test does not fix the list order.
        Assert.Equal("File: " & (Row(f, "c.plt").Index + 1) & "/3 - Not a plot file!", f.Label28.Text)
        Assert.Equal("", f.Label3.Text & f.Label5.Text)
        Assert.False(f.Button2.Enabled)
    End Sub

    <Fact> Public Sub FavouritesAddOpenRemoveAndDeleteAll()
        Dim a As String = PlotFolder(), b As String = PlotFolder()
        Dim f = Start()
        ' Every Folder element of the saved file, or "none" when the file does not exist, which is
        ' what M43 leaves behind.
        Dim saved = Function() If(File.Exists(SaveFile("favorites.xml")), String.Join(",", Xml.Linq.XDocument.Load(SaveFile("favorites.xml")).Descendants("Folder").Select(Function(x) x.Value)), "none")
        For Each d In {a, b}
            f.Button1.Text = d
            Answer("Yes")
            f.M41ToolStripMenuItem.PerformClick()
        Next
        Assert.Equal(Sorted(a, b), saved())
        Assert.Equal(Sorted(a, b), Favs(f))
        f.M4ToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).First(Function(x) x.Text = a).PerformClick()
        Assert.Equal(a, f.Button1.Text)
        ' Opening a favourite lists that folder: Button1 takes its path and the three files
        ' appear.
        Assert.Equal(3, f.ListView1.Items.Count)
        Answer("Yes")
        ' a is the listed folder after the click above, so M42 removing it leaves only b in file
        ' and menu.
        f.M42ToolStripMenuItem.PerformClick()
        Assert.Equal(b, saved())
        Assert.Equal(b, Favs(f))
        Answer("Yes")
        f.M43ToolStripMenuItem.PerformClick()
        Assert.Equal("none", saved())
        Assert.Equal("", Favs(f))
    End Sub

    <Fact> Public Sub FavouritesSortedWithoutDoublesAndVanishedFolderDropped()
        Dim a As String = NewFolder(), b As String = NewFolder(), c As String = NewFolder()
        Directory.CreateDirectory(Path.GetDirectoryName(SaveFile("favorites.xml")))
        ' The seeded file lists b twice and a folder that does not exist; the menu built at start
        ' holds each existing folder once, sorted.
        File.WriteAllText(SaveFile("favorites.xml"), "<iPM_Favorites><Version>1</Version>" & String.Concat({b, a, b, c & "x"}.Select(Function(x) "<Favorite><Folder>" & x & "</Folder></Favorite>")) & "</iPM_Favorites>")
        Dim f = Start()
        Assert.Equal(Sorted(a, b), Favs(f))
        f.Button1.Text = a
        Answer("Yes")
        f.M41ToolStripMenuItem.PerformClick()
        Assert.Equal(norvoRia.My.Resources.strFAVORITESEXISTSALREADY & "!", LastMessage())
        f.Button1.Text = c
        Answer("Yes")
        f.M41ToolStripMenuItem.PerformClick()
        Assert.Equal(Sorted(a, b, c), Favs(f))
        ' A folder that vanished after start is only noticed on click: a message names it, the
        ' listed folder stays c, and the entry leaves both menu and file.
        Directory.Delete(a)
        f.M4ToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).First(Function(x) x.Text = a).PerformClick()
        Assert.Equal(norvoRia.My.Resources.strFOLDERNOTFOUND & "!" & vbCrLf & vbCrLf & "'" & a & "'", LastMessage())
        Assert.Equal(c, f.Button1.Text)
        Assert.Equal(Sorted(b, c), Favs(f))
        Assert.DoesNotContain(a, File.ReadAllText(SaveFile("favorites.xml")))
        Answer("Yes")
        ' Leaves no favourites behind for other tests reading the same file.
        f.M43ToolStripMenuItem.PerformClick()
    End Sub

    <Fact> Public Sub DragAndDropListSavedReadAndTrimmed()
        Dim d As String = PlotFolder()
        Dim f = Start()
        Try
            ' RadioButton15 shows the drag-and-drop list; c.plt is dropped with the others but
            ' refused, and Label12 counts the accepted rows. Switching away with Yes writes the
            ' list file, switching back reloads it.
            f.RadioButton15.Checked = True
            CallPrivate(f, "ListView1_DragDrop", f.ListView1, New DragEventArgs(New DataObject(DataFormats.FileDrop, {"a.plt", "b.plt", "c.plt"}.Select(Function(n) Path.Combine(d, n)).ToArray()), 0, 0, 0, DragDropEffects.All, DragDropEffects.All))
            Assert.Equal(norvoRia.My.Resources.strNOPLOTFILE & "!", LastMessage())
            ' Sorted because the drop order is not asserted.
            Assert.Equal(Path.Combine(d, "a.plt") & "," & Path.Combine(d, "b.plt"), String.Join(",", f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(x) x)))
            Assert.Equal("2", f.Label12.Text)
            Answer("Yes")
            f.RadioButton14.Checked = True
            Assert.Equal(2, Xml.Linq.XDocument.Load(SaveFile("draganddrop_filelist.xml")).Descendants("File").Count())
            Answer("Yes")
            f.RadioButton15.Checked = True
            Assert.Equal(2, f.ListView1.Items.Count)
            Row(f, "a.plt").Selected = True
            Answer("Yes")
            ' DeleteFilesFromList removes only the selected row and Label12 follows;
            ' DeleteFileList then empties the list and deletes the saved file.
            f.DeleteFilesFromList.PerformClick()
            Assert.Equal(Path.Combine(d, "b.plt"), f.ListView1.Items(0).Text)
            Assert.Equal("1", f.Label12.Text)
            Answer("Yes")
            f.DeleteFileList.PerformClick()
            Assert.Equal(0, f.ListView1.Items.Count)
            Assert.False(File.Exists(SaveFile("draganddrop_filelist.xml")))
        Finally
            ' Returns to the folder view even when an assert failed; No answers the question the
            ' switch asks, where Yes above had the list saved.
            Answer("No")
            f.RadioButton14.Checked = True
        End Try
    End Sub

    <Fact> Public Sub CopiesSetPerRowForAllAndByCheckBoxes()
        Dim f = ListFolder(Start(), PlotFolder())
        ' On tab 1 a selected row takes the up-down value at once, and with no selection Button3
        ' gives every row the value. On tab 2 Button6 zeroes all, Button5 sets all to one and
        ' checks every row, and Button13 toggles the selected row between zero, unchecked, and
        ' one.
        f.TabControl2.SelectedIndex = 1
        Row(f, "a.plt").Selected = True
        f.NumericUpDown2.Value = 3
        Assert.Equal("3,0,0", Copies(f))
        Assert.Equal("1/3/1", Counters(f))
        Row(f, "a.plt").Selected = False
        f.NumericUpDown2.Value = 2
        f.Button3.PerformClick()
        Assert.Equal("2,2,2", Copies(f))
        Assert.Equal("3/6/3", Counters(f))
        f.TabControl2.SelectedIndex = 2
        f.Button6.PerformClick()
        Assert.Equal("0,0,0", Copies(f))
        Assert.Equal("0/0/0", Counters(f))
        f.Button5.PerformClick()
        Assert.Equal("1,1,1", Copies(f))
        Assert.True(f.ListView1.Items.Cast(Of ListViewItem).All(Function(i) i.Checked))
        Row(f, "b.plt").Selected = True
        f.Button13.PerformClick()
        Assert.Equal("1,0,1", Copies(f))
        Assert.False(Row(f, "b.plt").Checked)
        Assert.Equal("2/2/2", Counters(f))
        f.Button13.PerformClick()
        Assert.Equal("1,1,1", Copies(f))
    End Sub

    <Fact> Public Sub CheckBoxesAndArrowKeysSetCopiesWithinLimits()
        Dim f = ListFolder(Start(), PlotFolder())
        Dim key = Sub(k As Keys) CallPrivate(f, "ListView1_KeyDown", f.ListView1, New KeyEventArgs(k))
        ' With no row selected the key changes nothing.
        key(Keys.Right)
        Assert.Equal("0,0,0", Copies(f))
        ' Checking a box gives the row the up-down value (b gets 1 before the change, c gets 5
        ' after it); unchecking sets 0.
        Row(f, "b.plt").Checked = True
        f.NumericUpDown2.Value = 5
        Row(f, "c.plt").Checked = True
        Assert.Equal("0,1,5", Copies(f))
        Row(f, "b.plt").Checked = False
        Assert.Equal("0,0,5", Copies(f))
        Assert.Equal("1/5/1", Counters(f))
        ' With Ctrl held (in Mono's keyboard state) a click on a box is reverted, and the row keeps its copies.
        Dim keyState = CType(Field(GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11").GetField("Keyboard", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), "key_state_table"), Byte())
        ' Setting the high bit in Mono's static key table makes Control read as held for the next
        ' click; it is cleared at once so no later input looks like Ctrl.
        keyState(Keys.ControlKey) = &H80
        Row(f, "c.plt").Checked = False
        keyState(Keys.ControlKey) = 0
        Assert.True(Row(f, "c.plt").Checked)
        Assert.Equal("0,0,5", Copies(f))
        Row(f, "a.plt").Selected = True
        ' Left at zero stays at zero, so the two Right presses end at 2 and check the row; two
        ' Left presses then return it to 0 and uncheck it.
        key(Keys.Left)
        key(Keys.Right)
        key(Keys.Right)
        Assert.Equal("2,0,5", Copies(f))
        Assert.True(Row(f, "a.plt").Checked)
        Assert.Equal("2/7/2", Counters(f))
        key(Keys.Left)
        key(Keys.Left)
        Assert.Equal("0,0,5", Copies(f))
        Assert.False(Row(f, "a.plt").Checked)
        ' With a selected, setting the up-down already gives it 999, as on tab 1; Right then
        ' leaves it at 999, the upper limit held here.
        f.NumericUpDown2.Value = 999
        key(Keys.Right)
        Assert.Equal("999,0,5", Copies(f))
    End Sub
End Class
