' Builds the main window's startup state while it is still hidden. It applies the colour scheme,
' fills every caption and tooltip from localized resources, and restores the window placement and
' saved print and convert options into their controls. It then runs the modLock licence and
' evaluation check, licenses and resets the viewer controls, and clears the per-viewer path arrays
' before reading the command line. A command line containing "/" is handed to CMDLine_Converter
' and the method returns at once, so the later switcher calls and the final `Me.Visible = True`
' run only in the normal path. State shared with the rest of the class includes My.Settings,
' USERNAME, StartedFromExplorer and the PlotViewer arrays.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does its work in a fixed order: captions, then saved settings, then the licence check, then
    ''' viewer licensing, then command-line handling. The licence check comes before any file is
    ''' loaded into a viewer, and the saved settings are in place before the switcher calls near the
    ''' end run.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '================================================================================
        AddHandler Application.ThreadException, AddressOf GeneralErrorHandler
        '================================================================================

        Me.Visible = False

        '--- 
        Dim DummyInteger0 As Integer
        ' DummyInteger0 is reused three times: first for the screen width, then as the running
        ' index while printers are listed, and then for the modLock error code.
        Dim DummyInteger1 As Integer

        ' Filled from the primary screen's working area. That area leaves out the taskbar, so
        ' centring uses the space a window can actually occupy.
        Dim rect As Rectangle          'Für Fensterposition beim ersten Programmstart
        '---

        '--- 
        Dim DummyInt0 As Integer
        ' DummyInt0 holds the days elapsed since the install date, and DummyInt1 the length of the
        ' evaluation period.
        Dim DummyInt1 As Integer
        ' Holds the days left, DummyInt1 minus DummyInt0. It is only computed while the program is
        ' unregistered.
        Dim DummyInt2 As Integer
        '---

        '--- 
        Dim DummyString0 As String
        '---

        '--- Laufzeitüberprüfung
        Dim SystemDate As Date
        '---

        '--- Registrierung
        Dim CM As FormRegistrieren
        ' Two separate variables hold the registration dialog: one for the offer during evaluation
        ' and one for the offer after expiry. Each is released right after its modal ShowDialog
        ' returns.
        Dim CM2 As FormRegistrieren
        '---

        '--- Plot-Viewer-Array löschen
        Dim ii As Integer
        '---

        '--- 
        Dim FileName As String
        ' Used only when the command line names a single file. It resolves the full path and tests
        ' whether the file exists.
        Dim FI As FileInfo
        '---

        '================================================================================
        ColorSchemeChanger()
        '================================================================================

        '================================================================================
        'Übersetzungen
        '================================================================================

        Me.Text = "evdeRen PlotManager " & VersionShort

        ' The status strip labels start blank so that no designer text shows before real status
        ' values are written.
        Me.ToolStripStatusLabel1.Text = Nothing
        Me.ToolStripStatusLabel2.Text = Nothing
        Me.ToolStripStatusLabel3.Text = Nothing
        Me.ToolStripStatusLabel4.Text = Nothing

        Me.ToolStripLabel1.Text = Nothing

        ' The leading "&" turns the first character of the resource text into the menu's Alt
        ' access key. For example, a resource text of "Program" displays with an underlined P.
        Me.ProgramToolStripMenuItem.Text = "&" & My.Resources.strPROGRAM

        Me.OnlyShowPlotFilesToolStripMenuItem.Text = "&" & My.Resources.strONLYSHOWPLOTFILES
        Me.RefreshFileListToolStripMenuItem.Text = "&" & My.Resources.strREFRESHFILELIST
        Me.OpenExplorerToolStripMenuItem.Text = "&" & My.Resources.strOPENEXPLORER

        Me.DeleteFileList.Text = "&" & My.Resources.strDELETEFILELIST
        Me.DeleteFilesFromList.Text = "&" & My.Resources.strDELETEFILESFROMLIST

        Me.ExitToolStripMenuItem.Text = "&" & My.Resources.strEXIT
        Me.OptionsToolStripMenuItem.Text = "&" & My.Resources.strOPTIONS
        Me.FolderWatchToolStripMenuItem.Text = "&" & My.Resources.strFOLDERWATCH
        Me.QuestionMarkToolStripMenuItem.Text = "&" & My.Resources.strQUESTIONMARK
        Me.HelpToolStripMenuItem.Text = "&" & My.Resources.strHELP
        Me.HomepageToolStripMenuItem.Text = "&" & My.Resources.strHOMEPAGE
        Me.SupportToolStripMenuItem.Text = "&" & My.Resources.strSUPPORT
        Me.UpdateToolStripMenuItem.Text = "&" & My.Resources.strUPDATE & " ..."
        Me.InfoToolStripMenuItem.Text = "&" & My.Resources.strINFO
        Me.M4ToolStripMenuItem.Text = "&" & My.Resources.strFAVORITES
        Me.M41ToolStripMenuItem.Text = "&" & My.Resources.strFAVORITESADD
        Me.M42ToolStripMenuItem.Text = "&" & My.Resources.strFAVORITESREMOVE
        Me.M43ToolStripMenuItem.Text = "&" & My.Resources.strFAVORITESDELETE
        '================================================================================
        Me.OnlyShowPlotFilesToolStripMenuItem1.Text = "&" & My.Resources.strONLYSHOWPLOTFILES
        Me.RefreshFileListToolStripMenuItem1.Text = "&" & My.Resources.strREFRESHFILELIST
        Me.OpenExplorerToolStripMenuItem1.Text = "&" & My.Resources.strOPENEXPLORER
        Me.DeleteFileList1.Text = "&" & My.Resources.strDELETEFILELIST
        Me.DeleteFilesFromList1.Text = "&" & My.Resources.strDELETEFILESFROMLIST
        ' The resource string contains a "%" marker that is replaced by the viewer number. A text
        ' of "Open in viewer %" becomes "Open in viewer 1", "… 2" and "… 3" for the three items.
        Me.OpenFileInPlotViewer21ToolStripMenuItem.Text = "&" & My.Resources.strOPENFILEINPLOTVIEWER.Replace("%", "1")
        Me.OpenFileInPlotViewer22ToolStripMenuItem.Text = "&" & My.Resources.strOPENFILEINPLOTVIEWER.Replace("%", "2")
        Me.OpenFileInPlotViewer23ToolStripMenuItem.Text = "&" & My.Resources.strOPENFILEINPLOTVIEWER.Replace("%", "3")

        Me.OpenFileInNewWindowToolStripMenuItem.Text = "&" & My.Resources.strOPENFILEINNEWWINDOW
        '================================================================================
        Me.ToolStripDropDownButton1.ToolTipText = My.Resources.strFILE & " ..."
        Me.ToolStripDropDownButton2.ToolTipText = My.Resources.strPRINT & " ..."
        Me.ToolStripDropDownButton3.ToolTipText = My.Resources.strEDIT & " ..."
        Me.ToolStripDropDownButton4.ToolTipText = My.Resources.strZOOM & " ..."
        '--------------------------------------------------------------------------------
        Me.ToolStripButton1.ToolTipText = My.Resources.strINFORMATION
        Me.ToolStripButton2.ToolTipText = My.Resources.strCOPYTOCLIPBOARD
        Me.ToolStripButton31.ToolTipText = My.Resources.strZOOM & " " & My.Resources.strALL
        Me.ToolStripButton32.ToolTipText = My.Resources.strZOOM & " " & My.Resources.strWINDOW
        Me.ToolStripButton33.ToolTipText = My.Resources.strZOOM & " " & My.Resources.strIN
        Me.ToolStripButton34.ToolTipText = My.Resources.strZOOM & " " & My.Resources.strOUT
        Me.ToolStripButton4.ToolTipText = My.Resources.strPAN
        ' The direction word is upper-cased so that the left/right (and, further down, on/off)
        ' part stands out in the tooltip.
        Me.ToolStripButton51.ToolTipText = My.Resources.strROTATION & " " & My.Resources.strLEFT.ToUpper()
        Me.ToolStripButton52.ToolTipText = My.Resources.strROTATION & " " & My.Resources.strRIGHT.ToUpper()
        Me.ToolStripButton61.ToolTipText = My.Resources.strFLIP
        Me.ToolStripButton62.ToolTipText = My.Resources.strMIRROR
        Me.ToolStripButton71.ToolTipText = My.Resources.strSHOWPENWEIGHT & " " & My.Resources.strON.ToUpper()
        Me.ToolStripButton72.ToolTipText = My.Resources.strSHOWPENWEIGHT & " " & My.Resources.strOFF.ToUpper()
        Me.ToolStripButton81.ToolTipText = My.Resources.strCOLOR
        Me.ToolStripButton82.ToolTipText = My.Resources.strGRAYSCALE
        Me.ToolStripButton83.ToolTipText = My.Resources.strMONOCHROME
        Me.ToolStripButton9.ToolTipText = My.Resources.strMEASURE & " ..."
        '================================================================================
        Me.File1ToolStripMenuItem.Text = My.Resources.strOPENPLOTFILE & " ..."
        Me.File2ToolStripMenuItem.Text = My.Resources.strCLOSEPLOTFILE
        Me.File3ToolStripMenuItem.Text = My.Resources.strEXPORTPLOTFLE & " ..."
        Me.File4ToolStripMenuItem.Text = My.Resources.strEXPORTOPTIONS & " ..."
        Me.File5ToolStripMenuItem.Text = My.Resources.strOPENCOMPAREFILE & " ..."
        Me.File6ToolStripMenuItem.Text = My.Resources.strCLOSECOMPAREFILE
        Me.Print1ToolStripMenuItem.Text = My.Resources.strPRINT
        Me.Print2ToolStripMenuItem.Text = My.Resources.strPRINT & " " & My.Resources.strDISPLAY
        Me.Print3ToolStripMenuItem.Text = My.Resources.strPRINT & " " & My.Resources.strPOSTER
        Me.Print4ToolStripMenuItem.Text = My.Resources.strPRINTOPTIONS & " ..."
        Me.Edit1ToolStripMenuItem.Text = My.Resources.strCOPYTOCLIPBOARD
        Me.Edit2ToolStripMenuItem.Text = My.Resources.strROTATION & " ..."
        ' Rotation entries append fixed degree values (0°, 90°, 180°, 270°) to the localized word,
        ' so only the word itself is translated.
        Me.Edit2_1ToolStripMenuItem.Text = My.Resources.strROTATION & " 0°"
        Me.Edit2_2ToolStripMenuItem.Text = My.Resources.strROTATION & " 90°"
        Me.Edit2_3ToolStripMenuItem.Text = My.Resources.strROTATION & " 180°"
        Me.Edit2_4ToolStripMenuItem.Text = My.Resources.strROTATION & " 270°"
        Me.Edit3ToolStripMenuItem.Text = My.Resources.strFLIP
        Me.Edit4ToolStripMenuItem.Text = My.Resources.strMIRROR
        Me.Edit5ToolStripMenuItem.Text = My.Resources.strCOLOR
        Me.Edit6ToolStripMenuItem.Text = My.Resources.strGRAYSCALE
        Me.Edit7ToolStripMenuItem.Text = My.Resources.strMONOCHROME
        Me.Edit8ToolStripMenuItem.Text = My.Resources.strSHOWPENWEIGHT
        Me.Edit9ToolStripMenuItem.Text = My.Resources.strSHOWPOLYGONSFILLED
        Me.Edit10ToolStripMenuItem.Text = My.Resources.strLOADEMBEDDEDRASTER
        Me.Edit11ToolStripMenuItem.Text = My.Resources.strSHOWRASTERTRANSPARENT
        Me.Zoom1ToolStripMenuItem.Text = My.Resources.strZOOM & " " & My.Resources.strALL
        Me.Zoom2ToolStripMenuItem.Text = My.Resources.strZOOM & " " & My.Resources.strWINDOW
        Me.Zoom3ToolStripMenuItem.Text = My.Resources.strZOOM & " " & My.Resources.strIN
        Me.Zoom4ToolStripMenuItem.Text = My.Resources.strZOOM & " " & My.Resources.strOUT
        Me.Zoom5ToolStripMenuItem.Text = My.Resources.strZOOM & " " & My.Resources.strTOWIDTH
        Me.Zoom6ToolStripMenuItem.Text = My.Resources.strZOOM & " " & My.Resources.strTOHEIGHT
        Me.Zoom7ToolStripMenuItem.Text = My.Resources.strZOOM & " " & My.Resources.strCENTER
        Me.Zoom8ToolStripMenuItem.Text = My.Resources.strZOOM & " 100%"
        Me.Zoom9ToolStripMenuItem.Text = My.Resources.strPAN
        '================================================================================
        Me.FileToolStripMenuItem.Text = My.Resources.strFILE & " ..."
        Me.PrintToolStripMenuItem.Text = My.Resources.strPRINT & " ..."
        Me.EditToolStripMenuItem.Text = My.Resources.strEDIT & " ..."
        '================================================================================
        Me.File1ToolStripMenuItem1.Text = My.Resources.strOPENPLOTFILE & " ..."
        Me.File2ToolStripMenuItem1.Text = My.Resources.strCLOSEPLOTFILE
        Me.File3ToolStripMenuItem1.Text = My.Resources.strEXPORTPLOTFLE & " ..."
        Me.File4ToolStripMenuItem1.Text = My.Resources.strEXPORTOPTIONS & " ..."
        Me.File5ToolStripMenuItem1.Text = My.Resources.strOPENCOMPAREFILE & " ..."
        Me.File6ToolStripMenuItem1.Text = My.Resources.strCLOSECOMPAREFILE
        Me.Print1ToolStripMenuItem1.Text = My.Resources.strPRINT
        Me.Print2ToolStripMenuItem1.Text = My.Resources.strPRINT & " " & My.Resources.strDISPLAY
        Me.Print3ToolStripMenuItem1.Text = My.Resources.strPRINT & " " & My.Resources.strPOSTER
        Me.Print4ToolStripMenuItem1.Text = My.Resources.strPRINTOPTIONS & " ..."
        Me.Edit1ToolStripMenuItem1.Text = My.Resources.strCOPYTOCLIPBOARD
        Me.Edit2ToolStripMenuItem1.Text = My.Resources.strROTATION & " ..."
        Me.Edit2_1ToolStripMenuItem1.Text = My.Resources.strROTATION & " 0°"
        Me.Edit2_2ToolStripMenuItem1.Text = My.Resources.strROTATION & " 90°"
        Me.Edit2_3ToolStripMenuItem1.Text = My.Resources.strROTATION & " 180°"
        Me.Edit2_4ToolStripMenuItem1.Text = My.Resources.strROTATION & " 270°"
        Me.Edit3ToolStripMenuItem1.Text = My.Resources.strFLIP
        Me.Edit4ToolStripMenuItem1.Text = My.Resources.strMIRROR
        Me.Edit5ToolStripMenuItem1.Text = My.Resources.strCOLOR
        Me.Edit6ToolStripMenuItem1.Text = My.Resources.strGRAYSCALE
        Me.Edit7ToolStripMenuItem1.Text = My.Resources.strMONOCHROME
        Me.Edit8ToolStripMenuItem1.Text = My.Resources.strSHOWPENWEIGHT
        Me.Edit9ToolStripMenuItem1.Text = My.Resources.strSHOWPOLYGONSFILLED
        Me.Edit10ToolStripMenuItem1.Text = My.Resources.strLOADEMBEDDEDRASTER
        Me.Edit11ToolStripMenuItem1.Text = My.Resources.strSHOWRASTERTRANSPARENT
        Me.Zoom1ToolStripMenuItem1.Text = My.Resources.strZOOM & " " & My.Resources.strALL
        Me.Zoom2ToolStripMenuItem1.Text = My.Resources.strZOOM & " " & My.Resources.strWINDOW
        Me.Zoom3ToolStripMenuItem1.Text = My.Resources.strZOOM & " " & My.Resources.strIN
        Me.Zoom4ToolStripMenuItem1.Text = My.Resources.strZOOM & " " & My.Resources.strOUT
        Me.Zoom5ToolStripMenuItem1.Text = My.Resources.strZOOM & " " & My.Resources.strTOWIDTH
        Me.Zoom6ToolStripMenuItem1.Text = My.Resources.strZOOM & " " & My.Resources.strTOHEIGHT
        Me.Zoom7ToolStripMenuItem1.Text = My.Resources.strZOOM & " " & My.Resources.strCENTER
        Me.Zoom8ToolStripMenuItem1.Text = My.Resources.strZOOM & " 100%"
        Me.Zoom9ToolStripMenuItem1.Text = My.Resources.strPAN
        '================================================================================
        Me.InformationToolStripMenuItem.Text = My.Resources.strINFORMATION
        '================================================================================
        Me.Page1ToolStripMenuItem.Text = My.Resources.strNEXTPAGE
        Me.Page2ToolStripMenuItem.Text = My.Resources.strPREVIOUSPAGE
        '================================================================================
        Me.TabControl1.TabPages(0).Text = My.Resources.strPLOTMANAGER & " & " & My.Resources.strPLOTCONVERTER
        Me.TabControl1.TabPages(1).Text = My.Resources.strPLOTVIEWER & " 1"
        Me.TabControl1.TabPages(2).Text = My.Resources.strPLOTVIEWER & " 2"
        Me.TabControl1.TabPages(3).Text = My.Resources.strPLOTVIEWER & " 3"
        '================================================================================
        Me.TabControl2.TabPages(0).Text = My.Resources.strPREVIEW
        ' The short codes from strPM and strPC are shown in brackets after the full tab names.
        Me.TabControl2.TabPages(1).Text = My.Resources.strPLOTMANAGER & " ... " & "[" & My.Resources.strPM & "]"
        Me.TabControl2.TabPages(2).Text = My.Resources.strPLOTCONVERTER & " ... " & "[" & My.Resources.strPC & "]"
        '================================================================================
        Me.GroupBox1.Text = My.Resources.strCURRENTFILESELECTION & ":"
        Me.GroupBox2.Text = My.Resources.strFILESELECTIONINFO & ":"
        Me.GroupBox3.Text = My.Resources.strOUTPUTDEVICE & ":"
        Me.GroupBox4.Text = My.Resources.strOUTPUTMODE & ":"
        Me.GroupBox5.Text = My.Resources.strPRINTOPTIONS & ":"
        Me.GroupBox6.Text = My.Resources.strCURRENTFILEINFO & ":"
        Me.GroupBox7.Text = My.Resources.strCURRENTFILESELECTION & ":"
        Me.GroupBox8.Text = My.Resources.strFILESELECTIONINFO & ":"
        Me.GroupBox9.Text = My.Resources.strEXPORTFORMAT & ":"
        Me.GroupBox10.Text = My.Resources.strEXPORTFOLDEROPTIONS & ":"
        Me.GroupBox11.Text = My.Resources.strCONVERSIONOPTIONS & ":"
        Me.GroupBox12.Text = My.Resources.strLISTVIEWMODE & ":"
        Me.GroupBox13.Text = My.Resources.strFILEFILTER & ":"
        '================================================================================
        Me.Button2.Text = My.Resources.strOPENFILEINPLOTVIEWER.Replace(" %", "")
        Me.Button3.Text = My.Resources.strSETTHISNUMBEROFCOPIES
        Me.Button5.Text = My.Resources.strALLFILES
        Me.Button6.Text = My.Resources.strNOFILES
        Me.Button7.Text = My.Resources.strCONVERT
        Me.Button8.Text = My.Resources.strOPENFILEINNEWWINDOW
        ' The "*.plt" pattern is appended literally to the button text and is not localized.
        Me.Button12.Text = My.Resources.strSETTODEFAULT & ": " & "*.plt"
        Me.Button13.Text = My.Resources.strSELECTEDFILES
        '================================================================================
        Me.ToolTip1.SetToolTip(Me.Button9, My.Resources.strCLOSEVIEWER)
        Me.ToolTip1.SetToolTip(Me.Button10, My.Resources.strCLOSEVIEWER)
        Me.ToolTip1.SetToolTip(Me.Button11, My.Resources.strCLOSEVIEWER)
        '================================================================================
        Me.RadioButton1.Text = My.Resources.strPRINT
        Me.RadioButton2.Text = My.Resources.strCOPY
        '------------------------
        Me.RadioButton3.Text = My.Resources.strCOLOR
        Me.RadioButton4.Text = My.Resources.strGRAYSCALE
        Me.RadioButton5.Text = My.Resources.strMONOCHROME
        '================================================================================
        Me.RadioButton6.Text = My.Resources.strCOLOR
        Me.RadioButton7.Text = My.Resources.strGRAYSCALE
        Me.RadioButton8.Text = My.Resources.strMONOCHROME
        '================================================================================
        Me.RadioButton9.Text = My.Resources.strPLOTVIEWER & " 1"
        Me.RadioButton10.Text = My.Resources.strPLOTVIEWER & " 2"
        Me.RadioButton11.Text = My.Resources.strPLOTVIEWER & " 3"
        '================================================================================
        Me.RadioButton12.Text = My.Resources.strUSEPRINTERDEFAULT
        Me.RadioButton13.Text = My.Resources.strSHOWPRINTERDIALOG
        Me.RadioButton14.Text = My.Resources.strFOLDER & ":"
        Me.RadioButton15.Text = My.Resources.strDRAGANDDROP
        '================================================================================
        Me.CheckBox1.Text = My.Resources.strFITTOPAGE
        Me.CheckBox2.Text = My.Resources.strCENTERONPAGE
        Me.CheckBox4.Text = My.Resources.strCREATEFOLDER
        Me.CheckBox5.Text = My.Resources.strOPENFOLDER
        '================================================================================
        Me.Label1.Text = Nothing
        Me.Label2.Text = My.Resources.strNAME & ":"
        '------------------------
        Me.Label3.Text = Nothing
        Me.Label4.Text = My.Resources.strPAPERSIZE & ":"
        '------------------------
        Me.Label5.Text = Nothing
        Me.Label6.Text = My.Resources.strDRAWINGSIZE & ":"
        '------------------------
        Me.Label7.Text = Nothing
        Me.Label8.Text = My.Resources.strORIENTATION & ":"
        '------------------------
        Me.Label9.Text = Nothing
        Me.Label10.Text = My.Resources.strNUMBEROFCOPIES
        '------------------------
        Me.Label11.Text = My.Resources.strFILESINFOLDER & ":"
        Me.Label12.Text = Nothing
        '------------------------
        Me.Label13.Text = My.Resources.strSELECTEDPLOTFILES & ":"
        Me.Label14.Text = Nothing
        '------------------------
        Me.Label15.Text = My.Resources.strTOTALOUTPUT & ":"
        Me.Label16.Text = Nothing
        '------------------------
        Me.Label17.Text = My.Resources.strSCALE & " (%)"
        Me.Label18.Text = My.Resources.strROTATION & " (°)"
        '------------------------
        Me.Label19.Text = My.Resources.strFILESINFOLDER & ":"
        Me.Label20.Text = Nothing
        '------------------------
        Me.Label21.Text = My.Resources.strSELECTEDPLOTFILES & ":"
        Me.Label22.Text = Nothing
        '------------------------
        Me.Label25.Text = My.Resources.strSCALE & " (%)"
        Me.Label26.Text = My.Resources.strROTATION & " (°)"
        '------------------------
        Me.Label28.Text = My.Resources.strFILE & ":"

        '================================================================================
        ' MySettings: FirstRun
        '================================================================================
        ' Um beim ersten Start das Fenster auf die Mitte stellen zu können 
        If My.Settings.FirstRun = True Then

            ' Bildschirmgröße als Rechteck ermitteln
            rect = Screen.PrimaryScreen.WorkingArea

            ' Worked example: with a 1920 by 1040 working area and a 1000 by 600 form, Left
            ' becomes 960 − 500 = 460 and Top becomes 520 − 300 = 220.
            DummyInteger0 = rect.Width
            DummyInteger1 = rect.Height

            ' Formposition errechnen
            Me.Left = (DummyInteger0 / 2) - (Me.Width / 2)
            ' The "/" divisions produce Double values that are narrowed to Integer when assigned.
            ' VB rounds half values to even, so 282.5 becomes 282.
            Me.Top = (DummyInteger1 / 2) - (Me.Height / 2)

            ' Wert auf False setzen, damit die Form das nächste Mal an 
            ' der zuletzt gespeicherten Position geöffnet wird
            My.Settings.FirstRun = False

        Else
            ' On every run after the first, the last saved position is used instead of centring.
            Me.Location = My.Settings.Form1Location
        End If

        ' Size is applied after the position step. On the first run, centring therefore uses the
        ' form's size as it was before the saved size is set.
        Me.Size = My.Settings.Form1Size
        ' WindowState is restored last. A maximized or minimized state then takes effect over the
        ' location and size just set.
        Me.WindowState = My.Settings.Form1WindowState

        ' In VB, comparing a String to Nothing is also true for an empty string. A blank
        ' LastFolder therefore falls back to My Documents, too.
        If My.Settings.LastFolder = Nothing Then
            ' Button1's text serves as the current folder, here and again when a file is opened
            ' from the command line.
            Button1.Text = FileIO.SpecialDirectories.MyDocuments
        Else
            Button1.Text = My.Settings.LastFolder
        End If

        'Tab wechseln 
        TabControl1.SelectedIndex = 0
        ' Only the inner tab control remembers its page. The outer one always opens on the manager
        ' page, index 0.
        TabControl2.SelectedIndex = My.Settings.TC2

        '--------------------------------------------------------------------------------

        'Prozent-Balken
        ToolStripProgressBar1.Visible = False

        'Drucker-Combobox
        ToolStripComboBox1.Visible = False

        'Prozent-Anzeige
        ToolStripLabel1.Visible = False

        'Senkrechter-Strich-Symbol
        ToolStripSeparator20.Visible = False

        'Weiterblättern-Knopf im Menü
        Page1ToolStripMenuItem.Visible = False

        'Zurückblättern-Knopf im Menü
        Page2ToolStripMenuItem.Visible = False

        '--------------------------------------------------------------------------------

        OnlyShowPlotFilesToolStripMenuItem.Checked = My.Settings.OnlyShowPlotFiles                      'ListView Kontextmenü
        ' Both copies of the menu entry mirror the same OnlyShowPlotFiles setting.
        OnlyShowPlotFilesToolStripMenuItem1.Checked = My.Settings.OnlyShowPlotFiles                     'ListView Kontextmenü

        '================================================================================
        ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList

        ' With no selection set first, the list stays unselected when no installed printer matches
        ' the saved PM_PrinterName.
        ComboBox1.SelectedIndex = -1

        DummyInteger0 = 0

        ' Items are added in enumeration order, so the counter equals each printer's list index.
        ' If several names match, the last match stays selected.
        For Each DummyString0 In System.Drawing.Printing.PrinterSettings.InstalledPrinters

            ComboBox1.Items.Add(DummyString0)

            ' The comparison is an exact string match against the saved name, so a renamed printer
            ' is no longer preselected.
            If DummyString0 = My.Settings.PM_PrinterName Then ComboBox1.SelectedIndex = DummyInteger0

            DummyInteger0 += 1

        Next

        RadioButton1.Checked = My.Settings.PM_Print
        RadioButton2.Checked = My.Settings.PM_Copy

        'Nichts ausgewählt = Druck (=Standard)
        If RadioButton1.Checked = False And RadioButton2.Checked = False Then RadioButton1.Checked = True

        RadioButton3.Checked = My.Settings.PM_Color
        RadioButton4.Checked = My.Settings.PM_Grayscale
        RadioButton5.Checked = My.Settings.PM_Monochrome

        'Nichts ausgewählt = Farbe (=Standard)
        If RadioButton3.Checked = False And RadioButton4.Checked = False And RadioButton5.Checked = False Then RadioButton3.Checked = True

        ' NumericUpDown.Value raises ArgumentOutOfRangeException for a value outside the control's
        ' Minimum to Maximum, so saved scale and rotation values must stay within those limits.
        NumericUpDown3.Value = My.Settings.PM_Scale
        NumericUpDown4.Value = My.Settings.PM_Rotation

        CheckBox1.Checked = My.Settings.PM_FitToPage
        CheckBox2.Checked = My.Settings.PM_CenterOnPage

        RadioButton12.Checked = My.Settings.PM_UseDefault
        RadioButton13.Checked = My.Settings.PM_ShowDialog

        'Nichts ausgewählt = Drucker-Standard (=Standard)
        If RadioButton12.Checked = False And RadioButton13.Checked = False Then RadioButton12.Checked = True

        '================================================================================
        ComboBox2.DropDownStyle = ComboBoxStyle.DropDownList

        ' The order of these 18 entries defines the index stored in PC_ExportFormat. Inserting or
        ' reordering entries changes which format an older saved index selects. The four PDF
        ' variants share the "*.pdf" extension and differ only by index.
        ComboBox2.Items.Add("*.bmp - BMP (Windows Bitmap)")
        ComboBox2.Items.Add("*.cal - CALS (CALS Type 1 CCITT-G4 Raster Format)")
        ComboBox2.Items.Add("*.cgm - CGM (Computer Graphics Metafile)")
        ComboBox2.Items.Add("*.dwf - DWF (Drawing Web Format)")
        ComboBox2.Items.Add("*.dxf - DXF (Drawing Exchange Format)")
        ComboBox2.Items.Add("*.emf - EMF (Windows Enhanced Metafile)")
        ComboBox2.Items.Add("*.gbr - GBR (Gerber RS274X)")
        ComboBox2.Items.Add("*.jpg - JPEG (JFIF Compliant)")
        ComboBox2.Items.Add("*.pcx - PCX (Paintbrush Format)")
        ComboBox2.Items.Add("*.pdf - PDF (Portable Document Format)")
        ComboBox2.Items.Add("*.pdf - PDF/A-1B (Portable Document Format)")
        ComboBox2.Items.Add("*.pdf - PDF/A-2B (Portable Document Format)")
        ComboBox2.Items.Add("*.pdf - PDFRASTER (Raster Portable Document Format)")
        ComboBox2.Items.Add("*.png - PNG (Portable Network Graphics)")
        ComboBox2.Items.Add("*.ps - PS (Postscript)")
        ComboBox2.Items.Add("*.svg - SVG (Scalable Vector Graphics)")
        ComboBox2.Items.Add("*.tif - TIFF (Tagged Image File Format)")
        ComboBox2.Items.Add("*.wmf - WMF (Windows Metafile)")

        ' A stored index outside 0 to 17 makes SelectedIndex raise ArgumentOutOfRangeException.
        ' The catch then leaves the list unselected. For example, a stored 18 ends as -1.
        Try
            ComboBox2.SelectedIndex = My.Settings.PC_ExportFormat
        Catch
            ComboBox2.SelectedIndex = -1
        End Try

        CheckBox4.Checked = My.Settings.PC_CreateFolder
        CheckBox5.Checked = My.Settings.PC_OpenFolder

        RadioButton6.Checked = My.Settings.PC_Color
        RadioButton7.Checked = My.Settings.PC_Grayscale
        RadioButton8.Checked = My.Settings.PC_Monochrome

        'Nichts ausgewählt = Farbe (=Standard)
        If RadioButton6.Checked = False And RadioButton7.Checked = False And RadioButton8.Checked = False Then RadioButton6.Checked = True

        NumericUpDown5.Value = My.Settings.PC_Scale
        NumericUpDown6.Value = My.Settings.PC_Rotation

        '================================================================================
        ComboBox3.DropDownStyle = ComboBoxStyle.DropDownList

        ' Index 0 means 8 bit and index 1 means 24 bit. PC_ColorDepth stores this index, not the
        ' bit count.
        ComboBox3.Items.Add(My.Resources.strCOLORDEPTH & ": 8 " & My.Resources.strBIT)
        ComboBox3.Items.Add(My.Resources.strCOLORDEPTH & ": 24 " & My.Resources.strBIT)

        Try
            ' Only 0 and 1 are valid. Any other stored value is caught and results in no
            ' selection.
            ComboBox3.SelectedIndex = My.Settings.PC_ColorDepth
        Catch
            ComboBox3.SelectedIndex = -1
        End Try

        '================================================================================
        ComboBox4.DropDownStyle = ComboBoxStyle.DropDownList

        ' Indices 0 to 3 map to 75, 150, 300 and 600 dpi. PC_Resolution stores the index, so the
        ' order must not change.
        ComboBox4.Items.Add(My.Resources.strRESOLUTION & ": 75 " & My.Resources.strDPI)
        ComboBox4.Items.Add(My.Resources.strRESOLUTION & ": 150 " & My.Resources.strDPI)
        ComboBox4.Items.Add(My.Resources.strRESOLUTION & ": 300 " & My.Resources.strDPI)
        ComboBox4.Items.Add(My.Resources.strRESOLUTION & ": 600 " & My.Resources.strDPI)

        Try
            ComboBox4.SelectedIndex = My.Settings.PC_Resolution
        Catch
            ComboBox4.SelectedIndex = -1
        End Try

        '--------------------------------------------------------------------------------

        RadioButton9.Checked = True
        ' RadioButton14 is placed 5 pixels after RadioButton15's right edge. This keeps the two
        ' from overlapping whatever length the localized caption of RadioButton15 has.
        RadioButton14.Left = RadioButton15.Left + RadioButton15.Width + 5

        ' An empty stored pen-settings value switches the personal pen settings flag off, so the
        ' flag is never on without a stored value.
        If My.Settings.PersonalPenSettingsCurrent = "" Then My.Settings.PersonalPenSettings = False

        '================================================================================
        ' Laufzeitüberprüfung
        '================================================================================
        Try
            ' Everything from here to the Catch is guarded as one block. Any exception in the
            ' licence calls or dialogs shows the start error and asks the application to exit.
            modLock.sevLock_Init("Jane Example", "Softwareentwicklung", GetLicKey)
            ' 
            If modLock.sevLock_VerifyDLL <> GetVerifyKey Then
                Application.Exit()
            Else
                ' 
                If Not modLock.sevLock_StartUp("YOUR_APP_ID") Then
                    ' Only the system-date error is acted on. It marks the licence expired and
                    ' warns that the clock was set back. Other StartUp error codes fall through to
                    ' the date checks below.
                    DummyInteger0 = modLock.sevLock_LastErrorCode
                    ' 
                    If DummyInteger0 = modLock.eLockError.evLockErrSystemDateError Then
                        modLock.sevLock_SetExpired(1)
                        MsgBox(My.Resources.strSYSTEMCLOCKBACK & "!", MsgBoxStyle.Exclamation, Me.Text)
                    End If
                End If
            End If

            ' Überprüfung unterschiedlicher Datumswerte 
            ' 
            SystemDate = modLock.sevLock_InstallDate
            ' 
            DummyInt0 = DateDiff(DateInterval.Day, SystemDate, Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

            ' 
            ' Evaluierungsperiode, hier 30 Tage 
            ' 
            DummyInt1 = 30
            ' 
            DummyString0 = Application.StartupPath & "\evdeRen PlotManager.key"
            ' 
            If System.IO.File.Exists(DummyString0) Then
                ' Übernimmt Schlüsseldaten aus der Datei und überprüft diese 
                modLock.sevLock_ReadKeyFile(DummyString0, False)
            End If

            ' 
            If modLock.sevLock_IsRegistered = 0 Then
                ' Programm ist nicht freigeschaltet 
                DummyInt2 = DummyInt1 - DummyInt0
                ' Überprüft Zeitperiode 
                If modLock.sevLock_HasExpired = False And DummyInt0 < DummyInt1 Then
                    ' During evaluation, USERNAME holds this "evaluation – days left" text. It is
                    ' only replaced by a real user name when the program is registered.
                    USERNAME = My.Resources.strEVALUATION & " - " & My.Resources.strDAYSLEFT & ": " & DummyInt2
                    ' 
                    DummyString0 = My.Resources.strEVALUATION & vbCrLf & vbCrLf & My.Resources.strDAYSLEFT & ": " & DummyInt2 & vbCrLf & vbCrLf & _
                                   My.Resources.strUNLOCKPROGRAM & "?"
                    '+++++++++++++++++++++++++++++++++++++
                    If MsgBox(DummyString0, MsgBoxStyle.Information Or MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                        CM = New FormRegistrieren
                        ' The dialog is modal, so the later sevLock_IsRegistered and
                        ' sevLock_HasExpired calls already see any registration made here.
                        CM.ShowDialog()
                        CM = Nothing
                    End If
                    '+++++++++++++++++++++++++++++++++++++
                End If
                ' 
                If modLock.sevLock_HasExpired = False And DummyInt0 >= DummyInt1 Then
                    ' When the elapsed days reach or pass the period, for example 30 of 30, the
                    ' licence is marked expired here so the next block shows the expiry prompt.
                    modLock.sevLock_SetExpired(1)
                End If

                ' This is reached both by the period running out just now and by an expiry
                ' recorded earlier, including by the clock-back check above.
                If modLock.sevLock_HasExpired <> 0 Then
                    ' Bestätigt im Programm, das die Periode abgelaufen ist

                    DummyString0 = My.Resources.strEXPIRED & "!" & vbCrLf & vbCrLf & _
                                   My.Resources.strUNLOCKPROGRAM & "?"
                    '+++++++++++++++++++++++++++++++++++++
                    If MsgBox(DummyString0, MsgBoxStyle.Information Or MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                        CM2 = New FormRegistrieren
                        CM2.ShowDialog()
                        CM2 = Nothing
                        '---
                        ' End stops the process here; Application.Exit from Load left it running
                        ' under Mono with no window.
                        If modLock.sevLock_IsRegistered = 0 Then
                            End
                        End If
                        '---
                    Else
                        End
                    End If
                    '+++++++++++++++++++++++++++++++++++++

                End If
            End If

            ' Queried again rather than reused, because a registration dialog or key file above
            ' may have changed the state during this start.
            If modLock.sevLock_IsRegistered <> 0 Then
                ' Replaces the evaluation text in USERNAME with the registered user name.
                USERNAME = modLock.sevLock_GetUserData(modLock.eUserData.UserName)
                ' Because String comparison with Nothing also treats "" as equal, an empty
                ' other-info value leaves the title unchanged.
                If modLock.sevLock_GetUserData(modLock.eUserData.UserOtherInfo) <> Nothing Then
                    Me.Text = Me.Text & " " & modLock.sevLock_GetUserData(modLock.eUserData.UserOtherInfo)
                End If
            End If

        Catch
            MsgBox(My.Resources.strERRORPROGRAMSTART & "!", MsgBoxStyle.Critical, Me.Text)
            Application.Exit()
        End Try

        ' All six viewer controls (AxScviewer1, AxScviewer21, AxScviewer22, AxScviewer23,
        ' AxScviewer3 and CheckViewer) get the same serial and owner. This happens before the
        ' reset calls and before any file is loaded into a viewer further down.
        With AxScviewer1
            .SetSerialNumber(scViewerX)
            .SetLicenseOwner("YOUR_LICENSE_OWNER")
        End With
        '================================================================================
        With AxScviewer21
            .SetSerialNumber(scViewerX)
            .SetLicenseOwner("YOUR_LICENSE_OWNER")
        End With
        '================================================================================
        With AxScviewer22
            .SetSerialNumber(scViewerX)
            .SetLicenseOwner("YOUR_LICENSE_OWNER")
        End With
        '================================================================================
        With AxScviewer23
            .SetSerialNumber(scViewerX)
            .SetLicenseOwner("YOUR_LICENSE_OWNER")
        End With
        '================================================================================
        With AxScviewer3
            .SetSerialNumber(scViewerX)
            .SetLicenseOwner("YOUR_LICENSE_OWNER")
        End With
        '================================================================================
        With CheckViewer
            .SetSerialNumber(scViewerX)
            .SetLicenseOwner("YOUR_LICENSE_OWNER")
        End With

        '================================================================================
        ' Plot-Viewer (Bildverbindung kappen, um Prozess zu beenden ...)
        '================================================================================
        Call AxScviewer1_RESET()
        Call AxScviewer2_RESET()
        Call AxScviewer3_RESET()

        '================================================================================
        'Plot-Viewer-Array löschen 
        '================================================================================
        For ii = 0 To 3
            PlotViewerPathName(ii) = Nothing
            PlotViewerFileName(ii) = Nothing
            PlotViewerCompFile(ii) = Nothing
            PlotViewerCompFull(ii) = Nothing
        Next

        '================================================================================
        ' CMD-Command 
        '================================================================================
        If Command() <> "" Then
            ' A "/" anywhere in the string selects converter mode. The Exit Sub skips the
            ' switchers, the list-view mode and `Me.Visible = True`, so the window is not shown by
            ' this method.
            If Command().IndexOf("/") > -1 Then
                Call CMDLine_Converter(Command())
                Exit Sub
            Else
                ' 
                Me.Left = Me.Left + 10
                Me.Top = Me.Top + 10
                ' 
                FileName = Command()
                ' 
                FileName = Replace(FileName, Chr(34), "")
                FileName = Trim(FileName)
                ' 
                FI = New FileInfo(FileName)
                ' 
                If FI.Exists = True Then
                    ' The folder part is cut at the last "\" or "/". For example, C:\Plots\a.plt
                    ' gives C:\Plots, which becomes the current folder shown on Button1.
                    Button1.Text = FI.FullName.Substring(0, FI.FullName.LastIndexOfAny("\/"))
                    '------------------------------------------
                    If CheckIfPlotFile(FI.FullName) = True Then
                        '------------------------------------
                        Call PlotViewer_LoadFile(FI.FullName, 1)
                        StartedFromExplorer = True
                    Else
                        MsgBox(My.Resources.strNOPLOTFILE & "!", MsgBoxStyle.Exclamation, Me.Text)
                    End If
                    '------------------------------------------
                Else
                    ' The cleaned path is quoted in the message, so the user sees exactly what was
                    ' looked up.
                    MsgBox(My.Resources.strFILENOTFOUND & ": " & "'" & FileName & "'" & "!", MsgBoxStyle.Exclamation, Me.Text)
                End If
                ' 
            End If
        End If

        ' These four routines run only on the normal start path. They come after all saved
        ' settings, the licence state and any command-line file are in place.
        Call TabSwitcher()
        Call CommandSwitcher()
        Call PenSwitcher()
        Call FavRead()

        ' A stored 1 selects drag-and-drop mode. Every other value, including 0, selects folder
        ' mode.
        Select Case My.Settings.ListViewMode
            Case 1
                RadioButton15.Checked = True
            Case Else
                RadioButton14.Checked = True
        End Select

        ' The form was hidden at the start of the method. It is shown only now, after all
        ' captions, positions and selections have been set, and the file list gets the focus.
        Me.Visible = True
        ListView1.Focus()

    End Sub

End Class
