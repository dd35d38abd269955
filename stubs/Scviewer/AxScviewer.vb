' Stand-in for the ActiveX HP-GL viewer control (AxSCVIEWERLib.AxScviewer): a plain Control that
' reads HP-GL itself (HpglDocument) and draws, prints and exports what it read.

Namespace AxSCVIEWERLib

    Public Class _DScviewerEvents_MouseDownEvent
        Public button As Short   ' 1 left, 2 right, 4 middle
        Public x As Integer      ' pixels
        Public y As Integer
        Public Sub New(button As Short, x As Integer, y As Integer)
            Me.button = button : Me.x = x : Me.y = y
        End Sub
    End Class

    Public Class _DScviewerEvents_MouseMoveEvent
        Public x As Integer
        Public y As Integer
        Public Sub New(x As Integer, y As Integer)
            Me.x = x : Me.y = y
        End Sub
    End Class

    Public Class _DScviewerEvents_ProgressEvent
        Public nPercentage As Integer   ' 10000 is 100 %
        Public Sub New(nPercentage As Integer)
            Me.nPercentage = nPercentage
        End Sub
    End Class

    Public Class AxScviewer
        Inherits Control

        Public Event MouseDownEvent(sender As Object, e As _DScviewerEvents_MouseDownEvent)
        Public Event MouseMoveEvent(sender As Object, e As _DScviewerEvents_MouseMoveEvent)
        Public Event Progress(sender As Object, e As _DScviewerEvents_ProgressEvent)

        Private _doc, _cmp As HpglDocument
        Private _file As String
        Private _page As Integer
        Private _zoom As Single = 1          ' view scale relative to "fit the page"
        Private _center As PointF            ' view centre in plotter units
        Private _mode As SCVIEWERLib.enumZoomType   ' Window or Pan: what a left-button drag does
        Private _from, _to As Point          ' the drag's start (Pan: last point) and end, in pixels
        Private _penWidth(255) As Double     ' pen table: width in inches, Win32 colour, state (0 off)
        Private _penColor(255) As Integer
        Private _penState(255) As Integer
        Private _printer As String, _printDialog As Boolean, _printMode As Integer, _tile As Integer
        Private _rot, _flip, _mirror, _fill As Integer
        Private _gray, _mono, _trueSize, _usePens As Boolean
        Private _workspace As Color = Color.LightGray

        Public Sub New()
            DoubleBuffered = True
            ResizeRedraw = True
            For n As Integer = 0 To 255
                _penWidth(n) = 0.35 / 25.4 : _penColor(n) = ColorTranslator.ToWin32(Palette(n)) : _penState(n) = 1
            Next
        End Sub

#Region "Plain values"
        Public Property AdjustColorFlag As Boolean
        Public Property AntiAliaseRaster As Boolean
        Public Property ArcResolution As Integer
        Public Property BorderStyle As Integer
        Public Property CenterImage As Integer
        Public Property CreateMultiPageFiles As Boolean
        Public Property DXFWriterMM As Boolean
        Public Property EnableAboutBox As Boolean
        Public Property EnableContextMenu As Boolean
        Public Property EnableContextMenuPrint As Boolean
        Public Property EnableDithering As Boolean
        Public Property ExportAlignmentH As Integer
        Public Property ExportAlignmentV As Integer
        Public Property LoadEmbeddedRaster As Boolean
        Public Property PDFLargeFormatMode As Integer
        Public Property PDFWriterFormat As SCVIEWERLib.SCPDFWriterFormat
        Public Property PrintCenterOnPaper As Boolean
        Public Property PrintFitToPaper As Boolean
        Public Property PrintScale As Double = 100
        Public Property ScalePenTable As Boolean
        ''' <summary>
        ''' Only stored in this stub, and nothing reads it: no scroll bars ever appear, whatever the
        ''' value. The ActiveX viewer shows or hides its scroll bars by this property.
        ''' </summary>
        Public Property ShowScrollBars As Boolean
        Public Property TransparentRaster As Integer
        Public Property UseDefaultPaperSize As Integer
        Public Property UseDefaultPrinter As Boolean
        Public Property UseFilePaperSize As Integer

        Public Sub SetSerialNumber(serial As String)
        End Sub
        Public Sub SetLicenseOwner(owner As String)
        End Sub
        Public Sub SetMetaFileDPI(dpi As Integer)
        End Sub
        ''' <summary>
        ''' In this stub the colours and style are ignored, and OnPaint always draws the zoom
        ''' rectangle as a plain black frame. The ActiveX viewer draws it in the colours given here.
        ''' </summary>
        Public Sub SetZoomWindowColors(frameColor As Integer, fillColor As Integer, style As Integer)
        End Sub
#End Region

#Region "Values the drawing honours"
        Public Property Rotation As Integer
            Get
                Return _rot
            End Get
            Set(value As Integer)
                _rot = value : Invalidate()
            End Set
        End Property
        Public Property Flip As Integer          ' upside down
            Get
                Return _flip
            End Get
            Set(value As Integer)
                _flip = value : Invalidate()
            End Set
        End Property
        Public Property Mirror As Integer        ' left to right
            Get
                Return _mirror
            End Get
            Set(value As Integer)
                _mirror = value : Invalidate()
            End Set
        End Property
        Public Property Grayscale As Boolean
            Get
                Return _gray
            End Get
            Set(value As Boolean)
                _gray = value : Invalidate()
            End Set
        End Property
        Public Property Monochrome As Boolean
            Get
                Return _mono
            End Get
            Set(value As Boolean)
                _mono = value : Invalidate()
            End Set
        End Property
        Public Property TrueSize As Boolean      ' pen weight shown
            Get
                Return _trueSize
            End Get
            Set(value As Boolean)
                _trueSize = value : Invalidate()
            End Set
        End Property
        Public Property FillPolygons As Integer  ' kept; the reader keeps lines only
            Get
                Return _fill
            End Get
            Set(value As Integer)
                _fill = value : Invalidate()
            End Set
        End Property
        Public Property UsePenTable As Boolean
            Get
                Return _usePens
            End Get
            Set(value As Boolean)
                _usePens = value : Invalidate()
            End Set
        End Property
        Public Property WorkspaceColor As Color
            Get
                Return _workspace
            End Get
            Set(value As Color)
                _workspace = value : Invalidate()
            End Set
        End Property

        Public Sub SetPenTableEntry(pen As Integer, width As Double, color As Integer, style As Integer)
            ' style (line type) is taken but not drawn
            _penWidth(pen) = width : _penColor(pen) = color : Invalidate()
        End Sub

        Public Sub SetPenState(pen As Integer, state As Integer)
            _penState(pen) = state : Invalidate()
        End Sub
#End Region

#Region "File"
        Public Function CheckFile(fileName As String) As Boolean
            Try
                Using f As IO.FileStream = IO.File.OpenRead(fileName)
                    Dim b(CInt(Math.Min(f.Length, 65536)) - 1) As Byte
                    Dim got As Integer = f.Read(b, 0, b.Length)
                    If got < b.Length Then ReDim Preserve b(got - 1)
                    ' the end of a cut-off read may hold half an instruction
                    Return HpglDocument.Parse(b, If(f.Length > b.Length, b.Length - 64, b.Length)) IsNot Nothing
                End Using
            Catch
                Return False
            End Try
        End Function

        Public Function LoadFile(fileName As String) As SCVIEWERLib.SCFileError
            Dim res As SCVIEWERLib.SCFileError = ReadDocument(fileName, _doc)
            _file = fileName : _cmp = Nothing : _page = 0
            SetZoomType(SCVIEWERLib.enumZoomType.enumZoomNorm)
            ' An ActiveX control never sees what its event handlers throw; so neither does LoadFile.
            Try
                If res = SCVIEWERLib.SCFileError.SCFERR_NOERROR Then RaiseEvent Progress(Me, New _DScviewerEvents_ProgressEvent(10000))
            Catch
            End Try
            Return res
        End Function

        Private Shared Function ReadDocument(fileName As String, ByRef d As HpglDocument) As SCVIEWERLib.SCFileError
            Dim b As Byte()
            d = Nothing
            Try
                b = IO.File.ReadAllBytes(fileName)
            Catch
                Return SCVIEWERLib.SCFileError.SCFERR_CANNOTOPEN
            End Try
            d = HpglDocument.Parse(b, Math.Min(b.Length, 65536))
            Return If(d Is Nothing, SCVIEWERLib.SCFileError.SCFERR_UNKNOWNFORMAT, SCVIEWERLib.SCFileError.SCFERR_NOERROR)
        End Function

        Public Sub CloseFile()
            _doc = Nothing : _cmp = Nothing : _file = Nothing : _page = 0 : Invalidate()
        End Sub

        Public Sub AddCompareDocument(fileName As String)
            ReadDocument(fileName, _cmp) : Invalidate()
        End Sub

        Public Sub CloseCompareDocument()
            _cmp = Nothing : Invalidate()
        End Sub

        Public Function GetNumPages() As Integer
            Return If(_doc Is Nothing, 0, _doc.Pages.Count)
        End Function

        Public Property CurrentPage As Integer
            Get
                Return _page
            End Get
            Set(value As Integer)
                If value >= 0 AndAlso value < GetNumPages() Then
                    _page = value : SetZoomType(SCVIEWERLib.enumZoomType.enumZoomNorm)
                End If
            End Set
        End Property

        ''' <summary>The PS plot size of the current page in plotter units, 0, 0 when the file sets none.</summary>
        Public Sub GetPaperSize(ByRef width As Double, ByRef height As Double)
            width = 0 : height = 0
            If _doc Is Nothing Then Exit Sub
            width = _doc.Pages(_page).PaperW : height = _doc.Pages(_page).PaperH
        End Sub

        ''' <summary>Width and height of the current page's drawing in plotter units (40 per mm) as rotated.</summary>
        Public Sub GetRotatedFileExtent(ByRef width As Double, ByRef height As Double)
            Dim s As SizeF = RotatedSize(Page())
            width = s.Width : height = s.Height
        End Sub

        Public Function GetNumPens() As Integer
            Return If(_doc Is Nothing, 0, _doc.Pens.Count)
        End Function

        Public Function EnumeratePen(index As Integer) As Integer
            Return _doc.Pens(index)
        End Function

        Public Sub Export(fileName As String, format As String, scale As Double, colorDepth As Integer, resolution As Integer)
            ' No renderer here: the file describes what would have been written.
            Dim t As New Text.StringBuilder
            t.AppendLine("Export of " & _file)
            t.AppendLine("Format: " & format)
            t.AppendLine("Scale: " & scale.ToString(Globalization.CultureInfo.InvariantCulture))
            t.AppendLine("Color depth: " & colorDepth)
            t.AppendLine("Resolution: " & resolution)
            If LCase(format) = "dxf" Then t.AppendLine("DXF unit: " & If(DXFWriterMM, "mm", "inch"))
            If LCase(format).StartsWith("pdf") Then t.AppendLine("PDF variant: " & Choose(PDFWriterFormat + 1, "PDF", "PDF/A-1b", "PDF/A-2b"))
            t.AppendLine("Rotation: " & Rotation)
            t.AppendLine("Color mode: " & If(Monochrome, "monochrome", If(Grayscale, "grayscale", "color")))
            t.AppendLine("Pen table: " & If(UsePenTable, "on", "off"))
            For p As Integer = 0 To GetNumPages() - 1
                Dim s As SizeF = RotatedSize(_doc.Pages(p))
                Dim lines As Integer = 0
                For Each l As HpglLine In _doc.Pages(p).Lines
                    If PenOn(l.Pen) Then lines += 1
                Next
                t.AppendLine("Page " & (p + 1) & ": " & Math.Round(s.Width) & " x " & Math.Round(s.Height) & ", " & lines & " line segments")
            Next
            IO.File.WriteAllText(fileName, t.ToString)
        End Sub
#End Region

#Region "View"
        Private Function Page() As HpglPage
            Return If(_doc Is Nothing, Nothing, _doc.Pages(_page))
        End Function

        Private Function RotatedSize(pg As HpglPage) As SizeF
            If pg Is Nothing Then Return SizeF.Empty
            If ((_rot \ 90) Mod 2) <> 0 Then Return New SizeF(pg.Ext.Height, pg.Ext.Width)
            Return pg.Ext.Size
        End Function

        ' Plotter units to target: mirror, flip and rotation about c, scale s (Y up), centred at o.
        Private Function Xform(c As PointF, s As Single, ox As Single, oy As Single) As Drawing2D.Matrix
            Dim m As New Drawing2D.Matrix()
            m.Translate(-c.X, -c.Y, Drawing2D.MatrixOrder.Append)
            m.Scale(If(_mirror <> 0, -1, 1), If(_flip <> 0, -1, 1), Drawing2D.MatrixOrder.Append)
            m.Rotate(_rot, Drawing2D.MatrixOrder.Append)
            m.Scale(s, -s, Drawing2D.MatrixOrder.Append)
            m.Translate(ox, oy, Drawing2D.MatrixOrder.Append)
            Return m
        End Function

        Private Function FitScale(sz As Size) As Single
            Dim r As SizeF = RotatedSize(Page())
            Return CSng(Math.Min(sz.Width / Math.Max(1, r.Width), sz.Height / Math.Max(1, r.Height)) * 0.95)
        End Function

        Private Function ViewMatrix(sz As Size, ByRef s As Single) As Drawing2D.Matrix
            s = FitScale(sz) * _zoom
            Return Xform(_center, s, sz.Width / 2.0F, sz.Height / 2.0F)
        End Function

        Public Sub SetZoomType(zoomType As SCVIEWERLib.enumZoomType)
            Dim r As SizeF = RotatedSize(Page()), fit As Single = FitScale(ClientSize)
            Dim mid As PointF = If(Page() Is Nothing, PointF.Empty, New PointF(Page().Ext.X + Page().Ext.Width / 2, Page().Ext.Y + Page().Ext.Height / 2))
            _mode = zoomType
            Select Case zoomType
                Case SCVIEWERLib.enumZoomType.enumZoomNorm : _zoom = 1 : _center = mid
                Case SCVIEWERLib.enumZoomType.enumZoomIn : _zoom *= 2
                Case SCVIEWERLib.enumZoomType.enumZoomOut : _zoom /= 2
                Case SCVIEWERLib.enumZoomType.enumZoomWidth : _zoom = CSng(ClientSize.Width / Math.Max(1, r.Width) / fit) : _center = mid
                Case SCVIEWERLib.enumZoomType.enumZoomHeight : _zoom = CSng(ClientSize.Height / Math.Max(1, r.Height) / fit) : _center = mid
                Case SCVIEWERLib.enumZoomType.enumZoomCenter : _center = mid
                Case SCVIEWERLib.enumZoomType.enumZoom100
                    Using g As Graphics = CreateGraphics()
                        _zoom = g.DpiX / 1016.0F / fit   ' 1016 plotter units per inch
                    End Using
            End Select
            Invalidate()
        End Sub

        Public Sub ScreenToWorld(x As Integer, y As Integer, ByRef worldX As Integer, ByRef worldY As Integer)
            Dim s As Single, m As Drawing2D.Matrix = ViewMatrix(ClientSize, s)
            If Not m.IsInvertible Then Exit Sub ' no room to draw in
            m.Invert()
            Dim p() As PointF = {New PointF(x, y)}
            m.TransformPoints(p)
            worldX = CInt(p(0).X) : worldY = CInt(p(0).Y)
        End Sub

        Public Sub CopyToClipboard()
            Dim b As New Bitmap(Math.Max(1, ClientSize.Width), Math.Max(1, ClientSize.Height))
            Using g As Graphics = Graphics.FromImage(b)
                Render(g, b.Size)
            End Using
            Clipboard.SetImage(b)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Render(e.Graphics, ClientSize)
            If _mode = SCVIEWERLib.enumZoomType.enumZoomWindow AndAlso MouseButtons = MouseButtons.Left Then e.Graphics.DrawRectangle(Pens.Black, Math.Min(_from.X, _to.X), Math.Min(_from.Y, _to.Y), Math.Abs(_to.X - _from.X), Math.Abs(_to.Y - _from.Y))
        End Sub

        Private Sub Render(g As Graphics, sz As Size)
            g.Clear(If(_doc Is Nothing, BackColor, _workspace))
            If _doc IsNot Nothing Then
                Dim s As Single, m As Drawing2D.Matrix = ViewMatrix(sz, s)
                Dim e As RectangleF = RectangleF.Inflate(Page().Ext, 100, 100)   ' the sheet, 2.5 mm round the drawing
                Dim c() As PointF = {e.Location, New PointF(e.Right, e.Bottom), New PointF(e.Left, e.Bottom), New PointF(e.Right, e.Top)}
                m.TransformPoints(c)
                Dim x0 As Single = Math.Min(Math.Min(c(0).X, c(1).X), Math.Min(c(2).X, c(3).X))
                Dim y0 As Single = Math.Min(Math.Min(c(0).Y, c(1).Y), Math.Min(c(2).Y, c(3).Y))
                Dim x1 As Single = Math.Max(Math.Max(c(0).X, c(1).X), Math.Max(c(2).X, c(3).X))
                Dim y1 As Single = Math.Max(Math.Max(c(0).Y, c(1).Y), Math.Max(c(2).Y, c(3).Y))
                Using br As New SolidBrush(BackColor)
                    g.FillRectangle(br, x0, y0, x1 - x0, y1 - y0)
                End Using
                DrawPage(g, m, s)
            End If
            If BorderStyle <> 0 Then g.DrawRectangle(Pens.Gray, 0, 0, sz.Width - 1, sz.Height - 1)
        End Sub

        ' The current page, and over it the same page of the compare document in red.
        Private Sub DrawPage(g As Graphics, m As Drawing2D.Matrix, s As Single)
            If _doc Is Nothing Then Exit Sub
            DrawLines(g, m, s, Page(), False)
            If _cmp IsNot Nothing AndAlso _page < _cmp.Pages.Count Then DrawLines(g, m, s, _cmp.Pages(_page), True)
        End Sub

        Private Sub DrawLines(g As Graphics, m As Drawing2D.Matrix, s As Single, pg As HpglPage, compare As Boolean)
            Dim pens As New Dictionary(Of Integer, Pen)
            Dim pts(1) As PointF
            For Each l As HpglLine In pg.Lines
                Dim p As Pen = Nothing
                If Not pens.TryGetValue(l.Pen, p) Then
                    p = MakePen(l.Pen, s, compare) : pens(l.Pen) = p
                End If
                If p Is Nothing Then Continue For
                pts(0) = New PointF(l.X1, l.Y1) : pts(1) = New PointF(l.X2, l.Y2)
                m.TransformPoints(pts)
                g.DrawLine(p, pts(0), pts(1))
            Next
            For Each p As Pen In pens.Values
                If p IsNot Nothing Then p.Dispose()
            Next
        End Sub

        Private Function PenOn(pen As Integer) As Boolean
            Return Not (_usePens AndAlso pen <= 255 AndAlso _penState(pen) = 0)
        End Function

        Private Shared Function Palette(pen As Integer) As Color
            Dim cols() As Color = {Color.White, Color.Black, Color.Red, Color.Green, Color.Yellow, Color.Blue, Color.Magenta, Color.Cyan}
            Return If(pen < 8, cols(pen), cols((pen - 1) Mod 7 + 1))
        End Function

        ' Pen for target scale s (target units per plotter unit); Nothing when the pen is off.
        Private Function MakePen(pen As Integer, s As Single, compare As Boolean) As Pen
            If Not PenOn(pen) Then Return Nothing
            Dim table As Boolean = _usePens AndAlso pen <= 255
            Dim c As Color = If(table, ColorTranslator.FromWin32(_penColor(pen)), Palette(pen))
            If _mono Then
                c = Color.Black
            ElseIf _gray Then
                Dim v As Integer = CInt(c.R * 0.299 + c.G * 0.587 + c.B * 0.114)
                c = Color.FromArgb(v, v, v)
            End If
            If compare Then c = Color.Red
            Dim w As Single = 1
            If _trueSize Then w = CSng(Math.Max(1, If(table, _penWidth(pen), 0.35 / 25.4) * 1016 * s))
            Return New Pen(c, w)
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Dim b As Short = If(e.Button = MouseButtons.Right, 2S, If(e.Button = MouseButtons.Middle, 4S, 1S))
            _from = e.Location : _to = e.Location
            RaiseEvent MouseDownEvent(Me, New _DScviewerEvents_MouseDownEvent(b, e.X, e.Y))
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If e.Button = MouseButtons.Left AndAlso _mode = SCVIEWERLib.enumZoomType.enumZoomPan Then
                Dim ax, ay, bx, by As Integer
                ScreenToWorld(_from.X, _from.Y, ax, ay) : ScreenToWorld(e.X, e.Y, bx, by)
                _center = New PointF(_center.X + ax - bx, _center.Y + ay - by) : _from = e.Location
            End If
            If e.Button = MouseButtons.Left Then _to = e.Location : Invalidate()
            RaiseEvent MouseMoveEvent(Me, New _DScviewerEvents_MouseMoveEvent(e.X, e.Y))
        End Sub

        ' Zoom window: the dragged rectangle, fitted into the control.
        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If _mode <> SCVIEWERLib.enumZoomType.enumZoomWindow OrElse e.Button <> MouseButtons.Left Then Exit Sub
            Dim x, y As Integer
            ScreenToWorld((_from.X + e.X) \ 2, (_from.Y + e.Y) \ 2, x, y)
            _center = New PointF(x, y) : _mode = SCVIEWERLib.enumZoomType.enumZoomNorm
            _zoom *= CSng(Math.Min(ClientSize.Width / Math.Max(1, Math.Abs(e.X - _from.X)), ClientSize.Height / Math.Max(1, Math.Abs(e.Y - _from.Y))))
            Invalidate()
        End Sub
#End Region

#Region "Print"
        ''' <summary>Empty names: the print dialog asks at each print. Without a call: the default printer.</summary>
        Public Sub SelectPrinter(driver As String, name As String, port As String)
            _printer = name : _printDialog = (name = "")
        End Sub

        Public Sub Print()
            PrintJob(0)
        End Sub

        Public Sub PrintDisplay()
            PrintJob(1)
        End Sub

        Public Sub PrintPoster()
            PrintJob(2)
        End Sub

        Private Sub PrintJob(mode As Integer)
            If _doc Is Nothing Then Exit Sub
            Using pd As New Printing.PrintDocument()
                pd.DocumentName = IO.Path.GetFileName(_file)
                If Not UseDefaultPrinter Then
                    If _printDialog Then
                        Using dlg As New PrintDialog()
                            dlg.PrinterSettings = pd.PrinterSettings
                            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
                        End Using
                    ElseIf _printer <> "" Then
                        pd.PrinterSettings.PrinterName = _printer
                    End If
                End If
                _printMode = mode : _tile = 0
                AddHandler pd.PrintPage, AddressOf PrintPage
                pd.Print()
            End Using
        End Sub

        ' Page units are 1/100 inch; a plotter unit is 1/1016 inch.
        Private Sub PrintPage(sender As Object, e As Printing.PrintPageEventArgs)
            Dim mb As RectangleF = e.MarginBounds, pg As HpglPage = Page()
            Dim r As SizeF = RotatedSize(pg)
            Dim mid As New PointF(pg.Ext.X + pg.Ext.Width / 2, pg.Ext.Y + pg.Ext.Height / 2)
            Dim s As Single = CSng(PrintScale / 100 * 100 / 1016), m As Drawing2D.Matrix
            Select Case _printMode
                Case 0 ' the current page
                    If PrintFitToPaper Then s = CSng(Math.Min(mb.Width / Math.Max(1, r.Width), mb.Height / Math.Max(1, r.Height)))
                    If PrintCenterOnPaper Then
                        m = Xform(mid, s, mb.X + mb.Width / 2, mb.Y + mb.Height / 2)
                    Else
                        m = Xform(mid, s, mb.X + r.Width * s / 2, mb.Y + r.Height * s / 2)
                    End If
                Case 1 ' the view as shown, fitted into the margins
                    Dim k As Single = Math.Min(mb.Width / Math.Max(1, ClientSize.Width), mb.Height / Math.Max(1, ClientSize.Height))
                    m = ViewMatrix(ClientSize, s)
                    m.Scale(k, k, Drawing2D.MatrixOrder.Append)
                    m.Translate(mb.X, mb.Y, Drawing2D.MatrixOrder.Append)
                    s *= k
                    e.Graphics.SetClip(New RectangleF(mb.X, mb.Y, ClientSize.Width * k, ClientSize.Height * k))
                Case Else ' poster: the page at PrintScale over as many sheets as it needs
                    Dim nx As Integer = Math.Max(1, CInt(Math.Ceiling(r.Width * s / mb.Width)))
                    Dim ny As Integer = Math.Max(1, CInt(Math.Ceiling(r.Height * s / mb.Height)))
                    m = Xform(mid, s, mb.X + r.Width * s / 2 - (_tile Mod nx) * mb.Width, mb.Y + r.Height * s / 2 - (_tile \ nx) * mb.Height)
                    e.Graphics.SetClip(mb)
                    _tile += 1
                    e.HasMorePages = _tile < nx * ny
            End Select
            DrawPage(e.Graphics, m, s)
        End Sub
#End Region

    End Class

End Namespace
