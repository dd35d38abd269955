Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the check marks of both Edit menus and of the toolbar buttons from the current viewer,
    ''' the same items that AxScviewer2_RESET sets after a reset.
    ''' </summary>
    Private Sub MenuChecker()
        ' Flip, Mirror, FillPolygons and TransparentRaster are integer flags, so any nonzero value
        ' shows as checked. Grayscale, Monochrome, TrueSize and LoadEmbeddedRaster are read as
        ' Booleans. Each item with the 1 suffix copies its twin, so both Edit menus always show
        ' the same state.
        Edit3ToolStripMenuItem.Checked = (Viewer.Flip <> 0)
        Edit3ToolStripMenuItem1.Checked = Edit3ToolStripMenuItem.Checked
        Edit4ToolStripMenuItem.Checked = (Viewer.Mirror <> 0)
        Edit4ToolStripMenuItem1.Checked = Edit4ToolStripMenuItem.Checked
        ' Colour is checked only while neither Grayscale nor Monochrome is on. For example,
        ' Grayscale True gives Not (True Or False) = False, so only Edit6 ends up checked.
        Edit5ToolStripMenuItem.Checked = Not (Viewer.Grayscale Or Viewer.Monochrome)
        Edit5ToolStripMenuItem1.Checked = Edit5ToolStripMenuItem.Checked
        Edit6ToolStripMenuItem.Checked = Viewer.Grayscale
        Edit6ToolStripMenuItem1.Checked = Edit6ToolStripMenuItem.Checked
        Edit7ToolStripMenuItem.Checked = Viewer.Monochrome
        Edit7ToolStripMenuItem1.Checked = Edit7ToolStripMenuItem.Checked
        Edit8ToolStripMenuItem.Checked = Viewer.TrueSize
        Edit8ToolStripMenuItem1.Checked = Edit8ToolStripMenuItem.Checked
        Edit9ToolStripMenuItem.Checked = (Viewer.FillPolygons <> 0)
        Edit9ToolStripMenuItem1.Checked = Edit9ToolStripMenuItem.Checked
        Edit10ToolStripMenuItem.Checked = Viewer.LoadEmbeddedRaster
        Edit10ToolStripMenuItem1.Checked = Edit10ToolStripMenuItem.Checked
        Edit11ToolStripMenuItem.Checked = (Viewer.TransparentRaster <> 0)
        Edit11ToolStripMenuItem1.Checked = Edit11ToolStripMenuItem.Checked
        ' The toolbar buttons copy the menu items instead of reading the viewer again, so this
        ' block must stay below the menu assignments.
        ToolStripButton61.Checked = Edit3ToolStripMenuItem.Checked
        ToolStripButton62.Checked = Edit4ToolStripMenuItem.Checked
        ToolStripButton71.Checked = Edit8ToolStripMenuItem.Checked
        ' TrueSize drives two opposite buttons, so after this line exactly one of
        ' ToolStripButton71 and ToolStripButton72 is checked.
        ToolStripButton72.Checked = Not Edit8ToolStripMenuItem.Checked
        ToolStripButton81.Checked = Edit5ToolStripMenuItem.Checked
        ToolStripButton82.Checked = Edit6ToolStripMenuItem.Checked
        ToolStripButton83.Checked = Edit7ToolStripMenuItem.Checked
    End Sub

    ''' <summary>
    ''' My.Settings.ColorScheme: 0 Office (the system look), 1 Blue, 2 Silver.
    ''' </summary>
    Public Sub ColorSchemeChanger()
        ' Colors stays Nothing for any ColorScheme value other than 1 or 2, including 0, and
        ' Nothing selects the system look in the loop below.
        Dim Colors As ProfessionalColorTable = Nothing
        Select Case My.Settings.ColorScheme
            ' Each scheme passes a light colour first and a dark colour second. SchemeColors uses
            ' the light one for gradient starts and middles and the dark one for gradient ends.
            Case 1 : Colors = New SchemeColors(Color.FromArgb(227, 239, 255), Color.FromArgb(167, 201, 245))
            Case 2 : Colors = New SchemeColors(Color.FromArgb(243, 244, 248), Color.FromArgb(200, 203, 213))
        End Select
        ' One colour table is shared by the new renderer of every listed strip. A strip left out
        ' of this array keeps whatever renderer it already has.
        For Each Strip As ToolStrip In New ToolStrip() {MenuStrip1, ToolStrip1, StatusStrip1, ContextMenuStrip1, ContextMenuStrip2}
            If Colors Is Nothing Then
                ' ManagerRenderMode hands the strip back to the ToolStripManager renderer, which
                ' replaces a professional renderer set by an earlier call.
                Strip.RenderMode = ToolStripRenderMode.ManagerRenderMode
            Else
                Strip.Renderer = New ToolStripProfessionalRenderer(Colors)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Every override returns one of the two constructor colours. Begin and middle gradients, the
    ''' drop-down background and the image margin start take Light, and the gradient ends take Dark.
    ''' Any colour not overridden comes from the base ProfessionalColorTable.
    ''' </summary>
    Private Class SchemeColors
        Inherits ProfessionalColorTable
        ''' <summary>
        ''' L and D are assigned only in the constructor and only read afterwards.
        ''' </summary>
        Private L, D As Color
        Public Sub New(ByVal Light As Color, ByVal Dark As Color)
            L = Light : D = Dark
        End Sub
        Public Overrides ReadOnly Property MenuStripGradientBegin As Color
            Get
                Return L
            End Get
        End Property
        Public Overrides ReadOnly Property MenuStripGradientEnd As Color
            Get
                Return D
            End Get
        End Property
        Public Overrides ReadOnly Property ToolStripGradientBegin As Color
            Get
                Return L
            End Get
        End Property
        Public Overrides ReadOnly Property ToolStripGradientMiddle As Color
            Get
                Return L
            End Get
        End Property
        Public Overrides ReadOnly Property ToolStripGradientEnd As Color
            Get
                Return D
            End Get
        End Property
        Public Overrides ReadOnly Property StatusStripGradientBegin As Color
            Get
                Return L
            End Get
        End Property
        Public Overrides ReadOnly Property StatusStripGradientEnd As Color
            Get
                Return D
            End Get
        End Property
        Public Overrides ReadOnly Property ToolStripDropDownBackground As Color
            Get
                Return L
            End Get
        End Property
        Public Overrides ReadOnly Property ImageMarginGradientBegin As Color
            Get
                Return L
            End Get
        End Property
        Public Overrides ReadOnly Property ImageMarginGradientMiddle As Color
            Get
                Return L
            End Get
        End Property
        Public Overrides ReadOnly Property ImageMarginGradientEnd As Color
            Get
                Return D
            End Get
        End Property
    End Class

    ''' <summary>
    ''' One handler serves the Edit menu, its context-menu copies with the 1 suffix and the toolbar
    ''' buttons. Each block tests the sender by reference, so a new control must be added both to
    ''' Handles and to the matching If before it does anything.
    ''' </summary>
    Private Sub Edit_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Edit1ToolStripMenuItem.Click, Edit2_1ToolStripMenuItem.Click, Edit2_2ToolStripMenuItem.Click, Edit2_3ToolStripMenuItem.Click, Edit2_4ToolStripMenuItem.Click, Edit3ToolStripMenuItem.Click, Edit4ToolStripMenuItem.Click, Edit5ToolStripMenuItem.Click, Edit6ToolStripMenuItem.Click, Edit7ToolStripMenuItem.Click, Edit8ToolStripMenuItem.Click, Edit9ToolStripMenuItem.Click, Edit10ToolStripMenuItem.Click, Edit11ToolStripMenuItem.Click, Edit1ToolStripMenuItem1.Click, Edit2_1ToolStripMenuItem1.Click, Edit2_2ToolStripMenuItem1.Click, Edit2_3ToolStripMenuItem1.Click, Edit2_4ToolStripMenuItem1.Click, Edit3ToolStripMenuItem1.Click, Edit4ToolStripMenuItem1.Click, Edit5ToolStripMenuItem1.Click, Edit6ToolStripMenuItem1.Click, Edit7ToolStripMenuItem1.Click, Edit8ToolStripMenuItem1.Click, Edit9ToolStripMenuItem1.Click, Edit10ToolStripMenuItem1.Click, Edit11ToolStripMenuItem1.Click, ToolStripButton2.Click, ToolStripButton51.Click, ToolStripButton52.Click, ToolStripButton61.Click, ToolStripButton62.Click, ToolStripButton71.Click, ToolStripButton72.Click, ToolStripButton81.Click, ToolStripButton82.Click, ToolStripButton83.Click

        ' CType would throw for a sender that is not a ToolStripItem. Every control in the Handles
        ' list is one.
        Dim itemclicked As ToolStripItem = CType(sender, ToolStripItem)

        ' Copy has its own block and does not return early, so it falls through the other tests,
        ' none of which match, and still reaches MenuChecker.
        If itemclicked Is Edit1ToolStripMenuItem Or itemclicked Is Edit1ToolStripMenuItem1 Or itemclicked Is ToolStripButton2 Then
            Viewer.CopyToClipboard()
        End If

        ' The rotation changes the extent, so the view is fitted again as after loading.
        Dim NewRotation As Integer = -1
        If itemclicked Is Edit2_1ToolStripMenuItem Or itemclicked Is Edit2_1ToolStripMenuItem1 Then NewRotation = 0
        If itemclicked Is Edit2_2ToolStripMenuItem Or itemclicked Is Edit2_2ToolStripMenuItem1 Then NewRotation = 90
        If itemclicked Is Edit2_3ToolStripMenuItem Or itemclicked Is Edit2_3ToolStripMenuItem1 Then NewRotation = 180
        If itemclicked Is Edit2_4ToolStripMenuItem Or itemclicked Is Edit2_4ToolStripMenuItem1 Then NewRotation = 270
        ' Rotation moves in quarter turns, and adding 270 before Mod 360 turns back one step
        ' without going negative. For example, Rotation 0 with ToolStripButton51 gives 270, and
        ' Rotation 270 with ToolStripButton52 gives (270 + 90) Mod 360 = 0.
        If itemclicked Is ToolStripButton51 Then NewRotation = (Viewer.Rotation + 270) Mod 360
        If itemclicked Is ToolStripButton52 Then NewRotation = (Viewer.Rotation + 90) Mod 360
        ' -1 means no rotation item was clicked, which keeps a request for 0 from Edit2_1 distinct
        ' from no request.
        If NewRotation > -1 Then
            Viewer.Rotation = NewRotation
            Viewer.SetZoomType(SCVIEWERLib.enumZoomType.enumZoomNorm)
        End If

        If itemclicked Is Edit3ToolStripMenuItem Or itemclicked Is Edit3ToolStripMenuItem1 Or itemclicked Is ToolStripButton61 Then
            ' Flip toggles between 0 and 1. Any other nonzero value also becomes 0.
            If Viewer.Flip = 0 Then Viewer.Flip = 1 Else Viewer.Flip = 0
        End If
        If itemclicked Is Edit4ToolStripMenuItem Or itemclicked Is Edit4ToolStripMenuItem1 Or itemclicked Is ToolStripButton62 Then
            If Viewer.Mirror = 0 Then Viewer.Mirror = 1 Else Viewer.Mirror = 0
        End If

        ' Colour is neither grayscale nor monochrome; the two are never both on.
        If itemclicked Is Edit5ToolStripMenuItem Or itemclicked Is Edit5ToolStripMenuItem1 Or itemclicked Is ToolStripButton81 Then
            Viewer.Grayscale = False
            Viewer.Monochrome = False
        End If
        If itemclicked Is Edit6ToolStripMenuItem Or itemclicked Is Edit6ToolStripMenuItem1 Or itemclicked Is ToolStripButton82 Then
            ' Monochrome is cleared before Grayscale is set, and the same order is mirrored in the
            ' next block, so the viewer never holds both flags set at once.
            Viewer.Monochrome = False
            Viewer.Grayscale = True
        End If
        If itemclicked Is Edit7ToolStripMenuItem Or itemclicked Is Edit7ToolStripMenuItem1 Or itemclicked Is ToolStripButton83 Then
            Viewer.Grayscale = False
            Viewer.Monochrome = True
        End If

        ' The menu item toggles TrueSize, while the two toolbar buttons set it outright: True for
        ' ToolStripButton71 and False for ToolStripButton72.
        If itemclicked Is Edit8ToolStripMenuItem Or itemclicked Is Edit8ToolStripMenuItem1 Then Viewer.TrueSize = Not Viewer.TrueSize
        If itemclicked Is ToolStripButton71 Then Viewer.TrueSize = True
        If itemclicked Is ToolStripButton72 Then Viewer.TrueSize = False

        If itemclicked Is Edit9ToolStripMenuItem Or itemclicked Is Edit9ToolStripMenuItem1 Then
            ' FillPolygons and TransparentRaster toggle as 0/1 integers like Flip, while
            ' LoadEmbeddedRaster is a Boolean and is negated.
            If Viewer.FillPolygons = 0 Then Viewer.FillPolygons = 1 Else Viewer.FillPolygons = 0
        End If
        If itemclicked Is Edit10ToolStripMenuItem Or itemclicked Is Edit10ToolStripMenuItem1 Then
            Viewer.LoadEmbeddedRaster = Not Viewer.LoadEmbeddedRaster
        End If
        If itemclicked Is Edit11ToolStripMenuItem Or itemclicked Is Edit11ToolStripMenuItem1 Then
            If Viewer.TransparentRaster = 0 Then Viewer.TransparentRaster = 1 Else Viewer.TransparentRaster = 0
        End If

        ' Check marks are rebuilt from the viewer after every click rather than from the clicked
        ' item, so menus and buttons stay consistent whichever control was used.
        MenuChecker()

    End Sub

    ''' <summary>
    ''' Each zoom entry and its context-menu copy select the same viewer zoom type. Only normal,
    ''' window, in, out and pan have toolbar buttons. A sender matching none of the tests leaves the
    ''' zoom unchanged.
    ''' </summary>
    Private Sub Zoom_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Zoom1ToolStripMenuItem.Click, Zoom2ToolStripMenuItem.Click, Zoom3ToolStripMenuItem.Click, Zoom4ToolStripMenuItem.Click, Zoom5ToolStripMenuItem.Click, Zoom6ToolStripMenuItem.Click, Zoom7ToolStripMenuItem.Click, Zoom8ToolStripMenuItem.Click, Zoom9ToolStripMenuItem.Click, Zoom1ToolStripMenuItem1.Click, Zoom2ToolStripMenuItem1.Click, Zoom3ToolStripMenuItem1.Click, Zoom4ToolStripMenuItem1.Click, Zoom5ToolStripMenuItem1.Click, Zoom6ToolStripMenuItem1.Click, Zoom7ToolStripMenuItem1.Click, Zoom8ToolStripMenuItem1.Click, Zoom9ToolStripMenuItem1.Click, ToolStripButton31.Click, ToolStripButton32.Click, ToolStripButton33.Click, ToolStripButton34.Click, ToolStripButton4.Click

        Dim itemclicked As ToolStripItem = CType(sender, ToolStripItem)

        If itemclicked Is Zoom1ToolStripMenuItem Or itemclicked Is Zoom1ToolStripMenuItem1 Or itemclicked Is ToolStripButton31 Then Viewer.SetZoomType(SCVIEWERLib.enumZoomType.enumZoomNorm)
        If itemclicked Is Zoom2ToolStripMenuItem Or itemclicked Is Zoom2ToolStripMenuItem1 Or itemclicked Is ToolStripButton32 Then Viewer.SetZoomType(SCVIEWERLib.enumZoomType.enumZoomWindow)
        If itemclicked Is Zoom3ToolStripMenuItem Or itemclicked Is Zoom3ToolStripMenuItem1 Or itemclicked Is ToolStripButton33 Then Viewer.SetZoomType(SCVIEWERLib.enumZoomType.enumZoomIn)
        If itemclicked Is Zoom4ToolStripMenuItem Or itemclicked Is Zoom4ToolStripMenuItem1 Or itemclicked Is ToolStripButton34 Then Viewer.SetZoomType(SCVIEWERLib.enumZoomType.enumZoomOut)
        If itemclicked Is Zoom5ToolStripMenuItem Or itemclicked Is Zoom5ToolStripMenuItem1 Then Viewer.SetZoomType(SCVIEWERLib.enumZoomType.enumZoomWidth)
        If itemclicked Is Zoom6ToolStripMenuItem Or itemclicked Is Zoom6ToolStripMenuItem1 Then Viewer.SetZoomType(SCVIEWERLib.enumZoomType.enumZoomHeight)
        If itemclicked Is Zoom7ToolStripMenuItem Or itemclicked Is Zoom7ToolStripMenuItem1 Then Viewer.SetZoomType(SCVIEWERLib.enumZoomType.enumZoomCenter)
        If itemclicked Is Zoom8ToolStripMenuItem Or itemclicked Is Zoom8ToolStripMenuItem1 Then Viewer.SetZoomType(SCVIEWERLib.enumZoomType.enumZoom100)
        If itemclicked Is Zoom9ToolStripMenuItem Or itemclicked Is Zoom9ToolStripMenuItem1 Or itemclicked Is ToolStripButton4 Then Viewer.SetZoomType(SCVIEWERLib.enumZoomType.enumZoomPan)

    End Sub

    ' ToolStripComboBox1_SelectedIndexChanged turns the page.
    Private Sub Page_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Page1ToolStripMenuItem.Click, Page2ToolStripMenuItem.Click
        ' Page1 moves one entry forward and stops at the last one. With an empty combo box, Count
        ' - 1 is -1, so nothing happens. With nothing selected (index -1) and a non-empty list, it
        ' selects entry 0.
        If sender Is Page1ToolStripMenuItem And ToolStripComboBox1.SelectedIndex < ToolStripComboBox1.Items.Count - 1 Then
            ToolStripComboBox1.SelectedIndex = ToolStripComboBox1.SelectedIndex + 1
        End If
        ' Page2 moves one entry back and stops at index 0, so an index of -1 is left alone.
        If sender Is Page2ToolStripMenuItem And ToolStripComboBox1.SelectedIndex > 0 Then
            ToolStripComboBox1.SelectedIndex = ToolStripComboBox1.SelectedIndex - 1
        End If
    End Sub

    ''' <summary>
    ''' Shows the details of MenuON's status tool tip, read anew so rotation and page are current.
    ''' </summary>
    Private Sub Information_Click(sender As Object, e As EventArgs) Handles InformationToolStripMenuItem.Click, ToolStripButton1.Click
        ' Raw viewer sizes are divided by 40 to give millimetres, and then by Units, which is 25.4
        ' for inches. For example, a raw width of 8400 gives 210 mm, or 8.27 in with the "#0.##"
        ' format.
        Dim PaperW, PaperH, DrawW, DrawH As Double
        Dim Units As Double = 1
        Dim UnitStr As String = My.Resources.strMILLIMETER
        Dim NumFormat As String = "#0"
        If My.Settings.Units = 1 Then Units = 25.4 : UnitStr = My.Resources.strINCH : NumFormat = "#0.##"
        Viewer.GetPaperSize(PaperW, PaperH)
        Viewer.GetRotatedFileExtent(DrawW, DrawH)
        ' Format returns a string that converts back to Double on assignment, so the sizes are
        ' rounded to whole millimetres or two inch decimals before they are compared and shown.
        PaperW = Format(PaperW / 40 / Units, NumFormat)
        PaperH = Format(PaperH / 40 / Units, NumFormat)
        DrawW = Format(DrawW / 40 / Units, NumFormat)
        DrawH = Format(DrawH / 40 / Units, NumFormat)
        Dim Orientation As String = My.Resources.strLANDSCAPE
        ' The comparison uses the rotated drawing extent, so turning a drawing by 90 or 270
        ' degrees swaps portrait and landscape. Equal sides count as landscape.
        If DrawH > DrawW Then Orientation = My.Resources.strPORTRAIT
        Dim PaperSize As String = My.Resources.strNOTDEFINED
        ' A zero in either paper dimension, including a tiny size rounded down to 0, shows the
        ' not-defined text instead of a size.
        If PaperW <> 0 And PaperH <> 0 Then PaperSize = PaperW & " x " & PaperH & " " & UnitStr
        Dim DrawSize As String = My.Resources.strNOTDEFINED
        ' A zero drawing dimension marks both the drawing size and the orientation as not defined.
        If DrawW <> 0 And DrawH <> 0 Then DrawSize = DrawW & " x " & DrawH & " " & UnitStr Else Orientation = My.Resources.strNOTDEFINED
        ' The path and file name come from arrays indexed by the selected tab of TabControl1.
        ' CurrentPage is zero-based, so 1 is added for display: page 0 of a 3-page file reads
        ' "1/3".
        MsgBox(PlotViewerPathName(TabControl1.SelectedIndex) & "\" & PlotViewerFileName(TabControl1.SelectedIndex) & vbCrLf & vbCrLf & _
            My.Resources.strPAPERSIZE & ": " & PaperSize & vbCrLf & _
            My.Resources.strDRAWINGSIZE & ": " & DrawSize & vbCrLf & _
            My.Resources.strORIENTATION & ": " & Orientation & vbCrLf & _
            My.Resources.strROTATION & ": " & Viewer.Rotation.ToString & "°" & vbCrLf & _
            My.Resources.strPAGE & ": " & (Viewer.CurrentPage + 1).ToString & "/" & Viewer.GetNumPages.ToString, MsgBoxStyle.Information, Me.Text)
    End Sub

    ' FormMeasure asks for the first point when it loads; the clicks go to AxScviewer2_MouseDownEvent.
    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        ' Show(Me) opens the measure form modelessly with Form1 as owner, so the measure form
        ' stays above Form1 while the viewer keeps receiving mouse clicks.
        FormMeasure.Show(Me)
    End Sub

End Class
