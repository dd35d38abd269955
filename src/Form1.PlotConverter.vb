' Converts plot files through the AxScviewer3 control, with two entry points. The Button7 handler
' exports every checked ListView1 entry using the format, zoom, colour depth and resolution chosen
' on the form. CMDLine_Converter exports one file to one or more formats taken from command-line
' switches, then closes the form. For each file, both follow the same order: LoadFile, pen setup
' (CheckPenSetFile plus UsePenTable, or a reset of all pens), writer settings, an overwrite check,
' Export, a comparison of last-write times to detect missing output, and CloseFile. The other
' handlers close a viewer tab with its comparison document, start a second instance on the current
' file, and keep dependent controls and captions in step with radio-button choices.
Imports System.IO
Imports System.Runtime.InteropServices
Imports SCVIEWERLib
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Batch export of the checked list entries. Label22's text is read as the count of files to
    ''' process; it is both the early-exit test and the progress bar maximum. Leaving early by a
    ''' missing source file or a failed pen check ends the whole run without the completion message.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        'wenn keine Dateien geöffnet, Meldung ausgeben
        If CInt(Label22.Text) < 1 Then
            MsgBox(My.Resources.strPLOTCONVERTER & ": " & My.Resources.strNOFILESSELECTED & "!", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        ' The cursor and progress bar set here are put back on every exit path below: the two
        ' early aborts inside the loop and the normal end.
        Me.Cursor = Cursors.WaitCursor
        ToolStripProgressBar1.Style = ProgressBarStyle.Blocks
        ToolStripProgressBar1.Value = 0
        ToolStripProgressBar1.Minimum = 0
        ToolStripProgressBar1.Maximum = Label22.Text
        ToolStripProgressBar1.Visible = True

        ' Ausgabemodus für AccuSoft PDFWriter festlegen
        Dim strExportFormat As String = Mid(ComboBox2.Text, ComboBox2.Text.IndexOf(" - ") + 4,
                                        ComboBox2.Text.IndexOf(" (") - ComboBox2.Text.IndexOf(" - ") - 3)
        ' The format between " - " and " (" of the combo text is cut out using Mid, which counts
        ' from 1. IndexOf counts from 0, so +4 lands just past " - ". For "X - pdf (y)", " - " is
        ' at 1 and " (" at 7, giving Mid(text, 5, 3) = "pdf".
        strExportFormat = LCase(strExportFormat)
        ' strFolderFormat names the optional subfolder. It equals the export format except for the
        ' PDF/A variants, which keep a distinct folder name while exporting as "pdf".
        Dim strFolderFormat As Object = strExportFormat
        ' The writer starts in automatic PDF mode on every run, so a PDF/A mode set by an earlier
        ' run does not stick.
        AxScviewer3.PDFWriterFormat = SCPDFWriterFormat.SCPDFWFT_PDFAUTO
        If strExportFormat = "pdf/a-1b" Then
            AxScviewer3.PDFWriterFormat = SCPDFWriterFormat.SCPDFWFT_PDFA1B
            strExportFormat = "pdf"
            strFolderFormat = "pdfa-1b"
        End If
        If strExportFormat = "pdf/a-2b" Then
            AxScviewer3.PDFWriterFormat = SCPDFWriterFormat.SCPDFWFT_PDFA2B
            strExportFormat = "pdf"
            strFolderFormat = "pdfa-2b"
        End If

        ' Dateiendung des Ausgabeformats verarbeiten
        Dim Dateiendung As String = Mid(ComboBox2.Text, 3, 3)
        ' The file extension is characters 3 to 5 of the combo text, trimmed. A two-letter
        ' extension padded with a space therefore comes out as two letters.
        Dateiendung = Trim(Dateiendung)

        'Zoomfaktor umrechnen
        Dim Zoom As Double = NumericUpDown5.Value / 100
        ' Index 0 maps to 8 and index 1 to 24. Any other index, including -1 for no selection, is
        ' passed to Export unchanged.
        Dim ColorDepth As Integer = ComboBox3.SelectedIndex
        Select Case ColorDepth
            Case 0 : ColorDepth = 8
            Case 1 : ColorDepth = 24
        End Select

        ' Indexes 0 to 3 map to 75, 150, 300 and 600. Any other index passes through as the raw
        ' number.
        Dim Resol As Integer = ComboBox4.SelectedIndex
        Select Case Resol
            Case 0 : Resol = 75
            Case 1 : Resol = 150
            Case 2 : Resol = 300
            Case 3 : Resol = 600
        End Select

        Dim strPlotDateiQuelle As String = Nothing
        Dim strPfadName As String = Nothing
        ' strOpenedFolder holds the folder of the previous checked file, so Explorer is not
        ' reopened for consecutive files from the same folder.
        Dim strOpenedFolder As String = Nothing

        ' verwendete Plot-Dateien einzeln verarbeiten
        For i As Integer = 0 To ListView1.Items.Count - 1

            ' Reset per item so a skipped item cannot reuse the previous target path.
            Dim PlotDateiZiel As String = Nothing

            'wenn Datei für die Verarbeitung ausgewählt wurde
            If ListView1.Items(i).Checked = True Then

                'Option 'kein Quellverzeichnis' eingebaut
                Select Case RadioButton15.Checked
                    ' With RadioButton15 checked, the list text is already a full path. Otherwise
                    ' Button1's caption supplies the folder prefix.
                    Case True : strPlotDateiQuelle = ListView1.Items(i).Text
                    Case False : strPlotDateiQuelle = Button1.Text & "\" & ListView1.Items(i).Text
                End Select

                'wenn Datei nicht mehr existiert wegen Verlust/Löschung etc.
                If File.Exists(strPlotDateiQuelle) = False Then
                    ' A missing source drops its list entry, recounts through DateienZaehlenPC and
                    ' ends the whole run. Checked items after it are not processed.
                    MsgBox(My.Resources.strFILENOTFOUND & ": '" & strPlotDateiQuelle & "'!",
                               MsgBoxStyle.Exclamation, Me.Text)
                    ListView1.Items(i).Remove()
                    ToolStripProgressBar1.Visible = False
                    ToolStripProgressBar1.Style = ProgressBarStyle.Marquee
                    DateienZaehlenPC()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                'Plot-Datei aufsplitten in Dateiname und Dateipfad
                strPfadName = strPlotDateiQuelle.Substring(0, strPlotDateiQuelle.LastIndexOfAny("\/"))

                'Plotdatei-Ziel weitestgehend zusammenbasteln
                Dim PlotDateiName As New System.IO.FileInfo(strPlotDateiQuelle)
                ' The name is rebuilt from all dot-separated parts except the last. "a.b.plt"
                ' gives "a.b", and a name without a dot is kept whole because the loop does not
                ' run.
                Dim strDateinameSplit As String() = Split(PlotDateiName.Name, ".")
                PlotDateiZiel = strDateinameSplit(0)
                For n As Integer = 1 To UBound(strDateinameSplit) - 1
                    PlotDateiZiel = PlotDateiZiel & "." & strDateinameSplit(n)
                Next n

                'mit oder ohne Unterordner?
                If CheckBox4.Checked = True Then ' wenn: Ordner erzeugen
                    ' A failure to create the folder is ignored here. If the folder is then
                    ' absent, the timestamp comparison after Export is what reports the missing
                    ' output.
                    Try
                        System.IO.Directory.CreateDirectory(strPfadName & "\" & strFolderFormat)
                    Catch
                    End Try
                    ' For "c:\p\a.plt" with folder "pdfa-1b" and extension "pdf", the target is
                    ' "c:\p\pdfa-1b\a.pdf".
                    PlotDateiZiel = strPfadName & "\" & strFolderFormat & "\" & PlotDateiZiel & "." & Dateiendung
                Else 'wenn: kein Ordner erzeugen
                    ' Without a subfolder, the output goes beside the source, e.g. "c:\p\a.pdf".
                    PlotDateiZiel = strPfadName & "\" & PlotDateiZiel & "." & Dateiendung
                End If

                'Dateizähler erhöhen und in Taskleiste übernehmen
                ToolStripProgressBar1.Value += 1

                ' gewählte Plot-Datei öffnen
                If AxScviewer3.LoadFile(strPlotDateiQuelle) = SCFileError.SCFERR_NOERROR Then

                    'Stift-Einstellungen
                    AxScviewer3.UsePenTable = My.Settings.PersonalPenSettings
                    ' With the personal pen table enabled, a failed CheckPenSetFile closes the
                    ' loaded file and aborts the whole batch.
                    If AxScviewer3.UsePenTable = True Then
                        If CheckPenSetFile() = False Then
                            AxScviewer3.CloseFile()
                            ToolStripProgressBar1.Visible = False
                            ToolStripProgressBar1.Style = ProgressBarStyle.Marquee
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        Else
                            UsePenTable()
                        End If
                    Else
                        ' Without a pen table, all 256 pen indexes 0 to 255 are put to the normal
                        ' state before export.
                        For n As Integer = 0 To 255
                            AxScviewer3.SetPenState(n, SCPenState.SCPS_NORMAL)
                        Next n
                    End If


                    'Einheit im DXF-Writer festlegen
                    If My.Settings.Units = 0 Then ' 0 = mm

                        ' Units 0 selects millimetres for the DXF writer; any other value gives
                        ' inches.
                        AxScviewer3.DXFWriterMM = VARIANT_BOOL.BOOL_TRUE
                    Else ' 1 = inches
                        AxScviewer3.DXFWriterMM = VARIANT_BOOL.BOOL_FALSE
                    End If

                    'Graustufen und monochrom einstellen
                    AxScviewer3.Grayscale = RadioButton7.Checked
                    ' Grayscale and monochrome follow RadioButton7 and RadioButton8 directly.
                    AxScviewer3.Monochrome = RadioButton8.Checked

                    'Text-Rotation festlegen
                    AxScviewer3.Rotation = NumericUpDown6.Value

                    'Ausgabedatei Info holen
                    Dim PlotInfoVorher As New IO.FileInfo(PlotDateiZiel)
                    ' The last-write time is taken as a string before export and compared with the
                    ' value read afterwards. For a file that does not exist, both reads return the
                    ' same fixed placeholder, so an export that writes nothing shows as unchanged.
                    Dim ZeitVorher As String = PlotInfoVorher.LastWriteTime.ToString

                    'Datei schon vorhanden? --> Überschreiben?
                    Dim boolExportDoFlag As Boolean = True 'entscheidet ob Export ausgeführt wird
                    ' A new file is exported without asking. Exceptions from Export are swallowed
                    ' here and surface only through the timestamp check.
                    If PlotInfoVorher.Exists = False Then
                        Try
                            AxScviewer3.Export(PlotDateiZiel,
                                           strExportFormat, Zoom, ColorDepth, Resol)
                        Catch : End Try
                    Else
                        'soll Datei überschrieben werden?
                        If MsgBox(My.Resources.strFILEALREADYEXISTS & ": '" & PlotDateiZiel & "'. " &
                                  My.Resources.strOVERWRITE & "?", vbYesNo + vbQuestion, Me.Text) = vbYes Then
                            'Datei wird überschrieben
                            AxScviewer3.Export(PlotDateiZiel,
                                           strExportFormat, Zoom, ColorDepth, Resol)
                        Else
                            ' Declining the overwrite clears the flag, so an unchanged timestamp
                            ' is not reported as a failure.
                            boolExportDoFlag = False
                        End If
                    End If


                    'Info Ausgabedatei holen
                    Dim PlotInfoNachher As New IO.FileInfo(PlotDateiZiel)
                    ' The second reading is compared against ZeitVorher. Equal strings with the
                    ' flag still set mean no new output was written.
                    Dim ZeitNachher As String = PlotInfoNachher.LastWriteTime.ToString
                    'Testen ob Datei erstellt wurde
                    If boolExportDoFlag = True And ZeitVorher = ZeitNachher Then
                        ' This only warns; the loop continues with the next file after the
                        ' message.
                        MsgBox(My.Resources.strPLOTCONVERTER & ": " & My.Resources.strFILEACCESSDENIED &
                               "!" & vbCrLf & vbCrLf & "'" & PlotDateiZiel & "' " & My.Resources.strCOULDNOTBECREATED & "!",
                               MsgBoxStyle.Exclamation, Me.Text)
                    End If

                    'aktuelle Datei wieder schliessen
                    AxScviewer3.CloseFile()
                Else
                    ' A source that fails to load is reported, and the loop goes on to the next
                    ' checked entry.
                    MsgBox(My.Resources.strNOPLOTFILE & "!" & vbCrLf & vbCrLf & "'" & strPlotDateiQuelle & "'",
                           MsgBoxStyle.Exclamation, Me.Text)
                End If

                ' Each folder is opened once, not once for every file in it.
                'Explorer öffnen wenn gewünscht
                If CheckBox5.Checked = True And CheckBox4.Checked = True And strOpenedFolder <> strPfadName Then
                    ' With subfolders on, the format folder is opened, and a failure to start it
                    ' is ignored.
                    Try
                        Process.Start(strPfadName & "\" & strFolderFormat)
                    Catch : End Try

                End If

                'Explorer öffnen wenn gewünscht
                If CheckBox5.Checked = True And CheckBox4.Checked = False And strOpenedFolder <> strPfadName Then
                    ' Without subfolders, the source folder itself is opened.
                    Process.Start(strPfadName)
                End If
                ' Only the immediately previous folder is remembered. Files alternating between
                ' two folders reopen each folder every time.
                strOpenedFolder = strPfadName
            End If
        Next

        ' The bar goes back to marquee style, its idle state used elsewhere in the form.
        ToolStripProgressBar1.Visible = False
        ToolStripProgressBar1.Style = ProgressBarStyle.Marquee

        'Auswahl beibehalten?
        If MsgBox(My.Resources.strKEEPCURRENTFILESELECTION & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question,
                  Me.Text) = MsgBoxResult.No Then
            'Alle Häkchen der Dateien im Listview entfernen
            For c As Integer = 0 To ListView1.Items.Count - 1
                ' Unchecking every entry, followed by the recount, resets Label22 for the next
                ' run.
                ListView1.Items(c).Checked = False
            Next
            'Zähler neu aufrufen
            DateienZaehlenPC()
        End If

        ' The fifth format entry gets the extra completion note from strDXFNOTE; all others get
        ' the plain completion message.
        If ComboBox2.SelectedIndex = 4 Then
            MsgBox(My.Resources.strPLOTCONVERTER & ": " & My.Resources.strCOMPLETED & "!" & vbCrLf & vbCrLf &
                   My.Resources.strPLEASENOTE & ":" & vbCrLf &
                   My.Resources.strDXFNOTE & ".", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(My.Resources.strPLOTCONVERTER & ": " & My.Resources.strCOMPLETED & "!",
                   MsgBoxStyle.Information, Me.Text)
        End If

        'Focus auf ListView festlegen
        ListView1.Focus()
        ' The cursor is restored only on this normal path and on the two early aborts above.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Starts another instance of this program, passing AxScviewerCurrentFile as its argument
        ' string unchanged.
        Process.Start(Application.ExecutablePath, AxScviewerCurrentFile)
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' Hands selection handling to ListView1_Selector with 3.
        ListView1_Selector(3)
    End Sub

    ''' <summary>
    ''' Shared by Button9, Button10 and Button11. The tab to close is whichever tab is selected, and
    ''' its index picks the slots in the PlotViewer arrays.
    ''' </summary>
    Private Sub CloseViewerButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click, Button10.Click, Button11.Click
        ' The comparison document and its menu entries are removed before the main file closes, so
        ' no page switch is left visible for a closed file.
        Viewer.CloseCompareDocument()
        PlotViewerCompFile(TabControl1.SelectedIndex) = Nothing
        PlotViewerCompFull(TabControl1.SelectedIndex) = Nothing

        ToolStripComboBox1.Visible = False
        ToolStripSeparator20.Visible = False
        Page1ToolStripMenuItem.Visible = False
        Page2ToolStripMenuItem.Visible = False

        Viewer.CloseFile()
        PlotViewerPathName(TabControl1.SelectedIndex) = Nothing
        PlotViewerFileName(TabControl1.SelectedIndex) = Nothing
        ' The caption is reset to the resource text plus the tab index; tab 2 becomes
        ' strPLOTVIEWER & " 2".
        TabControl1.SelectedTab.Text = My.Resources.strPLOTVIEWER & " " & TabControl1.SelectedIndex
        ' Switching to tab 0 happens last because every line above reads SelectedIndex to find the
        ' tab being closed.
        TabControl1.SelectedIndex = 0
    End Sub

    'Plot-Converter (PDF etc.) im Kommandozeilenmodus funktionsfähig machen
    Private Sub CMDLine_Converter(ByVal strCMDLine As String)

        ' Lowercasing makes the switches case-insensitive; the file paths are read from the line
        ' as given.
        Dim strCMDLineGiven As String = strCMDLine
        ' Every switch search below uses this lowered copy. The file path and the /p path are cut
        ' from strCMDLineGiven at the same positions, which assumes LCase does not change the
        ' length.
        strCMDLine = LCase(strCMDLine)
        ' Any run-time error from here on, such as a failed CDbl or CInt or a negative Mid length,
        ' jumps to CMDLineError. That shows the error message and closes the form.
        On Error GoTo CMDLineError

        'Grundvariablen festlegen
        Dim strPlotDateiQuelle As String = Nothing
        ' These receive their defaults below when the matching switch is absent: scale 1, rotation
        ' 0, depth 24, resolution 300.
        Dim dblZoomF As Double
        Dim dblRotation As Double
        Dim intColorD As Integer
        Dim intResoD As Integer

        'Plot-Datei aufsplitten in Dateiname und Dateipfad
        Dim intDatei As Integer = 0
        ' The source path is everything before the first "/", minus the one character just before
        ' it, which is usually the separating space. Without any "/", the length becomes negative
        ' and Mid raises an error, so the line counts as invalid.
        Dim strCMDLineTemp As String = Mid(strCMDLineGiven, 1, strCMDLine.IndexOf("/") - 1)

        'Anführungszeichen entfernen
        strCMDLineTemp = Replace(strCMDLineTemp, Chr(34), "")
        ' Quotes are removed before trimming, so a quoted path with surrounding spaces reduces to
        ' the bare path.
        strCMDLineTemp = Trim(strCMDLineTemp)

        ' Conversion proceeds only when CheckIfPlotFile accepts the path; anything else goes to
        ' the error handler.
        If CheckIfPlotFile(strCMDLineTemp) = True Then
            strPlotDateiQuelle = strCMDLineTemp

            'Dateiformate einlesen
            Dim arrDateiformat As String() = Nothing
            ' /e is mandatory. Each switch value starts 4 positions after the 0-based index,
            ' skipping "/e(", and ends before the next ")". "/e(pdf, png)" gives "pdf, png".
            If strCMDLine.IndexOf("/e") > -1 Then
                strCMDLineTemp = Nothing
                strCMDLineTemp = Mid(strCMDLine, strCMDLine.IndexOf("/e") + 4)
                strCMDLineTemp = Mid(strCMDLineTemp, 1, strCMDLineTemp.IndexOf(")"))
                strCMDLineTemp = Trim(strCMDLineTemp)

                ' The list is split on commas and each token trimmed. Every token must be one of
                ' the names below, so an empty token from "pdf,,png" is rejected. Duplicates are
                ' accepted and exported twice.
                arrDateiformat = Split(strCMDLineTemp, ",")
                For iDateiformat As Integer = 0 To UBound(arrDateiformat)
                    arrDateiformat(iDateiformat) = Trim(arrDateiformat(iDateiformat))
                    If arrDateiformat(iDateiformat) <> "bmp" And
                        arrDateiformat(iDateiformat) <> "cals" And
                        arrDateiformat(iDateiformat) <> "cgm" And
                        arrDateiformat(iDateiformat) <> "dwf" And
                        arrDateiformat(iDateiformat) <> "dxf" And
                        arrDateiformat(iDateiformat) <> "emf" And
                        arrDateiformat(iDateiformat) <> "gbr" And
                        arrDateiformat(iDateiformat) <> "jpeg" And
                        arrDateiformat(iDateiformat) <> "pcx" And
                        arrDateiformat(iDateiformat) <> "pdf" And
                        arrDateiformat(iDateiformat) <> "pdfa-1b" And
                        arrDateiformat(iDateiformat) <> "pdfa-2b" And
                        arrDateiformat(iDateiformat) <> "pdfraster" And
                        arrDateiformat(iDateiformat) <> "png" And
                        arrDateiformat(iDateiformat) <> "ps" And
                        arrDateiformat(iDateiformat) <> "svg" And
                        arrDateiformat(iDateiformat) <> "tiff" And
                        arrDateiformat(iDateiformat) <> "wmf" Then
                        GoTo CMDLineError
                    End If
                Next iDateiformat
            Else
                ' Without /e there is nothing to export, which counts as an error.
                GoTo CMDLineError
            End If


            'Zoomfaktor umrechnen
            If strCMDLine.IndexOf("/s") > -1 Then
                strCMDLineTemp = Nothing
                strCMDLineTemp = Mid(strCMDLine, strCMDLine.IndexOf("/s") + 4)
                strCMDLineTemp = Mid(strCMDLineTemp, 1, strCMDLineTemp.IndexOf(")"))
                strCMDLineTemp = Trim(strCMDLineTemp)
                ' CDbl parses with the current culture, so the dot is replaced by its decimal
                ' separator first. "/s(62.5)" becomes 62.5 and then 0.625. Without /s the scale is 1.
                dblZoomF = CDbl(Replace(strCMDLineTemp, ".", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)) / 100
                ' A scale of zero or below is rejected; there is no upper limit.
                If dblZoomF <= 0 Then GoTo CMDLineError
            Else
                dblZoomF = 1
            End If

            'Schriftrotation für AccuSoft PDFWriter festlegen
            If strCMDLine.IndexOf("/r") > -1 Then
                strCMDLineTemp = Nothing
                strCMDLineTemp = Mid(strCMDLine, strCMDLine.IndexOf("/r") + 4)
                strCMDLineTemp = Mid(strCMDLineTemp, 1, strCMDLineTemp.IndexOf(")"))
                strCMDLineTemp = Trim(strCMDLineTemp)
                dblRotation = CDbl(Replace(strCMDLineTemp, ".", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator))
                ' Any value from 0 to 270 inclusive is accepted, not only multiples of 90. A value
                ' outside that range is an error.
                If dblRotation < 0 Or dblRotation > 270 Then GoTo CMDLineError
            Else
                dblRotation = 0
            End If

            'Farbtiefe AccuSoft PDFWriter festlegen
            If strCMDLine.IndexOf("/b") > -1 Then
                strCMDLineTemp = Nothing
                strCMDLineTemp = Mid(strCMDLine, strCMDLine.IndexOf("/b") + 4)
                strCMDLineTemp = Mid(strCMDLineTemp, 1, strCMDLineTemp.IndexOf(")"))
                strCMDLineTemp = Trim(strCMDLineTemp)
                ' Only 8 or 24 pass; text that CInt cannot convert reaches the error handler
                ' through On Error.
                intColorD = CInt(strCMDLineTemp)
                If intColorD <> 8 And intColorD <> 24 Then GoTo CMDLineError
            Else
                intColorD = 24
            End If

            'Auflösung für CAL und BMP
            If strCMDLine.IndexOf("/d") > -1 Then
                strCMDLineTemp = Nothing
                strCMDLineTemp = Mid(strCMDLine, strCMDLine.IndexOf("/d") + 4)
                strCMDLineTemp = Mid(strCMDLineTemp, 1, strCMDLineTemp.IndexOf(")"))
                strCMDLineTemp = Trim(strCMDLineTemp)
                intResoD = CInt(strCMDLineTemp)
                ' Only the four resolutions the form also offers pass.
                If intResoD <> 75 And intResoD <> 150 And intResoD <> 300 And intResoD <> 600 Then GoTo CMDLineError
            Else
                intResoD = 300
            End If

            'Zwischenspeicher temporär erweitern, um individuelle Einstellungen hineinzuschreiben
            Dim OldPPSCurrent As String = My.Settings.PersonalPenSettingsCurrent

            ' /p replaces the current pen table file for this run. The saved value in
            ' OldPPSCurrent is written back after the exports. Without /p, UsePenTable keeps
            ' whatever the control already holds.
            If strCMDLine.IndexOf("/p") > -1 Then
                strCMDLineTemp = Nothing
                ' The pen file path is cut from the original-case line so that its casing is kept;
                ' any quotes are then removed.
                strCMDLineTemp = Mid(strCMDLineGiven, strCMDLine.IndexOf("/p") + 4)
                strCMDLineTemp = Mid(strCMDLineTemp, 1, strCMDLineTemp.IndexOf(")"))
                strCMDLineTemp = Replace(strCMDLineTemp, Chr(34), "")
                strCMDLineTemp = Trim(strCMDLineTemp)
                If IO.File.Exists(strCMDLineTemp) = True Then
                    AxScviewer3.UsePenTable = True
                    My.Settings.PersonalPenSettingsCurrent = strCMDLineTemp
                Else
                    AxScviewer3.UsePenTable = False
                    ' A /p naming a missing file is an error rather than falling back to no pen
                    ' table.
                    GoTo CMDLineError
                End If
            End If

            ' Dateiname aufsplitten
            Dim strDateiname As String = strPlotDateiQuelle
            ' The folder part before the last separator becomes the output folder for every
            ' format.
            Dim strPfadName As String = strDateiname.Substring(0, strDateiname.LastIndexOfAny("\/"))
            ' This keeps the name after the last "\" without its extension. "c:\p\a.b.plt" gives
            ' "a.b", and a name without a dot is kept whole.
            strDateiname = Path.GetFileNameWithoutExtension(strDateiname.Substring(strDateiname.LastIndexOfAny("\/") + 1))

            ' gewählte Plot-Datei öffnen
            If AxScviewer3.LoadFile(strPlotDateiQuelle) <> SCFileError.SCFERR_NOERROR Then GoTo CMDLineError

            ' Rotation einstellen
            AxScviewer3.Rotation = dblRotation

            'Stift-Einstellungen benutzen
            If AxScviewer3.UsePenTable = True Then
                ' Pen setup follows the loaded file, as in the button handler. A failed
                ' CheckPenSetFile closes the file and ends the run as an error.
                If CheckPenSetFile() = False Then
                    AxScviewer3.CloseFile()
                    GoTo CMDLineError
                Else
                    UsePenTable()
                End If
            Else
                ' Without a pen table, all 256 pens are set to normal.
                For n As Integer = 0 To 255
                    AxScviewer3.SetPenState(n, SCPenState.SCPS_NORMAL)
                Next n
            End If

            ' Graustufen einstellen
            If strCMDLine.IndexOf("/g") > -1 Then
                ' /g and /m are plain presence switches, so both can be on at once.
                AxScviewer3.Grayscale = True
            Else
                AxScviewer3.Grayscale = False
            End If

            ' Monochrom einstellen
            If strCMDLine.IndexOf("/m") > -1 Then
                AxScviewer3.Monochrome = True
            Else
                AxScviewer3.Monochrome = False
            End If

            ' Ausgabedateien durchlaufen
            For intDatei = 0 To UBound(arrDateiformat)
                ' Starts from the bare name; the folder and extension are added once the format is
                ' known.
                Dim strPlotDateiZiel As String = strDateiname
                Dim Endung As String = Nothing
                Dim strFormatForSubfolder As String = Nothing

                ' Maps each token to its file extension and subfolder name. The PDF tokens also
                ' set the writer mode, which stays in effect for later tokens until another PDF
                ' token changes it.
                Select Case arrDateiformat(intDatei)
                    Case "bmp" : Endung = "bmp" : strFormatForSubfolder = Endung
                    Case "cals" : Endung = "cal" : strFormatForSubfolder = Endung
                    Case "cgm" : Endung = "cgm" : strFormatForSubfolder = Endung
                    Case "dwf" : Endung = "dwf" : strFormatForSubfolder = Endung
                    Case "dxf" : Endung = "dxf" : strFormatForSubfolder = Endung
                    Case "emf" : Endung = "emf" : strFormatForSubfolder = Endung
                    Case "gbr" : Endung = "gbr" : strFormatForSubfolder = Endung
                    Case "jpeg" : Endung = "jpg" : strFormatForSubfolder = Endung
                    Case "pcx" : Endung = "pcx" : strFormatForSubfolder = Endung
                    Case "pdf" : Endung = "pdf" : strFormatForSubfolder = "pdf" : AxScviewer3.PDFWriterFormat = SCPDFWriterFormat.SCPDFWFT_PDFAUTO
                    ' The PDF/A tokens are rewritten to "pdf" in the array because that array
                    ' entry is what Export receives. "pdfa-1b" thus exports as "pdf" in PDF/A-1b
                    ' mode into folder "pdfa-1b".
                    Case "pdfa-1b" : Endung = "pdf" : strFormatForSubfolder = "pdfa-1b" : AxScviewer3.PDFWriterFormat = SCPDFWriterFormat.SCPDFWFT_PDFA1B : arrDateiformat(intDatei) = "pdf"
                    Case "pdfa-2b" : Endung = "pdf" : strFormatForSubfolder = "pdfa-2b" : AxScviewer3.PDFWriterFormat = SCPDFWriterFormat.SCPDFWFT_PDFA2B : arrDateiformat(intDatei) = "pdf"
                    ' "pdfraster" keeps its own token for Export, uses automatic mode, and gets
                    ' its own subfolder.
                    Case "pdfraster" : Endung = "pdf" : strFormatForSubfolder = "pdfraster" : AxScviewer3.PDFWriterFormat = SCPDFWriterFormat.SCPDFWFT_PDFAUTO
                    Case "png" : Endung = "png" : strFormatForSubfolder = Endung
                    Case "ps" : Endung = "ps" : strFormatForSubfolder = Endung
                    Case "svg" : Endung = "svg" : strFormatForSubfolder = Endung
                    Case "tiff" : Endung = "tif" : strFormatForSubfolder = Endung
                    Case "wmf" : Endung = "wmf" : strFormatForSubfolder = Endung
                End Select

                'Unterordner?
                If strCMDLine.IndexOf("/f") > -1 Then
                    ' With /f, each format gets its own subfolder. A failure to create it goes to
                    ' the error handler through On Error.
                    System.IO.Directory.CreateDirectory(strPfadName & "\" & strFormatForSubfolder)
                    ' "c:\p\a.plt" with /f and "tiff" gives "c:\p\tif\a.tif".
                    strPlotDateiZiel = strPfadName & "\" & strFormatForSubfolder & "\" & strPlotDateiZiel & "." & Endung
                Else
                    ' Without /f, all outputs sit beside the source, e.g. "c:\p\a.tif".
                    strPlotDateiZiel = strPfadName & "\" & strPlotDateiZiel & "." & Endung
                End If

                ' Einheit einstellen für DXF
                If My.Settings.Units = 0 Then ' 0 = mm
                    ' The unit is reapplied for every format, from the same Units setting the form
                    ' uses.
                    AxScviewer3.DXFWriterMM = VARIANT_BOOL.BOOL_TRUE
                Else ' 1 = inches
                    AxScviewer3.DXFWriterMM = VARIANT_BOOL.BOOL_FALSE
                End If

                ' Ausgabeinfo holen
                Dim PlotInfoVorher As New IO.FileInfo(strPlotDateiZiel)
                ' Same before/after timestamp comparison as the button handler, done per output
                ' format.
                Dim ZeitVorher As String = PlotInfoVorher.LastWriteTime.ToString

                ' Dateiüberschreiben?
                Dim doExportBool As Boolean = True
                ' Without /o, an existing output triggers a prompt. With /o, it is overwritten
                ' silently.
                If strCMDLine.IndexOf("/o") = -1 Then
                    If PlotInfoVorher.Exists = False Then
                        ' Datei noch nicht vorhanden, also exportieren
                        AxScviewer3.Export(strPlotDateiZiel, arrDateiformat(intDatei),
                           dblZoomF, intColorD, intResoD)
                    Else
                        'Datei vorhanden, also erstmal nachfragen
                        If MsgBox(My.Resources.strFILEALREADYEXISTS & ": '" & strPlotDateiZiel & "'. " &
                                  My.Resources.strOVERWRITE & "?", vbYesNo + vbQuestion, Me.Text) = vbYes Then
                            AxScviewer3.Export(strPlotDateiZiel, arrDateiformat(intDatei),
                               dblZoomF, intColorD, intResoD)
                        Else
                            ' A declined overwrite is skipped without the failure message.
                            doExportBool = False
                        End If
                    End If
                Else
                    ' /o exports unconditionally, even over an existing file.
                    AxScviewer3.Export(strPlotDateiZiel, arrDateiformat(intDatei),
                       dblZoomF, intColorD, intResoD)
                End If


                'Info Ausgabedatei holen
                Dim PlotInfoNachher As New IO.FileInfo(strPlotDateiZiel)
                ' The after-reading is compared with ZeitVorher to see whether Export actually
                ' wrote the file.
                Dim ZeitNachher As String = PlotInfoNachher.LastWriteTime.ToString
                'Testen ob Datei erstellt wurde
                If doExportBool = True And ZeitVorher = ZeitNachher Then
                    ' A failed output only warns; the remaining formats are still exported.
                    MsgBox(My.Resources.strPLOTCONVERTER & ": " & My.Resources.strFILEACCESSDENIED &
                           "!" & vbCrLf & vbCrLf & "'" & strPlotDateiZiel & "' " & My.Resources.strCOULDNOTBECREATED & "!",
                           MsgBoxStyle.Exclamation, Me.Text)
                End If
            Next intDatei

            'aktuelle Datei wieder schliessen
            AxScviewer3.CloseFile()

            'Nix erfolgt?
            If strCMDLine.IndexOf("/n") = -1 Then
                ' /n suppresses only this completion message, not prompts or warnings.
                MsgBox(My.Resources.strPLOTCONVERTER & ": " & My.Resources.strCOMPLETED & "!",
                   MsgBoxStyle.Information, Me.Text)
            End If

            'Zwischenspeicher wiederherstellen
            My.Settings.PersonalPenSettingsCurrent = OldPPSCurrent

            'Programm beenden
            Me.Close()

        Else : GoTo CMDLineError
        End If

        ' The normal path leaves here so the error routine below runs only through GoTo or On
        ' Error.
        Exit Sub

        'Fehlerroutine
CMDLineError:
        ' All invalid input ends up here: bad or missing switches, rejected files, and run-time
        ' errors.
        MsgBox(My.Resources.strCOMMANDLINEERROR & "!", MsgBoxStyle.Critical, Me.Text)
        ' Closing the form ends the command-line run in both the success and error cases.
        Me.Close()

    End Sub

    ''' <summary>
    ''' All four radio buttons share this handler, and a change fires it for both the unchecked and
    ''' the newly checked button. The body reads only the current state, so running it twice gives
    ''' the same result.
    ''' </summary>
    Private Sub RadioButton_OutputMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged, RadioButton1.CheckedChanged, RadioButton13.CheckedChanged, RadioButton12.CheckedChanged
        ' RadioButton1 enables the layout controls. NumericUpDown3 and Label17 stay disabled while
        ' CheckBox1 is checked, and ComboBox1 stays disabled while RadioButton13 is checked.
        If RadioButton1.Checked = True Then
            'Formatfeld für Ausgabedateien
            Button4.Text = RadioButton1.Text
            ' Filter und Listview aktualisieren
            RadioButton3.Enabled = True ' 1-seitig
            RadioButton4.Enabled = True ' A4
            RadioButton5.Enabled = True
            NumericUpDown4.Enabled = True ' % Zoom
            Label18.Enabled = True '% Zoom
            CheckBox1.Enabled = True ' A3/A4-Format
            CheckBox2.Enabled = True ' Schriftskalierung
            If CheckBox1.Checked = False Then
                NumericUpDown3.Enabled = True ' Schriftskalierung
                Label17.Enabled = True ' Schriftskalierung
            Else
                NumericUpDown3.Enabled = False ' Schriftskalierung
                Label17.Enabled = False ' Schriftskalierung
            End If
            RadioButton12.Enabled = True
            RadioButton13.Enabled = True
            If RadioButton13.Checked = True Then
                ComboBox1.Enabled = False 'ausgewähltes Zielverzeichnis
            Else
                ComboBox1.Enabled = True 'ausgewähltes Zielverzeichnis
            End If
        Else
            'Formatfeld für Ausgabedateien
            Button4.Text = RadioButton2.Text
            ' Filter und Listview aktualisieren
            RadioButton3.Enabled = False ' 1-seitig
            RadioButton4.Enabled = False ' A4
            RadioButton5.Enabled = False
            NumericUpDown3.Enabled = False ' Schriftskalierung
            NumericUpDown4.Enabled = False ' % Zoom
            Label17.Enabled = False ' Schriftskalierung
            Label18.Enabled = False '% Zoom
            CheckBox1.Enabled = False ' A3/A4-Format
            CheckBox2.Enabled = False ' Schriftskalierung
            RadioButton12.Enabled = False
            RadioButton13.Enabled = False
            ' In the other mode ComboBox1 is always enabled, whatever RadioButton13 holds.
            ComboBox1.Enabled = True 'ausgewähltes Zielverzeichnis
        End If
        ' Calls the list's selection handler directly so the list view reflects the new mode at
        ' once.
        ListView1_SelectedIndexChanged(ListView1, System.EventArgs.Empty)
    End Sub
    ''' <summary>
    ''' Sets Button2's caption from the resource text with "%" replaced by the viewer number. If
    ''' none of the three radio buttons is checked, the caption is left unchanged.
    ''' </summary>
    Private Sub RadioButton_PlotViewer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged, RadioButton10.CheckedChanged, RadioButton9.CheckedChanged
        If RadioButton9.Checked = True Then
            Button2.Text = My.Resources.strOPENFILEINPLOTVIEWER.Replace("%", "1")
        End If
        If RadioButton10.Checked = True Then
            Button2.Text = My.Resources.strOPENFILEINPLOTVIEWER.Replace("%", "2")
        End If
        If RadioButton11.Checked = True Then
            Button2.Text = My.Resources.strOPENFILEINPLOTVIEWER.Replace("%", "3")
        End If
    End Sub
End Class
