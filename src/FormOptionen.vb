Public Class FormOptionen

    ''' <summary>
    ''' Load in the pen tab sets the pen file at once (Form1.LoadPenSetFile), so these keep the
    ''' values from opening; closing without OK or Edit puts them back.
    ''' </summary>
    Private OldPPS As Boolean
    Private OldPPSCurrent As String
    Private bStored As Boolean = False

    Private Sub FormOptionen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Text = My.Resources.strOPTIONS
        TabPage1.Text = My.Resources.strGENERALOPTIONS
        TabPage2.Text = My.Resources.strPLOTMANAGER
        TabPage3.Text = My.Resources.strPLOTVIEWER
        TabPage4.Text = My.Resources.strPERSONALPENSETTINGS
        Button1.Text = My.Resources.strOK
        Button2.Text = My.Resources.strCANCEL

        'Allgemein
        GroupBox1.Text = My.Resources.strUNITS & ":"
        RadioButton1.Text = My.Resources.strMETRIC
        RadioButton2.Text = My.Resources.strIMPERIAL
        GroupBox2.Text = My.Resources.strCOLORSCHEME & ":"
        ' The item order is the ColorScheme value: 0 Office, 1 Blue, 2 Silver.
        ComboBox1.Items.Add(My.Resources.strOFFICE)
        ComboBox1.Items.Add(My.Resources.strBLUE)
        ComboBox1.Items.Add(My.Resources.strSILVER)

        'Plot Manager
        CheckBox1.Text = My.Resources.strUSEALTERNATIVECOMMAND
        Label1.Text = My.Resources.strPREFIX & ":"
        CheckBox2.Text = My.Resources.strSUFFIX & " 1:"
        CheckBox3.Text = My.Resources.strSUFFIX & " 2:"
        CheckBox4.Text = My.Resources.strSUFFIX & " 3:"
        CheckBox5.Text = My.Resources.strCREATEOUTPUTRECORD

        'Plot Viewer
        CheckBox6.Text = My.Resources.strSHOWSCROLLBARS
        GroupBox3.Text = My.Resources.strAUTOROTATION & ":"
        CheckBox7.Text = My.Resources.strON
        GroupBox4.Text = My.Resources.strEXPORTOPTIONS & ":"
        Label2.Text = My.Resources.strSCALE & ":"
        ' Same items as the Plot Converter's; the list position is the stored index that File >
        ' Export maps to 8/24 bit and 75/150/300/600 dpi.
        ComboBox2.Items.Add(My.Resources.strCOLORDEPTH & ": 8 " & My.Resources.strBIT)
        ComboBox2.Items.Add(My.Resources.strCOLORDEPTH & ": 24 " & My.Resources.strBIT)
        ComboBox3.Items.Add(My.Resources.strRESOLUTION & ": 75 " & My.Resources.strDPI)
        ComboBox3.Items.Add(My.Resources.strRESOLUTION & ": 150 " & My.Resources.strDPI)
        ComboBox3.Items.Add(My.Resources.strRESOLUTION & ": 300 " & My.Resources.strDPI)
        ComboBox3.Items.Add(My.Resources.strRESOLUTION & ": 600 " & My.Resources.strDPI)
        GroupBox5.Text = My.Resources.strPRINTOPTIONS & ":"
        Label4.Text = My.Resources.strSCALE & ":"
        CheckBox8.Text = My.Resources.strFITTOPAGE
        CheckBox9.Text = My.Resources.strCENTERONPAGE

        'Persönliche Stifteinstellungen
        CheckBox10.Text = My.Resources.strUSEPERSONALPENSETTINGS
        GroupBox6.Text = My.Resources.strCURRENTPENSETTINGSFILE & ":"
        Button3.Text = My.Resources.strLOAD & " ..."
        Button4.Text = My.Resources.strCREATE & " ..."
        Button5.Text = My.Resources.strEDIT & " ..."

        '================================================================================
        RadioButton1.Checked = (My.Settings.Units = 0)
        RadioButton2.Checked = (My.Settings.Units = 1)
        Try
            ComboBox1.SelectedIndex = My.Settings.ColorScheme
        Catch
            ComboBox1.SelectedIndex = 0
        End Try

        CheckBox1.Checked = My.Settings.PMO_AlternativeCommand
        TextBox1.Text = My.Settings.PMO_PrefixT
        CheckBox2.Checked = My.Settings.PMO_Suffix1S
        TextBox2.Text = My.Settings.PMO_Suffix1T
        CheckBox3.Checked = My.Settings.PMO_Suffix2S
        TextBox3.Text = My.Settings.PMO_Suffix2T
        CheckBox4.Checked = My.Settings.PMO_Suffix3S
        TextBox4.Text = My.Settings.PMO_Suffix3T
        CheckBox5.Checked = My.Settings.PMO_CreateOutputRecord

        CheckBox6.Checked = My.Settings.PV_ScrollBars
        CheckBox7.Checked = My.Settings.PVR_AutoRotation
        ' PVR_90 True turns portrait plots by 90°, False by 270°.
        RadioButton3.Checked = My.Settings.PVR_90
        RadioButton4.Checked = Not My.Settings.PVR_90
        NumericUpDown1.Value = My.Settings.PVE_Scale
        Try
            ComboBox2.SelectedIndex = My.Settings.PVE_ColorDepth
        Catch
            ComboBox2.SelectedIndex = -1
        End Try
        Try
            ComboBox3.SelectedIndex = My.Settings.PVE_Resolution
        Catch
            ComboBox3.SelectedIndex = -1
        End Try
        NumericUpDown2.Value = My.Settings.PVP_Scale
        CheckBox8.Checked = My.Settings.PVP_FitToPage
        CheckBox9.Checked = My.Settings.PVP_CenterOnPage

        CheckBox10.Checked = My.Settings.PersonalPenSettings
        OldPPS = My.Settings.PersonalPenSettings
        OldPPSCurrent = My.Settings.PersonalPenSettingsCurrent
        Call PenFileLabel()

        ' optTC picks the tab: 0 general, 1 Plot Manager, 2 plot viewer, 3 personal pen settings.
        Try
            TabControl1.SelectedIndex = My.Settings.optTC
        Catch
        End Try

    End Sub

    Private Sub FormOptionen_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Cancel: a pen file chosen with Load or Create is given up again. OK keeps it: under Mono
        ' its DialogResult closes the dialog before Button1_Click stores the options.
        If bStored = False And Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            My.Settings.PersonalPenSettings = OldPPS
            My.Settings.PersonalPenSettingsCurrent = OldPPSCurrent
            Form1.PenSwitcher()
        End If
    End Sub

    Private Sub PenFileLabel()
        Label6.Text = Form1.FileFromPath(My.Settings.PersonalPenSettingsCurrent)
        ToolTip1.SetToolTip(Label6, My.Settings.PersonalPenSettingsCurrent)
        ' FormStifte needs an existing file to read.
        Button5.Enabled = System.IO.File.Exists(My.Settings.PersonalPenSettingsCurrent)
    End Sub

    Private Sub SaveOptions()

        If RadioButton2.Checked = True Then My.Settings.Units = 1 Else My.Settings.Units = 0
        My.Settings.ColorScheme = ComboBox1.SelectedIndex

        My.Settings.PMO_AlternativeCommand = CheckBox1.Checked
        My.Settings.PMO_PrefixT = TextBox1.Text
        My.Settings.PMO_Suffix1S = CheckBox2.Checked
        My.Settings.PMO_Suffix1T = TextBox2.Text
        My.Settings.PMO_Suffix2S = CheckBox3.Checked
        My.Settings.PMO_Suffix2T = TextBox3.Text
        My.Settings.PMO_Suffix3S = CheckBox4.Checked
        My.Settings.PMO_Suffix3T = TextBox4.Text
        My.Settings.PMO_CreateOutputRecord = CheckBox5.Checked

        My.Settings.PV_ScrollBars = CheckBox6.Checked
        My.Settings.PVR_AutoRotation = CheckBox7.Checked
        My.Settings.PVR_90 = RadioButton3.Checked
        My.Settings.PVE_Scale = NumericUpDown1.Value
        My.Settings.PVE_ColorDepth = ComboBox2.SelectedIndex
        My.Settings.PVE_Resolution = ComboBox3.SelectedIndex
        My.Settings.PVP_Scale = NumericUpDown2.Value
        My.Settings.PVP_FitToPage = CheckBox8.Checked
        My.Settings.PVP_CenterOnPage = CheckBox9.Checked

        My.Settings.PersonalPenSettings = CheckBox10.Checked
        My.Settings.optTC = TabControl1.SelectedIndex
        bStored = True

        'Hauptfenster aktualisieren
        Form1.CommandSwitcher()
        Form1.PenSwitcher()
        Form1.ColorSchemeChanger()
        Form1.AxScviewer21.ShowScrollBars = My.Settings.PV_ScrollBars
        Form1.AxScviewer22.ShowScrollBars = My.Settings.PV_ScrollBars
        Form1.AxScviewer23.ShowScrollBars = My.Settings.PV_ScrollBars

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Button1 is the OK button; its DialogResult closes the dialog.
        Call SaveOptions()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Form1.LoadPenSetFile()
        Call PenFileLabel()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        SaveFileDialog1.Reset()
        SaveFileDialog1.InitialDirectory = My.Settings.FD_PenSetFile
        SaveFileDialog1.Filter = My.Resources.strPERSONALPENSETTINGS & " (*.xml)|*.xml"
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            My.Settings.FD_PenSetFile = SaveFileDialog1.FileName.Substring(0, SaveFileDialog1.FileName.LastIndexOfAny("\/"))
            My.Settings.PersonalPenSettingsCurrent = SaveFileDialog1.FileName

            ' The layout FormStifte.SavePenSetFile writes and Form1.CheckPenSetFile accepts: 256
            ' pens numbered 0 to 255, all 0.25 mm (stored in inches), black, solid and on.
            Dim settings As New System.Xml.XmlWriterSettings
            settings.Indent = True
            Dim writer As System.Xml.XmlWriter = System.Xml.XmlWriter.Create(My.Settings.PersonalPenSettingsCurrent, settings)
            With writer
                .WriteStartDocument()
                .WriteStartElement("iPM_PersonalPenSettings")
                .WriteElementString("Version", Form1.PersonalPenSettingsVersion)
                For count As Integer = 0 To 255
                    .WriteStartElement("Pen")
                    .WriteElementString("Number", count.ToString)
                    .WriteElementString("Width", (0.25 / 25.4).ToString)
                    .WriteElementString("Color", ColorTranslator.ToWin32(Color.Black).ToString)
                    .WriteElementString("Style", "0")
                    .WriteElementString("State", "1")
                    .WriteEndElement()
                Next
                .WriteEndElement()
                .WriteEndDocument()
                .Close()
            End With

            Call PenFileLabel()
            MsgBox("'" & My.Settings.PersonalPenSettingsCurrent & "' " & My.Resources.strSAVED & " " & My.Resources.strANDSETASCURRENT & "!", MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Edit keeps what is set here, like OK, and hands over to FormStifte, whose Cancel opens
        ' the options again (on this tab, from optTC). FormStifte opens once this dialog is closed,
        ' from the main window, so that the main window is enabled again after it.
        Call SaveOptions()
        Me.Close()
        Form1.BeginInvoke(New MethodInvoker(Sub()
                                                Dim FS As New FormStifte
                                                FS.ShowDialog()
                                            End Sub))
    End Sub

End Class
