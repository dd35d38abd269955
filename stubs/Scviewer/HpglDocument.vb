' Stand-in for the ActiveX HP-GL viewer control: the HP-GL / HP-GL/2 reader behind AxScviewer.
' It keeps the pen-down line work of each page (PG starts a new one) and the PS plot size.
Namespace AxSCVIEWERLib

    Friend Structure HpglLine
        Public Pen As Integer
        Public X1, Y1, X2, Y2 As Single
    End Structure

    Friend Class HpglPage
        Public Lines As New List(Of HpglLine)
        Public PaperW, PaperH As Double
        Public Ext As RectangleF   ' bounding box of the lines in plotter units, empty when none
    End Class

    Friend Class HpglDocument
        Public Pages As New List(Of HpglPage)
        Public Pens As New List(Of Integer)   ' the pen numbers that draw, ascending

        ''' <summary>
        ''' Reads HP-GL from b. Below checkLen every byte must fit the HP-GL syntax (two-letter
        ''' mnemonics with numeric parameters, escape sequences, labels), and the file must hold one
        ''' of IN, SP, PU, PD, PA, PR; otherwise Nothing is returned.
        ''' </summary>
        Public Shared Function Parse(b As Byte(), checkLen As Integer) As HpglDocument
            Dim d As New HpglDocument, pg As New HpglPage, pens As New HashSet(Of Integer)
            d.Pages.Add(pg)
            Dim i As Integer, n As Integer = b.Length, known As Boolean, pcl As Boolean, newPage As Boolean
            Dim pen As Integer = 1, down As Boolean, rel As Boolean, x As Double, y As Double
            Dim term As Byte = 3, pw As Double, ph As Double
            Do While i < n
                Dim c As Byte = b(i)
                If c = 27 Then
                    i = SkipEscape(b, i, pcl)
                ElseIf pcl OrElse c <= 32 OrElse c = 59 OrElse c = 44 Then
                    i += 1   ' PCL data, white space, ";" and ","
                ElseIf IsLetter(c) AndAlso i + 1 < n AndAlso IsLetter(b(i + 1)) Then
                    Dim m As String = ChrW(c And &HDF) & ChrW(b(i + 1) And &HDF)
                    i += 2
                    Select Case m
                        Case "LB" ' label text up to the terminator
                            Do While i < n AndAlso b(i) <> term : i += 1 : Loop
                            i += 1 : Continue Do
                        Case "PE" ' encoded polyline: skipped up to ";"
                            Do While i < n AndAlso b(i) <> 59 : i += 1 : Loop
                            Continue Do
                        Case "DT", "SM" ' a character parameter
                            If i < n AndAlso b(i) <> 59 Then
                                If m = "DT" Then term = b(i)
                                i += 1
                            End If
                    End Select
                    Dim ok As Boolean = True
                    Dim p As List(Of Double) = ReadParams(b, i, ok)
                    If Not ok AndAlso i < checkLen Then Return Nothing
                    Select Case m
                        Case "IN" : down = False : rel = False : x = 0 : y = 0 : term = 3
                        Case "SP" : pen = If(p.Count > 0, CInt(p(0)), 0)
                        Case "PS"
                            pw = If(p.Count > 0, p(0), 0) : ph = If(p.Count > 1, p(1), 0)
                            If Not newPage Then pg.PaperW = pw : pg.PaperH = ph
                        Case "PG" : If pg.Lines.Count > 0 Then newPage = True
                        Case "PU", "PD", "PA", "PR"
                            If m = "PU" Then down = False
                            If m = "PD" Then down = True
                            If m = "PA" Then rel = False
                            If m = "PR" Then rel = True
                            For k As Integer = 0 To p.Count - 2 Step 2
                                Dim nx As Double = If(rel, x + p(k), p(k)), ny As Double = If(rel, y + p(k + 1), p(k + 1))
                                If down AndAlso pen > 0 Then
                                    If newPage Then
                                        pg = New HpglPage With {.PaperW = pw, .PaperH = ph}
                                        d.Pages.Add(pg) : newPage = False
                                    End If
                                    pg.Lines.Add(New HpglLine With {.Pen = pen, .X1 = x, .Y1 = y, .X2 = nx, .Y2 = ny})
                                    pens.Add(pen)
                                End If
                                x = nx : y = ny
                            Next
                    End Select
                    If "IN SP PU PD PA PR".Contains(m) Then known = True
                Else
                    If i < checkLen Then Return Nothing
                    i += 1
                End If
            Loop
            If Not known Then Return Nothing
            For Each pg In d.Pages
                If pg.Lines.Count = 0 Then Continue For
                Dim x0 As Single = Single.MaxValue, y0 As Single = Single.MaxValue
                Dim x1 As Single = Single.MinValue, y1 As Single = Single.MinValue
                For Each l As HpglLine In pg.Lines
                    x0 = Math.Min(x0, Math.Min(l.X1, l.X2)) : x1 = Math.Max(x1, Math.Max(l.X1, l.X2))
                    y0 = Math.Min(y0, Math.Min(l.Y1, l.Y2)) : y1 = Math.Max(y1, Math.Max(l.Y1, l.Y2))
                Next
                pg.Ext = RectangleF.FromLTRB(x0, y0, x1, y1)
            Next
            d.Pens.AddRange(pens)
            d.Pens.Sort()
            Return d
        End Function

        Private Shared Function IsLetter(c As Byte) As Boolean
            Return (c >= 65 AndAlso c <= 90) OrElse (c >= 97 AndAlso c <= 122)
        End Function

        ' Numbers after a mnemonic, separated by "," or blanks, up to ";" or the next mnemonic.
        ' Quoted strings (BP, CO) are passed over. ok turns False on anything else.
        Private Shared Function ReadParams(b As Byte(), ByRef i As Integer, ByRef ok As Boolean) As List(Of Double)
            Dim p As New List(Of Double), s As String = ""
            Do While i < b.Length
                Dim c As Byte = b(i)
                If (c >= 48 AndAlso c <= 57) OrElse c = 46 Then
                    s &= ChrW(c)
                ElseIf c = 43 OrElse c = 45 Then
                    AddNumber(p, s, ok) : s = ChrW(c)
                ElseIf c = 32 OrElse c = 44 OrElse c = 9 OrElse c = 10 OrElse c = 13 Then
                    AddNumber(p, s, ok)
                ElseIf c = 34 Then
                    i = Array.IndexOf(b, CByte(34), i + 1)
                    If i < 0 Then i = b.Length : ok = False
                Else
                    Exit Do
                End If
                i += 1
            Loop
            AddNumber(p, s, ok)
            If i < b.Length Then
                If b(i) = 59 Then
                    i += 1
                ElseIf Not IsLetter(b(i)) AndAlso b(i) <> 27 Then
                    ok = False
                End If
            End If
            Return p
        End Function

        Private Shared Sub AddNumber(p As List(Of Double), ByRef s As String, ByRef ok As Boolean)
            If s = "" Then Exit Sub
            Dim v As Double
            If Double.TryParse(s, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, v) Then p.Add(v) Else ok = False
            s = ""
        End Sub

        ' Passes over one escape sequence: the PJL header (UEL and @PJL lines), PCL commands (with
        ' their binary data), HP-GL/1 device control (ESC .). ESC%#A enters and ESC%#B leaves PCL.
        Private Shared Function SkipEscape(b As Byte(), i As Integer, ByRef pcl As Boolean) As Integer
            Dim n As Integer = b.Length
            i += 1
            If i >= n Then Return n
            Dim c As Byte = b(i)
            If c = 46 Then ' ESC . x, those with parameters end with ":"
                i += 1
                If i < n AndAlso "@HIMNPQSTU".IndexOf(ChrW(b(i))) >= 0 Then
                    Do While i < n AndAlso b(i) <> 58 : i += 1 : Loop
                End If
                Return i + 1
            End If
            If c = 37 Then ' ESC % value letter
                i += 1
                Do While i < n AndAlso (b(i) = 45 OrElse b(i) = 43 OrElse (b(i) >= 48 AndAlso b(i) <= 57)) : i += 1 : Loop
                If i >= n Then Return n
                If b(i) = 65 Then pcl = True
                If b(i) = 66 Then pcl = False
                If b(i) = 88 Then ' universal exit: the PJL lines that follow
                    i += 1
                    Do
                        Do While i < n AndAlso (b(i) = 10 OrElse b(i) = 13 OrElse b(i) = 32) : i += 1 : Loop
                        If i >= n OrElse b(i) <> 64 Then Exit Do
                        Do While i < n AndAlso b(i) <> 10 : i += 1 : Loop
                    Loop
                    Return i
                End If
                Return i + 1
            End If
            If c < 33 OrElse c > 47 Then Return i + 1 ' two-character escape such as ESC E
            i += 2 ' parameter and group character
            Do While i < n
                Dim s As String = ""
                Do While i < n AndAlso (b(i) = 45 OrElse b(i) = 43 OrElse b(i) = 46 OrElse (b(i) >= 48 AndAlso b(i) <= 57))
                    s &= ChrW(b(i)) : i += 1
                Loop
                If i >= n Then Return n
                Dim f As Byte = b(i)
                i += 1
                If f = 87 OrElse f = 119 Then i += CInt(Val(s)) ' W: binary data follows
                If f < 97 OrElse f > 122 Then Exit Do ' upper case ends the sequence
            Loop
            Return Math.Min(i, n)
        End Function
    End Class

End Namespace
