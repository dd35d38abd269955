' Handles the print button and the select-all and select-none buttons of the plot list. The print
' handler checks the selected-file count in Label16 and the chosen printer, then walks ListView1
' and, for each row whose copies column SubItems(3) is neither "0" nor "-", sends each copy by one
' of three routes: a raw send to the printer, a hidden shell command, or the AxScviewer3 viewer
' control, which prints every page. If the output-record setting is on, it reloads each file into
' the same viewer to measure its pages and writes an HTML table to a folder under My Documents,
' then opens it. On normal completion the copy counts are reset to "0", NumericUpDown2 is zeroed
' and DateienZaehlenPM recounts. The select buttons only pass codes 4 and 5 to ListView1_Selector.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'DRUCKEN
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        'KEINE DATEIEN AUSGEWÄHLT
        If CInt(Label16.Text) < 1 Then
            ' Label16 holds the selected-file count as text and is parsed with CInt, so a count of
            ' 0 or less stops here before any printer lookup, cursor change or progress setup.
            MsgBox(My.Resources.strPLOTMANAGER & ": " & My.Resources.strNOFILESSELECTED & "!", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If

        'DRUCKER IN LISTE INSTALLIERTER DRUCKER SUCHEN
        Dim FLAG_FOUND As Boolean = False
        ' The loop does not stop at the first match: FLAG_FOUND can only turn True, so one exact
        ' match of ComboBox1.Text against any installed printer name is enough.
        Dim iStr As String
        For Each iStr In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            If iStr = ComboBox1.Text Then FLAG_FOUND = True
        Next

        'DRUCKER NICHT GEFUNDEN
        If Not FLAG_FOUND Then
            ' The name is checked before any output mode is chosen, so an unknown printer blocks
            ' the shell-command and viewer routes as well as the raw send.
            MsgBox(My.Resources.strPRINTERNOTFOUND & "!", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If

        'WARTEN
        Me.Cursor = Cursors.WaitCursor

        'FORTSCHRITTSBALKEN INITIALISIEREN
        ToolStripProgressBar1.Style = ProgressBarStyle.Blocks
        ' The bar counts single copies: Maximum is the Label16 count, and the inner copy loop adds
        ' 1 for each copy, whichever route sends it.
        ToolStripProgressBar1.Value = 0
        ToolStripProgressBar1.Minimum = 0
        ToolStripProgressBar1.Maximum = CInt(Label16.Text)
        ToolStripProgressBar1.Visible = True

        '"Alternative Systembefehle verwenden"
        Dim FLAG_ALT_SYSTEM_CMD As Boolean = My.Settings.PMO_AlternativeCommand

        '"Alternativen Systembefehl verwenden"
        Dim STR_PREFIX1 As String = My.Settings.PMO_PrefixT 'BEFEHL

        'SUFFIX
        Dim STR_SUFFIX1 As String = Nothing
        ' The suffix options are checked in order and each True one overwrites the last, so
        ' Suffix3 wins when several are set; with none set STR_SUFFIX1 stays Nothing and joins the
        ' shell command as an empty string.
        If My.Settings.PMO_Suffix1S = True Then STR_SUFFIX1 = My.Settings.PMO_Suffix1T 'DRUCKERNAME
        If My.Settings.PMO_Suffix2S = True Then STR_SUFFIX1 = My.Settings.PMO_Suffix2T 'PAPIERFORMAT
        If My.Settings.PMO_Suffix3S = True Then STR_SUFFIX1 = My.Settings.PMO_Suffix3T 'OBJEKT

        'VARIABLEN FÜR DIE DATEI UND DEN DRUCKER
        Dim Dateiname As String = Nothing
        ' Drucker ends up holding the printer text of the last copy sent and is read only by the
        ' plotter line of the HTML record.
        Dim Drucker As String = Nothing

        'VARIABLEN FÜR PROTOKOLLIERUNG
        Dim STR_FILENAME As String = Nothing

        'ÜBER ALLE DATEIN DER PLOTLISTE LOOPEN
        Dim i As Integer
        ' Rows are visited by index; with RadioButton15 checked the row text is taken as the full
        ' path, otherwise Button1.Text is used as the folder and joined to the row text with a
        ' backslash.
        For i = 0 To ListView1.Items.Count - 1

            'NUR DATEIEN MIT KOPIEN
            If ListView1.Items(i).SubItems(3).Text <> "0" And ListView1.Items(i).SubItems(3).Text <> "-" Then

                '###KOMPLETTE DATEI###
                If RadioButton15.Checked Then

                    'INKLUSIVE PFAD
                    STR_FILENAME = ListView1.Items(i).Text

                    '###AUSGEWÄHLTE DATEI###
                Else

                    '###DATEINAME UND PFAD SAMMELN###
                    STR_FILENAME = Button1.Text & "\" & ListView1.Items(i).Text

                End If

                Dateiname = STR_FILENAME

                ' A missing file ends the whole run: copies for earlier rows have already gone
                ' out, later rows are not sent, this row is removed from the list, and neither the
                ' HTML record nor the copy reset runs.
                If Not IO.File.Exists(Dateiname) Then
                    MsgBox(My.Resources.strFILENOTFOUND & ": '" & Dateiname & "'!", MsgBoxStyle.Exclamation, Text)
                    ListView1.Items(i).Remove()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                'KOPIEN DER AUSGEWÄHLTEN DATEI
                For j As Integer = 1 To CInt(ListView1.Items(i).SubItems(3).Text)

                    'FORTSCHRITT
                    ToolStripProgressBar1.Value += 1

                    '###METHODEN SENDFILETOPRINTER UND SYSTEMBEFEHL###
                    'DIREKTDRUCK
                    If RadioButton2.Checked = True And FLAG_ALT_SYSTEM_CMD = False Then

                        ' Used only when RadioButton2 is checked and the alternative-command
                        ' setting is off; the printer name and the file path are handed to
                        ' RawPrinterHelper.SendFileToPrinter.
                        RawPrinterHelper.SendFileToPrinter(ComboBox1.Text, Dateiname)

                        'AUSGEWÄHLTER DRUCKER
                        Drucker = ComboBox1.Text

                    End If

                    'DRUCKBEFEHL ÜBER ALTERNATIVEN SYSTEMBEFEHL
                    If RadioButton2.Checked = True And FLAG_ALT_SYSTEM_CMD = True Then

                        ' Builds a line such as cmd /c PREFIX "file path" SUFFIX and runs it with
                        ' a hidden window; Shell is called without waiting, so it returns before
                        ' the command finishes, and Drucker records the suffix text, not the combo
                        ' box name.
                        Shell("cmd /c " & STR_PREFIX1 & " " & ControlChars.Quote & Dateiname & ControlChars.Quote & " " & STR_SUFFIX1, AppWinStyle.Hide)

                        'DRUCKEREIGENSCHAFTEN FÜR PROTOKOLLIERUNG
                        Drucker = STR_SUFFIX1

                    End If

                    '###METHODE SELECTPRINER UND PRINT MIT SCVIEWER3.OCX###
                    'DIREKTDRUCK
                    If RadioButton1.Checked = True Then

                        'FEHLERHAFTE PLOTDATEIEN WERDEN UEBERGANGEN
                        If AxScviewer3.LoadFile(Dateiname) = SCVIEWERLib.SCFileError.SCFERR_NOERROR Then

                            'LADE PENSETTINGS
                            AxScviewer3.UsePenTable = My.Settings.PersonalPenSettings

                            'LADE BENUTZERDEFINIERTE STIFTSÄTZE
                            If AxScviewer3.UsePenTable = True Then

                                'STIFTSATZ-DATEI PRÜFEN
                                If CheckPenSetFile() = False Then

                                    'DATEI WIEDER SCHLIESEN
                                    AxScviewer3.CloseFile()

                                    '###FORTSCHRITTSBALKEN ZURÜCKSETZEN###
                                    ToolStripProgressBar1.Visible = False
                                    ' A missing pen-set file ends the run after the loaded file is
                                    ' closed: the bar is hidden and set back to Marquee as at the
                                    ' normal finish, but copies are not reset and no record is
                                    ' written.
                                    ToolStripProgressBar1.Style = ProgressBarStyle.Marquee

                                    Me.Cursor = Cursors.Default
                                    Exit Sub

                                    'STIFTSATZ-DATEI VORHANDEN
                                Else

                                    'BENUTZERDEFINIERTEN STIFTSATZ LADEN
                                    UsePenTable()

                                End If

                            Else

                                'STIFTE AKTIV SCHALTEN - VOREINSTELLUNG
                                For m As Integer = 0 To 255
                                    ' Without a personal pen table, every pen index from 0 to 255
                                    ' is set to the normal state before the pages print.
                                    AxScviewer3.SetPenState(m, SCVIEWERLib.SCPenState.SCPS_NORMAL)
                                Next

                            End If

                            '###PRINT###
                            'FARBMODUS
                            AxScviewer3.Grayscale = RadioButton4.Checked
                            ' Grayscale and Monochrome follow two separate radio buttons; when
                            ' neither is checked both are set False.
                            AxScviewer3.Monochrome = RadioButton5.Checked

                            'SKALIERUNG
                            AxScviewer3.PrintFitToPaper = CheckBox1.Checked
                            AxScviewer3.PrintCenterOnPaper = CheckBox2.Checked
                            ' The scale takes NumericUpDown3 as a percentage and the rotation
                            ' takes NumericUpDown4, both applied to every page of this file.
                            AxScviewer3.PrintScale = NumericUpDown3.Value 'PROZENT
                            AxScviewer3.Rotation = NumericUpDown4.Value 'ROTATION

                            'USEDEFAULTPRINTER
                            AxScviewer3.UseDefaultPrinter = False

                            'DRUCKER SETZEN (VORHER GGF. DRUCKERDIALOG FÜR ALLE BLÄTTER!!!)
                            'DIREKTDRUCK (NACH NAMEN)
                            If RadioButton12.Checked = True Then
                                ' If neither RadioButton12 nor RadioButton13 is checked,
                                ' SelectPrinter is not called for this file and UseDefaultPrinter
                                ' stays False.
                                AxScviewer3.SelectPrinter("", ComboBox1.Text, "")
                            End If
                            'DRUCKERDIALOG MIT MANUELLER DRUCKERAUSWAHL
                            If RadioButton13.Checked = True Then
                                AxScviewer3.SelectPrinter("", "", "")
                            End If

                            'IN DER AUSGEWÄHLTE DATEI EINZELNE BLÄTTER ANSPRECHEN
                            For k As Integer = 0 To AxScviewer3.GetNumPages - 1

                                'DRUCKERDIALOG FÜR ALLE BLÄTTER; NICHT NUR EINMAL
                                If RadioButton13.Checked Then

                                    ' In dialog mode this message shows before each page with the
                                    ' file path and the page as k+1 over the total, for example
                                    ' 2/3 for the second of three pages, so the user can tell
                                    ' which sheet is about to print.
                                    MsgBox(My.Resources.strPRINTERDIALOG &
                                           ":" & ControlChars.NewLine & ControlChars.NewLine &
                                           Dateiname & ControlChars.NewLine & ControlChars.NewLine &
                                           My.Resources.strPAGE & ": " & k + 1 & "/" & AxScviewer3.GetNumPages, vbInformation, Me.Text)

                                End If

                                ' Pages are zero-based, so CurrentPage runs from 0 to
                                ' GetNumPages-1, and the outer copy loop repeats all of them: a
                                ' 3-page file with copies "2" makes six Print calls.
                                AxScviewer3.CurrentPage = k
                                AxScviewer3.Print()

                            Next

                            'DATEI WIEDER SCHLIESEN
                            AxScviewer3.CloseFile()

                        Else

                            'WARNUNG, DASS KEINE ZIELDATEI GEFUNDEN WURDE
                            MsgBox(My.Resources.strNOPLOTFILE & "!" &
                                   ControlChars.NewLine & ControlChars.NewLine &
                                   "'" & Dateiname & "'", MsgBoxStyle.Exclamation, Me.Text)

                        End If

                        'DRUCKEREIGENSCHAFTEN FÜR PROTOKOLLIERUNG
                        Drucker = ComboBox1.Text

                    End If

                Next

            End If

        Next

        '###HTML-PROTOKOL###
        If My.Settings.PMO_CreateOutputRecord Then

            'ERZEUGEN
            IO.Directory.CreateDirectory(FileIO.SpecialDirectories.MyDocuments & "\evdeRen PlotManager")

            'FORMAT EINHEITEN/DEZ-TRENNZEICHEN
            Const FormatDecimalPoint As String = "#,##0.00"
            ' By default lengths use factor 1 and STR_FORMAT "#0" (whole numbers), and an area is
            ' divided by 1000 twice; when Units is 1, lengths are divided by 25.4, areas by 12
            ' twice, and STR_FORMAT allows up to two decimals.
            Dim FormatConvFact As Double = 1
            Dim FormatConvFactArea As Double = 1000

            Dim Unit As String = My.Resources.strMILLIMETER
            Dim UnitArea As String = My.Resources.strMETER & "²"

            'NACHKOMMASTELLEN DES DEZIMALTRENNZEICHENS
            Dim STR_FORMAT As String = "#0"

            If My.Settings.Units = 1 Then

                FormatConvFact = 25.4
                FormatConvFactArea = 12
                Unit = My.Resources.strINCH
                UnitArea = My.Resources.strFEET & "²"
                STR_FORMAT = "#0.##"

            End If

            '###PROTOKOLL ANLEGEN###
            Dim STR_PLOTMANAGER_FILE As String = "evdeRen PlotManager " & Format(Now, "yyy-MM-dd") & " " & Format(Now, "HH-mm-ss") & ".html"

            'PLANFLÄCHENSUMME ZURÜCKSETZEN
            Dim DR_AREA_SUMME As Double = 0
            ' SUM_PAGES adds pages times copies for each file the viewer can load, so a 3-page
            ' file with copies "2" adds 6; DR_AREA_SUMME adds each page area after it has been
            ' rounded to two decimals.
            Dim SUM_PAGES As Integer = 0

            'ABMESSUNGEN
            Dim PaperWidth As Double
            ' These four values are filled again by GetPaperSize and GetRotatedFileExtent for each
            ' page and reused across pages.
            Dim PaperHeight As Double
            Dim ATOD_X0 As Double
            Dim ATOD_Y0 As Double

            'WINDOWS-1252
            Dim PLOTMANAGER_SR As New IO.StreamWriter(FileIO.SpecialDirectories.MyDocuments & "\evdeRen PlotManager\" & STR_PLOTMANAGER_FILE, False, System.Text.Encoding.GetEncoding(1252))

            'DOCUMENT
            PLOTMANAGER_SR.WriteLine("<html>")

            'HEADER
            PLOTMANAGER_SR.WriteLine("<head>")
            ' The writer was opened with append set to False, so an existing record with the same
            ' time-stamped name would be overwritten; the name carries the time down to the
            ' second.
            PLOTMANAGER_SR.WriteLine("<title>evdeRen PlotManager " & My.Resources.strOUTPUTRECORD & "</title>")

            'STYLES
            PLOTMANAGER_SR.WriteLine("<style type=text/css>")
            PLOTMANAGER_SR.WriteLine("<!--")

            PLOTMANAGER_SR.WriteLine("body { scrollbar-face-color: #ffffff; scrollbar-highlight-color: #cccccc; scrollbar-3dlight-color: #cccccc; scrollbar-shadow-color: #cccccc; scrollbar-darkshadow-color: #cccccc; scrollbar-track-color: #ffffff; scrollbar-arrow-color: #cccccc; }")
            PLOTMANAGER_SR.WriteLine("body, p, td { font-family: VERDANA,ARIAL,HELVETICA; font-size: 12px; font-weight: bold; color: #000000; }")
            ' The classes pair up: head_l and field_l draw the left border of the first column,
            ' while head_r and field_r leave it out, so adjacent cells do not double the line.
            PLOTMANAGER_SR.WriteLine("td.head_l { background-color: #eeeeee; border: solid 1px #000000; white-space: nowrap; }")
            PLOTMANAGER_SR.WriteLine("td.head_r { background-color: #eeeeee; border-top: solid 1px #000000; border-right: solid 1px #000000; border-bottom: solid 1px #000000; white-space: nowrap; }")
            PLOTMANAGER_SR.WriteLine("td.field_l { border-left: solid 1px #000000; border-right: solid 1px #000000; border-bottom: solid 1px #000000; white-space: nowrap; }")
            PLOTMANAGER_SR.WriteLine("td.field_r { border-right: solid 1px #000000; border-bottom: solid 1px #000000; white-space: nowrap; }")

            PLOTMANAGER_SR.WriteLine("-->")
            PLOTMANAGER_SR.WriteLine("</style>")

            PLOTMANAGER_SR.WriteLine("</head>")

            'BODY
            PLOTMANAGER_SR.WriteLine("<body>")

            'TABLE
            PLOTMANAGER_SR.WriteLine("<table width=100% cellpadding=4 cellspacing=2>")

            'DATA
            PLOTMANAGER_SR.WriteLine("<tr><td class=head_l colspan=3>evdeRen PlotManager " & My.Resources.strOUTPUTRECORD & "</td>")
            ' The header cells span 3, 2 and 2 columns, which matches the seven columns of the
            ' data rows below.
            PLOTMANAGER_SR.WriteLine("<td class=head_r colspan=2><div align=right>" & My.Resources.strVERSION & ": " & Version & "</div></td>")
            PLOTMANAGER_SR.WriteLine("<td class=head_r colspan=2><div align=right>" & Now() & "</div></td></tr>")
            ' The folder line depends on RadioButton14, whereas the file loops choose full paths
            ' by RadioButton15.
            If RadioButton14.Checked = True Then 'MIT ORDNER
                PLOTMANAGER_SR.WriteLine("<tr><td colspan=7 class=field_l>" & My.Resources.strFOLDER & ": " & Button1.Text & "</td></tr>")
            End If
            ' If no copy was sent, Drucker is still Nothing and the plotter line shows empty text.
            PLOTMANAGER_SR.WriteLine("<tr><td colspan=7 class=field_l>" & My.Resources.strPLOTTER & ": " & Drucker & "</td></tr>")
            ' The mode reads as print only for the viewer route on RadioButton1; any other state,
            ' including both RadioButton2 routes, is recorded as copy.
            If RadioButton1.Checked = True Then
                PLOTMANAGER_SR.WriteLine("<tr><td colspan=7 class=field_l>" & My.Resources.strOUTPUTMODE & ": " & My.Resources.strPRINT & "</td></tr>")
            Else
                PLOTMANAGER_SR.WriteLine("<tr><td colspan=7 class=field_l>" & My.Resources.strOUTPUTMODE & ": " & My.Resources.strCOPY & "</td></tr>")
            End If
            PLOTMANAGER_SR.WriteLine("<tr><td colspan=7 height=10>&nbsp;</td></tr>")
            ' The seven columns, in order, are file, page, paper size, drawing size, orientation,
            ' area and copies, with length and area unit labels taken from the choice above.
            PLOTMANAGER_SR.WriteLine("<tr><td class=head_l width=100%>" & My.Resources.strFILENAME & ":</td><td class=head_r><div align=right>" & My.Resources.strPAGE & ":</div></td><td class=head_r>" & My.Resources.strPAPERSIZE & " (" & Unit & "):</td><td class=head_r>" & My.Resources.strDRAWINGSIZE & " (" & Unit & "):</td><td class=head_r>" & My.Resources.strORIENTATION & ":</td><td class=head_r><div align=right>" & My.Resources.strDRAWINGAREA & " (" & UnitArea & "):</div></td><td class=head_r><div align=right>" & My.Resources.strCOPIES & ":</div></td></tr>")

            'ÜBER ALLE DATEIN DER PLOTLISTE LOOPEN
            Dim STR_RECORD_FILENAME As String = Nothing
            ' Each file is loaded into the viewer again instead of using data from printing, so
            ' files sent by the raw or shell routes are measured as well; a file the viewer cannot
            ' load gets no row and adds nothing to either total.
            For iRec As Integer = 0 To ListView1.Items.Count - 1

                'NUR DATEIEN MIT KOPIEN
                If ListView1.Items(iRec).SubItems(3).Text <> "0" And ListView1.Items(iRec).SubItems(3).Text <> "-" Then

                    'CHECKBOXEN
                    '###KOMPLETTE DATEI###
                    If RadioButton15.Checked Then

                        'FELDOPERATION
                        STR_RECORD_FILENAME = ListView1.Items(iRec).Text

                    Else

                        '###ORDNERPFAD SAMMELN###
                        STR_RECORD_FILENAME = Button1.Text & "\" & ListView1.Items(iRec).Text

                    End If

                    ' The path is built by the same rule as in the print loop, but there is no
                    ' File.Exists check here; only the LoadFile result decides whether the file
                    ' gets rows.
                    Dateiname = STR_RECORD_FILENAME

                    'PRÜFEN, OB ZIELDATEI GELADEN WERDE KANN
                    If AxScviewer3.LoadFile(Dateiname) = SCVIEWERLib.SCFileError.SCFERR_NOERROR Then

                        'SEITENANZAHL AKTUALISIEREN
                        SUM_PAGES = SUM_PAGES + AxScviewer3.GetNumPages * CInt(ListView1.Items(iRec).SubItems(3).Text)

                        'IN DER AUSGEWÄHLTE DATEI DIE EINZELNEN BLÄTTER ANSPRECHEN (GEÄNDERT AM 16.01.2012)
                        For j As Integer = 0 To AxScviewer3.GetNumPages - 1

                            'NÄCHSTE DATEIBLATT LADEN UND ABMESSUNGEN ERMITTELN
                            AxScviewer3.CurrentPage = j
                            ' The paper size and the rotated drawing extent come back in the
                            ' viewer's units; below they are divided by 40 and then by the length
                            ' factor.
                            AxScviewer3.GetPaperSize(PaperWidth, PaperHeight)
                            AxScviewer3.GetRotatedFileExtent(ATOD_X0, ATOD_Y0)

                            'Planflächenwerte formatieren
                            PaperWidth = CDbl(Format(PaperWidth / 40 / FormatConvFact, STR_FORMAT))
                            ' Formatting with STR_FORMAT and parsing back rounds the value: with
                            ' "#0", 841.6 becomes 842; with "#0.##", 33.137 becomes 33.14.
                            PaperHeight = CDbl(Format(PaperHeight / 40 / FormatConvFact, STR_FORMAT))

                            'Objektangaben
                            ATOD_X0 = CDbl(Format(ATOD_X0 / 40 / FormatConvFact, STR_FORMAT))
                            ' The drawing extent is rounded the same way, and those rounded sides
                            ' feed the area and the orientation.
                            ATOD_Y0 = CDbl(Format(ATOD_Y0 / 40 / FormatConvFact, STR_FORMAT))

                            'PLANFLÄCHE INKLUSIVE MULTIPLE COPIES AUFSUMMIEREN
                            Dim DR_AREA As Double = ATOD_X0 * ATOD_Y0 * CDbl(ListView1.Items(iRec).SubItems(3).Text) / FormatConvFactArea / FormatConvFactArea

                            ' DR_AREA multiplies width, height and copies and then divides by the
                            ' area factor twice; for example 840 by 594 with copies "2" and factor
                            ' 1000 gives 0.99792, which is added to the sum as 1.00.
                            DR_AREA_SUMME = DR_AREA_SUMME + CDbl(Format(DR_AREA, FormatDecimalPoint))

                            Dim STR_PAGEORIENTATION As String = Nothing
                            ' Portrait only when the drawing is strictly taller than it is wide,
                            ' so equal sides count as landscape.
                            If ATOD_Y0 > ATOD_X0 Then
                                STR_PAGEORIENTATION = My.Resources.strPORTRAIT
                            Else
                                STR_PAGEORIENTATION = My.Resources.strLANDSCAPE
                            End If

                            Dim STR_PAPERSIZE As String = Nothing
                            Dim STR_DRAWINGSIZE As String = Nothing
                            Dim STR_DRAWINGAREA As String = Nothing

                            ' Comparing a Double with Nothing compares it with 0. A paper side of
                            ' 0, including one that the formatting above rounds down to 0, is
                            ' shown as "not defined" in red.
                            If PaperWidth <> Nothing And PaperHeight <> Nothing Then
                                STR_PAPERSIZE = PaperWidth & " x " & PaperHeight
                            Else
                                STR_PAPERSIZE = "<font color=" & ControlChars.Quote & "#FF0000" & ControlChars.Quote & ">" & My.Resources.strNOTDEFINED & "</font>"
                            End If

                            ' When a drawing side is 0, size and orientation show the red
                            ' not-defined text, and the area, which is then 0, is still shown but
                            ' in red.
                            If ATOD_X0 <> Nothing And ATOD_Y0 <> Nothing Then
                                STR_DRAWINGSIZE = ATOD_X0 & " x " & ATOD_Y0
                                STR_DRAWINGAREA = Format(DR_AREA, FormatDecimalPoint)
                            Else
                                STR_DRAWINGSIZE = "<font color=" & ControlChars.Quote & "#FF0000" & ControlChars.Quote & ">" & My.Resources.strNOTDEFINED & "</font>"
                                STR_PAGEORIENTATION = "<font color=" & ControlChars.Quote & "#FF0000" & ControlChars.Quote & ">" & My.Resources.strNOTDEFINED & "</font>"
                                STR_DRAWINGAREA = "<font color=" & ControlChars.Quote & "#FF0000" & ControlChars.Quote & ">" & Format(DR_AREA, FormatDecimalPoint) & "</font>"
                            End If

                            ' The row shows the list item text rather than the full path, the page
                            ' as j+1 over the total, and the copies column text exactly as stored.
                            PLOTMANAGER_SR.WriteLine("<tr><td class=field_l>" & ListView1.Items(iRec).Text & "</td><td class=field_r><div align=right>" & j + 1 & "/" & AxScviewer3.GetNumPages & "</div></td><td class=field_r>" & STR_PAPERSIZE & "</td><td class=field_r>" & STR_DRAWINGSIZE & "</td><td class=field_r>" & STR_PAGEORIENTATION & "</td><td class=field_r><div align=right>" & STR_DRAWINGAREA & "</div></td><td class=field_r><div align=right>" & ListView1.Items(iRec).SubItems(3).Text & "</div></td></tr>")

                        Next

                        'DATEI WIEDER SCHLIESEN
                        AxScviewer3.CloseFile()

                    End If

                End If

            Next

            'FOOTER
            PLOTMANAGER_SR.WriteLine("<tr><td colspan=7 height=10>&nbsp;</td></tr>")
            ' The label spans five columns, so the area total sits under the area column and the
            ' page total under the copies column; that total is pages times copies, not a count of
            ' rows.
            PLOTMANAGER_SR.WriteLine("<tr><td class=head_l colspan=5><div align=right>" & My.Resources.strTOTAL & ":</div></td>")
            PLOTMANAGER_SR.WriteLine("<td class=head_r><div align=right>" & Format(DR_AREA_SUMME, FormatDecimalPoint) & "</div></td>")
            PLOTMANAGER_SR.WriteLine("<td class=head_r><div align=right>" & SUM_PAGES & "</div></td></tr>")
            PLOTMANAGER_SR.WriteLine("<tr><td colspan=7><div align=justify>" & My.Resources.strRECORDNOTE & "</div></td></tr>")
            PLOTMANAGER_SR.WriteLine("</table>")
            PLOTMANAGER_SR.WriteLine("</body>")
            ' After the tags are written the writer is closed and the record path is passed to
            ' Process.Start, which opens it with the system's default handler for .html files.
            PLOTMANAGER_SR.WriteLine("</html>")

            'DATEI WIEDER SCHLIESEN
            PLOTMANAGER_SR.Close()

            'ÖFFNEN
            Process.Start(FileIO.SpecialDirectories.MyDocuments & "\evdeRen PlotManager\" & STR_PLOTMANAGER_FILE)

        End If

        '###FORTSCHRITTSBALKEN ZURÜCKSETZEN###
        ToolStripProgressBar1.Visible = False
        ' Only on this normal finish is every row whose copies text is not "-" set to "0", so
        ' pressing the button again sends nothing until copies are set anew; NumericUpDown2 is
        ' then zeroed and DateienZaehlenPM recounts.
        ToolStripProgressBar1.Style = ProgressBarStyle.Marquee

        '###ERNEUTES DRUCKEN ZURÜCKSETZEN###
        'ÜBER ALLE DATEIN DER PLOTLISTE LOOPEN
        For iReset As Integer = 0 To ListView1.Items.Count - 1

            'KOPIEN ZURÜCKSETZEN
            If ListView1.Items(iReset).SubItems(3).Text <> "-" Then

                'KOPIEN ZURÜCKSETZEN
                ListView1.Items(iReset).SubItems(3).Text = "0"

            End If

        Next

        'ERNEUTES DRUCKEN ZURÜCKSETZEN/NUMERICUPDOWN
        NumericUpDown2.Value = 0

        'DATEIEN NEU ZÄHLEN
        DateienZaehlenPM()

        'MELDEN
        MsgBox(My.Resources.strPLOTMANAGER & ": " & My.Resources.strCOMPLETED & "!", MsgBoxStyle.Information, Me.Text)

        ' MsgBox blocks, so focus returns to the list and the wait cursor is cleared only after
        ' the completion message has been closed.
        ListView1.Focus()

        Me.Cursor = Cursors.Default

    End Sub

    'ALLE AUSWÄHLEN
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        'SELECT ALL
        ListView1_Selector(4)

    End Sub

    'AUSWAHL AUFHEBEN
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        'SELECT NONE
        ListView1_Selector(5)

    End Sub

End Class
