''' <summary>Plot viewers 1-3, export, print, edit, zoom, information and measure.</summary>
Public Class ViewerTests
    ''' <summary>
    ''' S is the program's one default settings object, shared by every test in the process; tests
    ''' that change it put the old values back in Finally.
    ''' </summary>
    Private Shared ReadOnly S As norvoRia.My.MySettings = norvoRia.My.MySettings.Default

    ''' <summary>Start() with the defaults of the settings these tests do not set themselves.</summary>
    Private Shared Function Begin() As norvoRia.Form1
        ' Other tests change these three settings, so each test begins from the same values. Units
        ' 0 gives the mm texts the asserts expect, and 1 gives inches.
        S.Units = 0 : S.PVR_AutoRotation = False : S.PersonalPenSettings = False
        Return Start()
    End Function

    ''' <summary>Opens a list row of the folder in the viewer the radio button picks, as a user does.</summary>
    Private Shared Sub OpenIn(f As norvoRia.Form1, dir As String, name As String, radio As RadioButton)
        ' The file list is on tab 0. The radio button picks the viewer, and RadioButton10 opens
        ' Plot Viewer 2 on tab 2, as the first test asserts.
        f.TabControl1.SelectedIndex = 0
        SelectRow(f, dir, name)
        radio.Checked = True
        f.Button2.PerformClick()
    End Sub

    ''' <summary>The next file dialog gets this name typed (and file type picked) and its Open/Save button clicked; Nothing cancels.</summary>
    Private Shared Sub Pick(file As String, Optional filterIndex As Integer = 0, Optional suggested As List(Of String) = Nothing)
        ' The hook acts on the next dialog. It reaches the FileDialog and its name box through
        ' private fields and records the name the dialog suggested before anything is typed.
        ' filterIndex counts from 1, like FileDialog.FilterIndex, hence the -1 for the combo box.
        Dialog = Sub(d)
                     Dim fd = CType(Field(d, "owner"), FileDialog)
                     Dim name = CType(Field(fd, "fileNameComboBox"), ComboBox)
                     If suggested IsNot Nothing Then suggested.Add(name.Text)
                     If file Is Nothing Then d.DialogResult = DialogResult.Cancel : Return
                     If filterIndex > 0 Then CType(Field(fd, "fileTypeComboBox"), ComboBox).SelectedIndex = filterIndex - 1
                     PickFile(fd, file)
                 End Sub
    End Sub

    ''' <summary>Moves the mouse over the current viewer; returns the coordinates the status bar shows.</summary>
    Private Shared Function At(f As norvoRia.Form1, x As Integer, y As Integer) As String
        ' The viewer's own OnMouseMove is called, so no real mouse or screen position is needed.
        CallPrivate(f.Viewer, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, x, y, 0))
        Return f.ToolStripStatusLabel4.Text.Trim()
    End Function

    Private Shared Function XOf(status As String) As Integer
        ' Reads the X value of a status such as "X= 50, Y= 25" as 50; a leading minus is kept.
        Return CInt(Text.RegularExpressions.Regex.Match(status, "X= (-?\d+)").Groups(1).Value)
    End Function

    Private Shared Sub ClickAt(f As norvoRia.Form1, x As Integer, y As Integer)
        CallPrivate(f.Viewer, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
    End Sub

    ''' <summary>
    ''' Press, move with the left button held, then release, so the viewer sees a whole drag.
    ''' </summary>
    Private Shared Sub Drag(f As norvoRia.Form1, x As Integer, y As Integer, toX As Integer, toY As Integer)
        ClickAt(f, x, y)
        CallPrivate(f.Viewer, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, toX, toY, 0))
        CallPrivate(f.Viewer, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, toX, toY, 0))
    End Sub

    ''' <summary>The one CUPS job (its bytes as text) that appeared since before.</summary>
    Private Shared Function NewJob(before As String()) As String
        Dim jobs = Spool().Except(before).ToArray()
        ' Fails if the action sent no job or more than one.
        Assert.Single(jobs)
        Return File.ReadAllText(jobs(0))
    End Function

    <Fact> Public Sub ViewerOpensFilePagesCompareFileCoordinatesAndCloses()
        Dim dir = PlotFolder()
        ' e.plt is a copy of a.plt with the same page count, so it is accepted as a compare file,
        ' unlike the one-page b.plt.
        File.Copy(Path.Combine(dir, "a.plt"), Path.Combine(dir, "e.plt"))
        Dim f = Begin()
        OpenIn(f, dir, "a.plt", f.RadioButton10)
        Assert.Equal(2, f.TabControl1.SelectedIndex)
        Assert.Equal("Plot Viewer 2: a.plt", f.TabControl1.SelectedTab.Text)
        Assert.Equal("a.plt", f.ToolStripStatusLabel1.Text.Trim())
        Assert.Contains("Paper size: 420 x 297 mm" & vbCrLf & "Drawing size: 100 x 50 mm" & vbCrLf & "Orientation: Landscape", f.ToolStripStatusLabel1.ToolTipText)
        Assert.True(f.ToolStripDropDownButton2.Enabled And f.File3ToolStripMenuItem.Enabled And f.ToolStripButton9.Enabled)
        Assert.Equal({"Page 1/2", "Page 2/2"}, f.ToolStripComboBox1.Items.Cast(Of String).ToArray())
        Assert.True(f.ToolStripComboBox1.Available And f.Page1ToolStripMenuItem.Available)

        ' Page1 steps forward and stops at the last page: from 0 the first click goes to 1, and
        ' the second stays at 1. Page2 then steps back to 0.
        f.Page1ToolStripMenuItem.PerformClick()
        f.Page1ToolStripMenuItem.PerformClick()
        Assert.Equal(1, f.ToolStripComboBox1.SelectedIndex)
        Assert.Equal(1, f.Viewer.CurrentPage)
        f.Page2ToolStripMenuItem.PerformClick()
        Assert.Equal(0, f.Viewer.CurrentPage)

        ' The middle of the view shows the middle of the 100 x 50 mm drawing.
        Assert.Equal("X= 50, Y= 25", At(f, f.Viewer.ClientSize.Width \ 2, f.Viewer.ClientSize.Height \ 2))

        Pick(Path.Combine(dir, "b.plt"))
        f.File5ToolStripMenuItem.PerformClick()
        ' b.plt has one page against a.plt's two, so the compare is refused.
        Assert.Contains("different number of pages", LastMessage())
        Assert.False(f.ToolStripLabel1.Available)
        Pick(Path.Combine(dir, "e.plt"))
        f.File5ToolStripMenuItem.PerformClick()
        Assert.True(f.ToolStripLabel1.Available)
        Assert.Equal("Compare file: e.plt", f.ToolStripLabel1.Text)
        f.File6ToolStripMenuItem.PerformClick()
        Assert.False(f.ToolStripLabel1.Available)

        ' Closing removes the file name from the tab text, returns to the list tab and empties the
        ' viewer, and the file tools are disabled again.
        f.Button10.PerformClick()
        Assert.Equal("Plot Viewer 2", f.TabControl1.TabPages(2).Text)
        Assert.Equal(0, f.TabControl1.SelectedIndex)
        f.TabControl1.SelectedIndex = 2
        Assert.Equal(0, f.Viewer.GetNumPages())
        Assert.False(f.ToolStripDropDownButton2.Enabled Or f.File3ToolStripMenuItem.Enabled Or f.ToolStripButton9.Enabled Or f.ToolStripComboBox1.Available)
    End Sub

    <Fact> Public Sub ViewerKeepsItsPageOverTabSwitch()
        Dim dir = PlotFolder()
        Dim f = Begin()
        OpenIn(f, dir, "a.plt", f.RadioButton10)
        f.Page1ToolStripMenuItem.PerformClick()
        ' b.plt opens in another viewer, so Plot Viewer 2 keeps page index 1 from the click above.
        OpenIn(f, dir, "b.plt", f.RadioButton9)
        f.TabControl1.SelectedIndex = 2
        Assert.Equal(1, f.Viewer.CurrentPage)
        Assert.Equal(1, f.ToolStripComboBox1.SelectedIndex)
    End Sub

    <Fact> Public Sub ExportWritesChosenFormatWithExportOptions()
        ' The old values are restored in Finally, so a failing assert does not leak them into
        ' later tests.
        Dim old = {S.PVE_Scale, S.PVE_ColorDepth, S.PVE_Resolution, S.Units, S.PV_FilterIndex}
        Try
            Dim dir = PlotFolder()
            Dim f = Begin()
            ' These are set after Begin, because Begin resets Units to 0. The asserted lines pair
            ' 150 with "Scale: 1.5", ColorDepth 0 with "Color depth: 8", Resolution 3 with
            ' "Resolution: 600" and Units 1 with "DXF unit: inch".
            S.PVE_Scale = 150 : S.PVE_ColorDepth = 0 : S.PVE_Resolution = 3 : S.Units = 1
            OpenIn(f, dir, "a.plt", f.RadioButton9)
            Dim suggested As New List(Of String)
            ' Filter 5 writes a .dxf, so the name "out" becomes out.dxf. The suggested name is
            ' a.plt without its extension: "a".
            Pick(Path.Combine(dir, "out"), 5, suggested)
            f.File3ToolStripMenuItem.PerformClick()
            Assert.Equal({"a"}, suggested)
            Dim t = File.ReadAllText(Path.Combine(dir, "out.dxf"))
            For Each line In {"Format: dxf", "Scale: 1.5", "Color depth: 8", "Resolution: 600", "DXF unit: inch", "Page 2: 2000 x 8000"}
                Assert.Contains(line, t)
            Next
            Assert.Equal({"Plot Viewer: Completed!"}, Messages.Where(Function(m) m.StartsWith("Plot Viewer")).ToArray())
            ' The chosen filter is remembered in PV_FilterIndex.
            Assert.Equal(5, S.PV_FilterIndex)
            ' A file without an extension is suggested under its whole name.
            File.Copy(Path.Combine(dir, "a.plt"), Path.Combine(dir, "plot"))
            Pick(Path.Combine(dir, "plot"))
            f.File1ToolStripMenuItem.PerformClick()
            ' Passing Nothing records the suggestion and then cancels, so no export is written.
            Pick(Nothing, 0, suggested)
            f.File3ToolStripMenuItem.PerformClick()
            Assert.Equal({"a", "plot"}, suggested)
        Finally
            S.PVE_Scale = old(0) : S.PVE_ColorDepth = old(1) : S.PVE_Resolution = old(2) : S.Units = old(3) : S.PV_FilterIndex = old(4)
        End Try
    End Sub

    <Fact> Public Sub PrintPrintDisplayAndPosterSendJobsWithPrintOptions()
        Dim old = {S.PVP_Scale, S.PVP_FitToPage, S.PVP_CenterOnPage}
        Try
            S.PVP_Scale = 50 : S.PVP_FitToPage = False : S.PVP_CenterOnPage = False
            Dim dir = PlotFolder()
            Dim f = Begin()
            f.TabControl1.SelectedIndex = 3
            ' On tab 3, File1 opens a file into Plot Viewer 3; c.plt is refused with a message,
            ' and the viewer stays free for a.plt.
            Pick(Path.Combine(dir, "c.plt"))
            f.File1ToolStripMenuItem.PerformClick()
            Assert.Equal("Not a plot file!", LastMessage())
            Pick(Path.Combine(dir, "a.plt"))
            f.File1ToolStripMenuItem.PerformClick()
            Assert.Equal("Plot Viewer 3: a.plt", f.TabControl1.SelectedTab.Text)

            ' Print: the 100 mm wide page at 50 % (141.7 pt), not fitted, at the left margin (72 pt).
            Dim before = Spool()
            f.Print1ToolStripMenuItem.PerformClick()
            ' Collects the x of every PostScript moveto and lineto ("x y m", "x y l"). The page is
            ' 100 mm, which is 283.5 pt, and at 50 % that is 141.7 pt wide, starting near the 72
            ' pt margin.
            Dim xs = Text.RegularExpressions.Regex.Matches(NewJob(before), "([\d.]+) [\d.]+ [ml] ").Cast(Of Text.RegularExpressions.Match).Select(Function(m) Double.Parse(m.Groups(1).Value, Globalization.CultureInfo.InvariantCulture)).ToArray()
            Assert.InRange(xs.Min(), 71, 73)
            Assert.InRange(xs.Max() - xs.Min(), 140.7, 142.7)

            before = Spool()
            f.Print2ToolStripMenuItem1.PerformClick()
            Assert.StartsWith("%!PS", NewJob(before))

            ' Poster: 400 x 200 mm at 400 % takes three sheets side by side.
            S.PVP_Scale = 400
            before = Spool()
            f.Print3ToolStripMenuItem.PerformClick()
            ' The job's %%Pages comment counts the sheets.
            Assert.Contains("%%Pages: 3", NewJob(before))
        Finally
            S.PVP_Scale = old(0) : S.PVP_FitToPage = old(1) : S.PVP_CenterOnPage = old(2)
        End Try
    End Sub

    <Fact> Public Sub EditCommandsSetViewerAndCheckMarksPerTab()
        Dim dir = PlotFolder()
        Dim f = Begin()
        OpenIn(f, dir, "b.plt", f.RadioButton9)
        OpenIn(f, dir, "a.plt", f.RadioButton10)
        Dim v = f.Viewer
        Dim rot As New List(Of Integer)
        ' Each click turns the plot by 90° and wraps at 360: 0 → 90 → 180 → 270 → 0. Going back, 0
        ' → 270 → 180, and Edit2_1 gives 0 from 180.
        For Each item As ToolStripItem In {f.Edit2_2ToolStripMenuItem, f.ToolStripButton52, f.Edit2_4ToolStripMenuItem1, f.ToolStripButton52, f.ToolStripButton51, f.Edit2_3ToolStripMenuItem, f.Edit2_1ToolStripMenuItem1}
            item.PerformClick()
            rot.Add(v.Rotation)
        Next
        Assert.Equal({90, 180, 270, 0, 270, 180, 0}, rot)

        f.Edit3ToolStripMenuItem.PerformClick()
        f.ToolStripButton62.PerformClick()
        ' The menu item and the toolbar button set the same viewer: Flip and Mirror both become 1,
        ' and the related menu items and buttons are checked too.
        Assert.Equal({1, 1}, {v.Flip, v.Mirror})
        Assert.True(f.ToolStripButton61.Checked And f.Edit3ToolStripMenuItem1.Checked And f.Edit4ToolStripMenuItem.Checked)

        ' The colour modes exclude each other: each click checks its own menu item and button and
        ' clears the others.
        f.Edit6ToolStripMenuItem.PerformClick()
        Assert.True(v.Grayscale And Not v.Monochrome And f.ToolStripButton82.Checked And Not f.Edit5ToolStripMenuItem.Checked)
        f.ToolStripButton83.PerformClick()
        Assert.True(v.Monochrome And Not v.Grayscale And f.Edit7ToolStripMenuItem1.Checked And Not f.Edit6ToolStripMenuItem.Checked)
        f.Edit5ToolStripMenuItem1.PerformClick()
        Assert.True(Not v.Monochrome And Not v.Grayscale And f.ToolStripButton81.Checked And Not f.ToolStripButton83.Checked)

        f.Edit8ToolStripMenuItem.PerformClick()
        Assert.True(Not v.TrueSize And f.ToolStripButton72.Checked And Not f.ToolStripButton71.Checked)
        f.ToolStripButton71.PerformClick()
        Assert.True(v.TrueSize And f.Edit8ToolStripMenuItem1.Checked)

        f.Edit9ToolStripMenuItem.PerformClick()
        f.Edit10ToolStripMenuItem1.PerformClick()
        f.Edit11ToolStripMenuItem.PerformClick()
        ' All three options were on by default, so one click each turns them off and clears their
        ' marks.
        Assert.Equal({0, 0}, {v.FillPolygons, v.TransparentRaster})
        Assert.False(v.LoadEmbeddedRaster Or f.Edit9ToolStripMenuItem.Checked Or f.Edit10ToolStripMenuItem.Checked Or f.Edit11ToolStripMenuItem1.Checked)

        ' The marks follow the viewer of the tab shown.
        f.TabControl1.SelectedIndex = 1
        ' Viewer 1, on tab 1, still has its defaults: no flip, with fill and embedded raster on.
        Assert.False(f.Edit3ToolStripMenuItem.Checked Or f.ToolStripButton62.Checked)
        Assert.True(f.Edit9ToolStripMenuItem.Checked And f.Edit11ToolStripMenuItem.Checked)
        f.TabControl1.SelectedIndex = 2
        Assert.True(f.Edit3ToolStripMenuItem.Checked And f.ToolStripButton62.Checked And Not f.Edit9ToolStripMenuItem.Checked)

        ' The clipboard holds text first, so ContainsImage is true only if the button copied the
        ' view.
        Clipboard.SetText("x")
        f.ToolStripButton2.PerformClick()
        Assert.True(Clipboard.ContainsImage())
    End Sub

    <Fact> Public Sub ZoomCommandsChangeTheView()
        Dim f = Begin()
        OpenIn(f, PlotFolder(), "a.plt", f.RadioButton11)
        Dim cx = f.Viewer.ClientSize.Width \ 2, cy = f.Viewer.ClientSize.Height \ 2
        ' The middle of the view is X= 50, so fit - 50 is the offset 100 pixels right of it.
        ' Zooming in by two halves that: a fit of 70 gives 60.
        Dim fit = XOf(At(f, cx + 100, cy))
        f.ToolStripButton33.PerformClick()
        Assert.InRange(XOf(At(f, cx + 100, cy)), 50 + (fit - 50) / 2 - 1, 50 + (fit - 50) / 2 + 1)
        f.Zoom4ToolStripMenuItem.PerformClick()
        Assert.Equal(fit, XOf(At(f, cx + 100, cy)))
        ' 100 %: 96 pixels are an inch at the screen's 96 dpi.
        f.Zoom8ToolStripMenuItem1.PerformClick()
        ' 96 pixels are 1 inch, or 25.4 mm, so the point reads 50 + 25.4, rounded to 75.
        Assert.Equal("X= 75, Y= 25", At(f, cx + 96, cy))
        f.Zoom5ToolStripMenuItem.PerformClick()
        Assert.Equal("X= 0, Y= 25", At(f, 0, cy))
        ' Zoom window over the left half, dragged at the view's own shape: that half fills the view.
        f.ToolStripButton32.PerformClick()
        ' The box from (0, cy/2) to (cx, cy + cy/2) is half the view each way, so after zooming
        ' the left edge reads 0 and the right edge 50.
        Drag(f, 0, cy \ 2, cx, cy + cy \ 2)
        Assert.Equal({0, 50}, {XOf(At(f, 0, 0)), XOf(At(f, 2 * cx, 2 * cy))})
        ' After Zoom6, the top middle of the view reads X= 50, Y= 50.
        f.Zoom6ToolStripMenuItem1.PerformClick()
        Assert.Equal("X= 50, Y= 50", At(f, cx, 0))
        f.ToolStripButton31.PerformClick()
        Assert.Equal(fit, XOf(At(f, cx + 100, cy)))
        ' Pan: a drag 100 pixels to the right brings what was under the mouse along.
        Dim centre = At(f, cx, cy)
        ' Zoom9 turns on panning, so the drag moves the view instead of drawing a zoom window.
        f.Zoom9ToolStripMenuItem.PerformClick()
        Drag(f, cx, cy, cx + 100, cy)
        Assert.Equal(centre, At(f, cx + 100, cy))
    End Sub

    <Fact> Public Sub InformationShowsFileDetails()
        Dim old = S.Units
        Try
            Dim dir = PlotFolder()
            Dim f = Begin()
            OpenIn(f, dir, "b.plt", f.RadioButton9)
            f.ToolStripButton1.PerformClick()
            ' b.plt has no paper size, so it shows "not defined".
            Assert.Equal(dir & "\b.plt" & vbCrLf & vbCrLf & "Paper size: not defined" & vbCrLf & "Drawing size: 50 x 100 mm" & vbCrLf &
                         "Orientation: Portrait" & vbCrLf & "Rotation: 0°" & vbCrLf & "Page: 1/1", LastMessage())
            S.Units = 1
            ' a.plt's page 2 is 200 x 50 mm after the 90° turn. In inches, 200 / 25.4 gives 7.87,
            ' and the 420 x 297 mm paper gives 16.54 x 11.69.
            OpenIn(f, dir, "a.plt", f.RadioButton10)
            f.Page1ToolStripMenuItem.PerformClick()
            f.Edit2_2ToolStripMenuItem.PerformClick()
            f.InformationToolStripMenuItem.PerformClick()
            Assert.Equal(dir & "\a.plt" & vbCrLf & vbCrLf & "Paper size: 16.54 x 11.69 in" & vbCrLf & "Drawing size: 7.87 x 1.97 in" & vbCrLf &
                         "Orientation: Landscape" & vbCrLf & "Rotation: 90°" & vbCrLf & "Page: 2/2", LastMessage())
        Finally
            S.Units = old
        End Try
    End Sub

    <Fact> Public Sub MeasureGivesDistanceOfTwoClicks()
        Dim old = S.Units
        Try
            Dim f = Begin()
            OpenIn(f, PlotFolder(), "a.plt", f.RadioButton10)
            Dim cx = f.Viewer.ClientSize.Width \ 2, cy = f.Viewer.ClientSize.Height \ 2
            f.Zoom8ToolStripMenuItem.PerformClick()
            f.ToolStripButton9.PerformClick()
            ' The measure window is the default FormMeasure instance of My.Forms.
            Dim m = norvoRia.My.MyProject.Forms.FormMeasure
            Assert.Equal("Select point 1", m.Label1.Text)
            ' At 100 %, 96 x 72 pixels are 1 x 0.75 inch: 31.75 mm apart.
            ClickAt(f, cx, cy)
            Assert.Equal("Select point 2", m.Label1.Text)
            ' 96 x 72 pixels is 1 x 0.75 inch, and the diagonal is 1.25 inch, or 31.75 mm; the
            ' pattern allows for rounding.
            ClickAt(f, cx + 96, cy + 72)
            Assert.Matches("^Distance: 31\.7[4-6] mm$", m.Label1.Text)
            S.Units = 1
            ' Button1 starts a new measurement. The same points clicked in reverse order give the
            ' same 1.25 inch, now shown in inches.
            m.Button1.PerformClick()
            ClickAt(f, cx + 96, cy + 72)
            ClickAt(f, cx, cy)
            Assert.Matches("^Distance: 1\.2(49|50|51) in$", m.Label1.Text)
            ' Another tab closes the measure window; clicks then measure nothing.
            m.Button1.PerformClick()
            ' Leaving the viewer tab disposes the measure window and clears both point flags.
            f.TabControl1.SelectedIndex = 0
            Assert.True(m.IsDisposed)
            Assert.False(f.MPoint1 Or f.MPoint2)
        Finally
            S.Units = old
        End Try
    End Sub
End Class
