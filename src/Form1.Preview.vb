' Partial form code that drives the plot preview: it switches toolbar and menu commands off or on,
' fills the status bar and info labels with paper size, drawing size, orientation, rotation and
' page, and reacts to viewer mouse, progress and page-change events. Sizes from the viewers are
' divided by 40 to get millimetres, and by a further 25.4 when the Units setting is 1. Clicks on
' the measuring viewers fill FormMeasure in two steps that follow the MPoint1 and MPoint2 flags.
' MenuOFF and MenuON are used as a pair, and MenuON reads the page count and extents from Viewer,
' so a file should be loaded in Viewer before MenuON is called.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Disables menu and toolbar commands
    ''' </summary>
    Private Sub MenuOFF()
        ' Toggle buttons are unchecked before they are disabled, so none stays pressed while no
        ' file is shown; MenuON enables them again but does not restore their check state.
        ToolStripButton61.CheckState = CheckState.Unchecked
        ToolStripButton62.CheckState = CheckState.Unchecked
        ToolStripButton71.CheckState = CheckState.Unchecked
        ToolStripButton72.CheckState = CheckState.Unchecked
        ToolStripButton81.CheckState = CheckState.Unchecked
        ToolStripButton82.CheckState = CheckState.Unchecked
        ToolStripButton83.CheckState = CheckState.Unchecked
        ToolStripDropDownButton2.Enabled = False
        ToolStripDropDownButton3.Enabled = False
        ToolStripDropDownButton4.Enabled = False
        ToolStripButton1.Enabled = False
        ToolStripButton2.Enabled = False
        ToolStripButton31.Enabled = False
        ToolStripButton32.Enabled = False
        ToolStripButton33.Enabled = False
        ToolStripButton34.Enabled = False
        ToolStripButton4.Enabled = False
        ToolStripButton51.Enabled = False
        ToolStripButton52.Enabled = False
        ToolStripButton61.Enabled = False
        ToolStripButton62.Enabled = False
        ToolStripButton71.Enabled = False
        ToolStripButton72.Enabled = False
        ToolStripButton81.Enabled = False
        ToolStripButton82.Enabled = False
        ToolStripButton83.Enabled = False
        ToolStripButton9.Enabled = False
        ToolStripComboBox1.Visible = False
        ' These three loops start at index 1, so the first item of each menu stays usable. The
        ' Print and Edit loops below start at 0 and switch off every item.
        For i As Integer = 1 To ToolStripDropDownButton1.DropDownItems.Count - 1
            ToolStripDropDownButton1.DropDownItems(i).Enabled = False
        Next
        For i As Integer = 1 To ContextMenuStrip1.Items.Count - 1
            ContextMenuStrip1.Items(i).Enabled = False
        Next
        For i As Integer = 1 To FileToolStripMenuItem.DropDownItems.Count - 1
            FileToolStripMenuItem.DropDownItems(i).Enabled = False
        Next
        For i As Integer = 0 To PrintToolStripMenuItem.DropDownItems.Count - 1
            PrintToolStripMenuItem.DropDownItems(i).Enabled = False
        Next
        For i As Integer = 0 To EditToolStripMenuItem.DropDownItems.Count - 1
            EditToolStripMenuItem.DropDownItems(i).Enabled = False
        Next
        ' With no file loaded, the status label shows the registered user name instead of file
        ' details.
        ToolStripStatusLabel1.Text = "  " & USERNAME & "  "
        ToolStripStatusLabel1.ToolTipText = My.Resources.strREGISTEREDTO & ":" & vbCrLf & USERNAME
    End Sub

    ''' <summary>
    ''' Enables menu and toolbar commands and shows file information
    ''' </summary>
    Private Sub MenuON()
        ToolStripDropDownButton2.Enabled = True
        ToolStripDropDownButton3.Enabled = True
        ToolStripDropDownButton4.Enabled = True
        ToolStripButton1.Enabled = True
        ToolStripButton2.Enabled = True
        ToolStripButton31.Enabled = True
        ToolStripButton32.Enabled = True
        ToolStripButton33.Enabled = True
        ToolStripButton34.Enabled = True
        ToolStripButton4.Enabled = True
        ToolStripButton51.Enabled = True
        ToolStripButton52.Enabled = True
        ToolStripButton61.Enabled = True
        ToolStripButton62.Enabled = True
        ToolStripButton71.Enabled = True
        ToolStripButton72.Enabled = True
        ToolStripButton81.Enabled = True
        ToolStripButton82.Enabled = True
        ToolStripButton83.Enabled = True
        ToolStripButton9.Enabled = True
        Dim PaperW, PaperH As Double
        Dim DrawW, DrawH As Double
        'Seiten
        If Viewer.GetNumPages > 1 Then
            ToolStripComboBox1.Items.Clear()
            ToolStripComboBox1.Visible = True
            For i As Integer = 1 To Viewer.GetNumPages
                ToolStripComboBox1.Items.Add(My.Resources.strPAGE & " " & i & "/" & Viewer.GetNumPages)
            Next
            ToolStripComboBox1.SelectedIndex = Viewer.CurrentPage
            ToolStripSeparator20.Visible = True
            Page1ToolStripMenuItem.Visible = True
            Page2ToolStripMenuItem.Visible = True
        Else
            ToolStripComboBox1.Visible = False
            ToolStripSeparator20.Visible = False
            Page1ToolStripMenuItem.Visible = False
            Page2ToolStripMenuItem.Visible = False
        End If
        For i As Integer = 1 To ToolStripDropDownButton1.DropDownItems.Count - 1
            ToolStripDropDownButton1.DropDownItems(i).Enabled = True
        Next
        For i As Integer = 1 To ContextMenuStrip1.Items.Count - 1
            ContextMenuStrip1.Items(i).Enabled = True
        Next
        For i As Integer = 1 To FileToolStripMenuItem.DropDownItems.Count - 1
            FileToolStripMenuItem.DropDownItems(i).Enabled = True
        Next
        For i As Integer = 0 To PrintToolStripMenuItem.DropDownItems.Count - 1
            PrintToolStripMenuItem.DropDownItems(i).Enabled = True
        Next
        For i As Integer = 0 To EditToolStripMenuItem.DropDownItems.Count - 1
            EditToolStripMenuItem.DropDownItems(i).Enabled = True
        Next
        Dim Units As Double = 1
        Dim UnitStr As String = My.Resources.strMILLIMETER
        Dim NumFormat As String = "#0"
        'Einheiten
        If My.Settings.Units = 1 Then Units = 25.4 : UnitStr = My.Resources.strINCH : NumFormat = "#0.##"
        Viewer.GetPaperSize(PaperW, PaperH) 'papier
        Viewer.GetRotatedFileExtent(DrawW, DrawH) 'zeichnungsgröße
        ' The formatted text is turned back into a Double, so later comparisons use the rounded
        ' value. For example, a raw width of 8400 gives 8400/40 = 210 mm, or 210/25.4 = 8.267,
        ' which is shown as 8.27 in.
        PaperW = Format(PaperW / 40 / Units, NumFormat)
        PaperH = Format(PaperH / 40 / Units, NumFormat)
        DrawW = Format(DrawW / 40 / Units, NumFormat)
        DrawH = Format(DrawH / 40 / Units, NumFormat)
        'ausrichtung
        Dim Orientation As String = Nothing
        ' Equal width and height count as landscape.
        If DrawH > DrawW Then
            Orientation = My.Resources.strPORTRAIT
        Else
            Orientation = My.Resources.strLANDSCAPE
        End If
        'papiergröße
        Dim PaperSize As String = Nothing
        ' A zero side means no paper size could be read, so the text "not defined" is shown
        ' instead of a size.
        If PaperW <> 0 And PaperH <> 0 Then
            PaperSize = PaperW & " x " & PaperH & " " & UnitStr
        Else : PaperSize = My.Resources.strNOTDEFINED
        End If
        'zeichnungsgröße
        Dim DrawSize As String = Nothing
        If DrawW <> 0 And DrawH <> 0 Then
            DrawSize = DrawW & " x " & DrawH & " " & UnitStr
        Else : DrawSize = My.Resources.strNOTDEFINED : Orientation = My.Resources.strNOTDEFINED
        End If
        ' File name and path arrays are indexed by the selected tab, so each tab keeps its own
        ' file.
        ToolStripStatusLabel1.Text = "  " & PlotViewerFileName(TabControl1.SelectedIndex) & "  "
        ToolStripStatusLabel1.ToolTipText = PlotViewerPathName(TabControl1.SelectedIndex) & "\" & PlotViewerFileName(TabControl1.SelectedIndex) & vbCrLf & _
            My.Resources.strPAPERSIZE & ": " & PaperSize & vbCrLf & _
            My.Resources.strDRAWINGSIZE & ": " & DrawSize & vbCrLf & _
            My.Resources.strORIENTATION & ": " & Orientation & vbCrLf & _
            My.Resources.strROTATION & ": " & Viewer.Rotation.ToString & "°" & vbCrLf & _
            My.Resources.strPAGE & ": " & (Viewer.CurrentPage + 1).ToString & "/" & Viewer.GetNumPages.ToString
    End Sub

#Region "PlotViewer"
    Private Sub AxScviewer1_MouseDownEvent(ByVal sender As System.Object, ByVal e As AxSCVIEWERLib._DScviewerEvents_MouseDownEvent) Handles AxScviewer1.MouseDownEvent
        ' Left click (button 1) resets the zoom. Right click (button 2) turns the preview a
        ' further 90 degrees through 0, 90, 180 and 270. Any other rotation value starts the cycle
        ' again at 0.
        If (e.button = 1) Then
            AxScviewer1.SetZoomType(SCVIEWERLib.enumZoomType.enumZoomNorm)
        End If
        If (e.button = 2) Then
            Select Case AxScviewer1.Rotation
                Case 0
                    AxScviewer1.Rotation = 90
                Case 90
                    AxScviewer1.Rotation = 180
                Case 180
                    AxScviewer1.Rotation = 270
                Case 270
                    AxScviewer1.Rotation = 0
                Case Else
                    AxScviewer1.Rotation = 0
            End Select
            ToolTip1.SetToolTip(AxScviewer1, My.Resources.strROTATION & ": " & AxScviewer1.Rotation.ToString & "°")
        End If
    End Sub

    ''' <summary>
    ''' One handler serves three viewers. It uses late binding on sender to turn the click into
    ''' world coordinates of the viewer that raised the event.
    ''' </summary>
    Private Sub AxScviewer2_MouseDownEvent(ByVal sender As System.Object, ByVal e As AxSCVIEWERLib._DScviewerEvents_MouseDownEvent) Handles AxScviewer21.MouseDownEvent, AxScviewer22.MouseDownEvent, AxScviewer23.MouseDownEvent
        If e.button = 1 Then
            Dim X As Integer, Y As Integer
            sender.ScreenToWorld(e.x, e.y, X, Y)
            ' Measuring runs in two clicks. The first click stores screen and world coordinates as
            ' point 1 and calls SelPoint2. The second click stores point 2 and calls Measure. When
            ' neither flag is set, the click is ignored.
            If (MPoint1 = True) Then
                FormMeasure.LP1X = e.x
                FormMeasure.LP1Y = e.y
                FormMeasure.LP1wX = X
                FormMeasure.LP1wY = Y
                MPoint1 = False
                FormMeasure.SelPoint2()
            ElseIf (MPoint2 = True) Then
                FormMeasure.LP2X = e.x
                FormMeasure.LP2Y = e.y
                FormMeasure.LP2wX = X
                FormMeasure.LP2wY = Y
                MPoint2 = False
                FormMeasure.Measure()
            End If
        End If
    End Sub

    Private Sub AxScviewer2_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxSCVIEWERLib._DScviewerEvents_MouseMoveEvent) Handles AxScviewer21.MouseMoveEvent, AxScviewer22.MouseMoveEvent, AxScviewer23.MouseMoveEvent
        ' Coordinates are shown only when the selected tab has a file.
        If PlotViewerFileName(TabControl1.SelectedIndex) <> Nothing Then
            Dim X As Integer, Y As Integer
            sender.ScreenToWorld(e.x, e.y, X, Y)
            ' Dividing by 40 converts world units to millimetres, and assigning the result to an
            ' Integer rounds it. The Units setting is not applied here, so the position is always
            ' shown in millimetres.
            X = X / 40
            Y = Y / 40
            ToolStripStatusLabel4.Text = "  X= " & X.ToString & ", Y= " & Y.ToString
            ToolStripStatusLabel4.ForeColor = System.Drawing.Color.Black
            ToolStripStatusLabel4.BorderSides = ToolStripStatusLabelBorderSides.Left
        End If
    End Sub

    Private Sub AxScviewer_Progress(ByVal sender As Object, ByVal e As AxSCVIEWERLib._DScviewerEvents_ProgressEvent) Handles AxScviewer21.Progress, AxScviewer1.Progress, AxScviewer22.Progress, AxScviewer23.Progress, CheckViewer.Progress
        ToolStripProgressBar1.Value = e.nPercentage / 100
    End Sub

    ''' <summary>
    ''' Gathers information of selected file
    ''' </summary>
    Public Sub Preview_Info()
        ' Any failure here, such as an invalid path in AxScviewerCurrentFile, is caught. The
        ' labels are then reset through NoFileSelected and a no-plot-file message is shown.
        Try
            Dim PaperW As Double
            Dim DrawW, DrawH As Double
            Dim PaperH As Double
            Dim Units As Double = 1
            Dim UnitStr As String = My.Resources.strMILLIMETER
            Dim NumFormat As String = "#0"
            'Einheiten
            If My.Settings.Units = 1 Then Units = 25.4 : UnitStr = My.Resources.strINCH : NumFormat = "#0.##"
            AxScviewer1.GetPaperSize(PaperW, PaperH) 'papier
            AxScviewer1.GetRotatedFileExtent(DrawW, DrawH) 'zeichnungsgröße
            ' Uses the same conversion as MenuON (40 units per millimetre, then 25.4 for inches),
            ' but writes to labels instead of the status tooltip.
            PaperW = Format(PaperW / 40 / Units, NumFormat)
            PaperH = Format(PaperH / 40 / Units, NumFormat)
            DrawW = Format(DrawW / 40 / Units, NumFormat)
            DrawH = Format(DrawH / 40 / Units, NumFormat)
            Dim pvFileinfo As New System.IO.FileInfo(AxScviewerCurrentFile)
            ToolTip1.SetToolTip(Label3, pvFileinfo.FullName)
            Label3.Text = pvFileinfo.Name
            'ausrichtung
            If DrawH > DrawW Then
                Label9.Text = My.Resources.strPORTRAIT
            Else
                Label9.Text = My.Resources.strLANDSCAPE
            End If
            'papiergröße
            If PaperW <> 0 And PaperH <> 0 Then
                Label5.Text = PaperW & " x " & PaperH & " " & UnitStr
            Else : Label5.Text = My.Resources.strNOTDEFINED
            End If
            'zeichnungsgröße
            If DrawW <> 0 And DrawH <> 0 Then
                Label7.Text = DrawW & " x " & DrawH & " " & UnitStr
            Else : Label7.Text = My.Resources.strNOTDEFINED : Label9.Text = My.Resources.strNOTDEFINED
            End If
        Catch
            NoFileSelected()
            Label28.Text = My.Resources.strNOPLOTFILE & "!"
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' flipping num on minimum or maximum
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' Minimum and Maximum act as wrap markers, so the usable range is Minimum+1 to Maximum-1.
        ' For example, with Minimum 0 and Maximum 5, stepping down from 1 to 0 jumps to 4, and
        ' stepping up from 4 to 5 jumps to 1. Setting Value here raises this event again, so the
        ' rest of the handler runs for both the new and the old call.
        If NumericUpDown1.Value = NumericUpDown1.Minimum Then
            NumericUpDown1.Value = NumericUpDown1.Maximum - 1
        ElseIf NumericUpDown1.Value = NumericUpDown1.Maximum Then
            NumericUpDown1.Value = NumericUpDown1.Minimum + 1
        End If
        Try
            ' The control counts pages from 1 and the viewer from 0, hence the minus 1. Errors
            ' from the viewer are swallowed, but the info labels are still refreshed.
            AxScviewer1.CurrentPage = Convert.ToInt32(NumericUpDown1.Value - 1)
            AxScviewer1.SetZoomType(SCVIEWERLib.enumZoomType.enumZoomNorm)
            Label1.Text = My.Resources.strPAGE & " " & (AxScviewer1.CurrentPage + 1).ToString & "/" & AxScviewer1.GetNumPages.ToString
        Catch
        End Try
        Preview_Info() 'Info mitteilen
    End Sub

    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        ' Changing NumericUpDown2 re-runs the list selector with argument 1.
        ListView1_Selector(1)
    End Sub

    ''' <summary>
    ''' Zähler Preview
    ''' </summary>
    Private Sub DateienZaehlenPM()
        Dim FilesCount As Integer = 0
        Dim PlotsCount As Integer = 0
        Dim i As Integer
        ' Column 3 holds a count per file. Rows with "0" are skipped, and every other row must
        ' hold text that CInt can read. For example, rows with "2", "0" and "3" give 2 files and 5
        ' plots.
        For i = 0 To ListView1.Items.Count - 1
            If ListView1.Items(i).SubItems(3).Text <> "0" Then
                FilesCount += 1
                PlotsCount += CInt(ListView1.Items(i).SubItems(3).Text)
            End If
        Next
        Label14.Text = FilesCount.ToString
        Label16.Text = PlotsCount.ToString
    End Sub

    ''' <summary>
    ''' Zähler Preview
    ''' </summary>
    Private Sub DateienZaehlenPC()
        'Zähler 
        Dim FilesCount As Integer = 0
        'Anzahl aktiver Pläne
        Dim i As Integer
        ' Counts only the rows whose column 3 is not "0"; unlike DateienZaehlenPM, no plot total
        ' is built.
        For i = 0 To ListView1.Items.Count - 1
            If ListView1.Items(i).SubItems(3).Text <> "0" Then
                FilesCount = FilesCount + 1
            End If
        Next
        Label22.Text = FilesCount.ToString
    End Sub
End Class 'form1
