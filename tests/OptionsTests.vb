Imports System.Reflection

''' <summary>The options dialog and the personal pen settings (create, load, edit in FormStifte, applied to the viewers).</summary>
Public Class OptionsTests
    ''' <summary>
    ''' Tests that change settings restore them in Finally.
    ''' </summary>
    Private Shared ReadOnly S As norvoRia.My.MySettings = norvoRia.My.MySettings.Default

    <Fact> Public Sub OkStoresEveryTabAndMainWindowFollowsCancelKeeps()
        Dim restore = KeepSettings()
        Try
            ' OK writes every tab's controls to settings and the main window follows at once; the
            ' options opened from export or print options start on tab 2, and Cancel stores
            ' nothing.
            Dim dir As String = PlotFolder()
            Dim f = Start()
            WithDialog(Sub(d)
                           Dim o = CType(d, norvoRia.FormOptionen)
                           o.RadioButton2.Checked = True
                           o.ComboBox1.SelectedIndex = 2
                           o.CheckBox1.Checked = True
                           o.TextBox1.Text = "plot"
                           o.CheckBox2.Checked = True : o.TextBox2.Text = "-a"
                           o.CheckBox3.Checked = True : o.TextBox3.Text = "-b"
                           o.CheckBox4.Checked = False : o.TextBox4.Text = "-c"
                           o.CheckBox5.Checked = True
                           o.CheckBox6.Checked = False
                           o.CheckBox7.Checked = True : o.RadioButton4.Checked = True
                           o.NumericUpDown1.Value = 150 : o.ComboBox2.SelectedIndex = 0 : o.ComboBox3.SelectedIndex = 3
                           o.NumericUpDown2.Value = 80 : o.CheckBox8.Checked = False : o.CheckBox9.Checked = False
                           o.TabControl1.SelectedIndex = 1
                           o.Button1.PerformClick()
                       End Sub, AddressOf f.OptionsToolStripMenuItem.PerformClick)
            ' Units 1 after RadioButton2; the command prefix and all three suffixes with their
            ' flags are stored, the unchecked third included.
            Assert.Equal("1 2 True plot True -a True -b False -c True", String.Join(" ", S.Units, S.ColorScheme, S.PMO_AlternativeCommand, S.PMO_PrefixT, S.PMO_Suffix1S, S.PMO_Suffix1T, S.PMO_Suffix2S, S.PMO_Suffix2T, S.PMO_Suffix3S, S.PMO_Suffix3T, S.PMO_CreateOutputRecord))
            Assert.Equal("False True False 150 0 3 80 False False 1", String.Join(" ", S.PV_ScrollBars, S.PVR_AutoRotation, S.PVR_90, S.PVE_Scale, S.PVE_ColorDepth, S.PVE_Resolution, S.PVP_Scale, S.PVP_FitToPage, S.PVP_CenterOnPage, S.optTC))
            ' The alternative-command status reads on and turns red.
            Assert.Equal("  " & norvoRia.My.Resources.strAC & ": " & norvoRia.My.Resources.strON, f.ToolStripStatusLabel2.Text)
            Assert.Equal(Drawing.Color.Red, f.ToolStripStatusLabel2.ForeColor)
            ' The tooltip shows the prefix, the file name in quotes and only the checked suffixes
            ' joined without a space, so -c is left out.
            Assert.EndsWith("[ plot ""test.plt"" -a-b ]", f.ToolStripStatusLabel2.ToolTipText)
            ' ColorScheme 2 gives the menu renderer this gradient start colour.
            Assert.Equal(Drawing.Color.FromArgb(243, 244, 248), CType(f.MenuStrip1.Renderer, ToolStripProfessionalRenderer).ColorTable.MenuStripGradientBegin)
            Assert.False(f.AxScviewer21.ShowScrollBars Or f.AxScviewer22.ShowScrollBars Or f.AxScviewer23.ShowScrollBars)
            ' b.plt is portrait: auto-rotation by 270 degrees.
            SelectRow(f, dir, "b.plt").Button2.PerformClick()
            Assert.Equal(270, f.Viewer.Rotation)
            SelectRow(f, dir, "a.plt")
            ' Units 1 shows inches with two decimals: 420 x 297 mm divided by 25.4 give 16.54 x
            ' 11.69, and 100 x 50 mm give 3.94 x 1.97.
            Assert.Equal("16.54 x 11.69 in|3.94 x 1.97 in", f.Label5.Text & "|" & f.Label7.Text)
            ' Export options and print options open the dialog on the plot viewer tab; Cancel keeps the settings.
            Dim tabs As New List(Of Integer)
            For Each item In {f.File4ToolStripMenuItem, f.Print4ToolStripMenuItem}
                ' optTC is reset before each open so the tab seen comes from the menu item, not
                ' from the stored value.
                S.optTC = 0
                WithDialog(Sub(d)
                               Dim o = CType(d, norvoRia.FormOptionen)
                               tabs.Add(o.TabControl1.SelectedIndex)
                               o.RadioButton1.Checked = True
                               o.CheckBox6.Checked = True
                               o.NumericUpDown1.Value = 300
                               o.Button2.PerformClick()
                           End Sub, AddressOf item.PerformClick)
            Next
            Assert.Equal({2, 2}, tabs)
            ' Cancel left units, scroll bars and export scale as OK stored them.
            Assert.Equal("1 False 150", String.Join(" ", S.Units, S.PV_ScrollBars, S.PVE_Scale))
        Finally
            restore()
        End Try
    End Sub

    <Fact> Public Sub PenFileCreatedEditedSavedAndUsedByViewers()
        Dim restore = KeepSettings()
        Try
            ' Pen file created from the options, edited in FormStifte and then loaded by all five
            ' viewers; a.plt is shown first so the pen dialog has a drawing's pens to list.
            S.PensInCurrentDrawing = True
            Dim f = SelectRow(Start(), PlotFolder(), "a.plt")
            f.Button2.PerformClick()
            Dim file As String = Path.Combine(NewFolder(), "pens.xml")
            Dim created As String = Nothing, createdOk As Boolean
            WithDialog(Sub(d)
                           Dim o = CType(d, norvoRia.FormOptionen)
                           o.TabControl1.SelectedIndex = 3
                           ' The save dialog is answered with the target path; Button4 then writes
                           ' a new pen file there, which CheckPenSetFile accepts.
                           Inner(Sub(x) PickFile(o.SaveFileDialog1, file))
                           o.Button4.PerformClick()
                           created = IO.File.ReadAllText(file)
                           createdOk = f.CheckPenSetFile()
                           ' CheckBox10 turns personal pens on; OK stores that flag with the file
                           ' just created.
                           o.CheckBox10.Checked = True
                           o.Button1.PerformClick()
                       End Sub, AddressOf f.OptionsToolStripMenuItem.PerformClick)
            ' OK kept the created file; Edit closes the options and the pen dialog opens from the main window.
            Assert.Equal("True " & file, S.PersonalPenSettings & " " & S.PersonalPenSettingsCurrent)
            WithDialog(Sub(d)
                           Dim o = CType(d, norvoRia.FormOptionen)
                           Inner(Sub(x)
                                     Dim st = CType(x, norvoRia.FormStifte)
                                     ' The list shows the pens of the loaded drawing (pens 1 and 2).
                                     st.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "2").Selected = True
                                     st.NumericUpDown1.Value = 0.5D
                                     st.CheckBox2.Checked = False
                                     Inner(Sub(c)
                                               st.ColorDialog1.Color = Drawing.Color.Red
                                               CType(Field(st.ColorDialog1, "okButton"), Button).PerformClick()
                                           End Sub)
                                     st.Button5.PerformClick()
                                     st.Button1.PerformClick()
                                 End Sub)
                           o.Button5.PerformClick()
                       End Sub, Sub()
                                    f.OptionsToolStripMenuItem.PerformClick()
                                    ' Pumps messages after the options dialog has returned, before
                                    ' the checks below.
                                    Application.DoEvents()
                                End Sub)
            ' After the pen dialog the main window takes input again.
            Assert.True(CBool(GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI").GetMethod("IsEnabled", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, {f.Handle})))
            Assert.True(createdOk)
            Dim doc = Xml.Linq.XDocument.Parse(created).Root
            Assert.Equal("iPM_PersonalPenSettings 1", doc.Name.LocalName & " " & doc.Element("Version").Value)
            Dim pens = doc.Elements("Pen").Select(Function(p) String.Join(",", p.Elements().Select(Function(e) e.Name.LocalName & "=" & e.Value))).ToList()
            ' A new file holds 256 pens numbered 0 to 255, each 0.25 mm written in inches (0.25 /
            ' 25.4, formatted by the current culture), colour 0, style 0 and state 1.
            Assert.Equal(Enumerable.Range(0, 256).Select(Function(n) "Number=" & n & ",Width=" & (0.25 / 25.4).ToString() & ",Color=0,Style=0,State=1"), pens)
            ' FormStifte's Save wrote pen 2 and kept the pens the list hid.
            pens(2) = "Number=2,Width=" & (0.5 / 25.4).ToString() & ",Color=255,Style=0,State=0"
            Assert.Equal(pens, Xml.Linq.XDocument.Load(file).Root.Elements("Pen").Select(Function(p) String.Join(",", p.Elements().Select(Function(e) e.Name.LocalName & "=" & e.Value))))
            Assert.Equal("True " & file, S.PersonalPenSettings & " " & S.PersonalPenSettingsCurrent)
            Assert.Equal("  " & norvoRia.My.Resources.strPPS & ": " & norvoRia.My.Resources.strON, f.ToolStripStatusLabel3.Text)
            Assert.Contains(file, f.ToolStripStatusLabel3.ToolTipText)
            ' Each viewer uses the pen table: pen 2 has the new width, colour 255 and state 0,
            ' while pen 1 keeps colour 0.
            For Each v In {f.AxScviewer1, f.AxScviewer21, f.AxScviewer22, f.AxScviewer23, f.AxScviewer3}
                Assert.True(v.UsePenTable)
                Assert.Equal(0.5 / 25.4, CType(Field(v, "_penWidth"), Double())(2), 6)
                Assert.Equal("255 0 0", CType(Field(v, "_penColor"), Integer())(2) & " " & CType(Field(v, "_penState"), Integer())(2) & " " & CType(Field(v, "_penColor"), Integer())(1))
            Next
        Finally
            restore()
        End Try
    End Sub

    <Fact> Public Sub CheckPenSetFileRejectsBadFilesAndAsksForAnother()
        Dim restore = KeepSettings()
        Try
            ' A wrong version or wrong root is reported and a file dialog offered, a missing file
            ' turns personal pens off, and a valid file passes with no dialog.
            Dim f = Start()
            Dim d As String = NewFolder()
            Dim write = Function(name As String, xml As String)
                            IO.File.WriteAllText(Path.Combine(d, name), xml)
                            Return Path.Combine(d, name)
                        End Function
            Dim good As String = write("good.xml", "<iPM_PersonalPenSettings><Version>1</Version></iPM_PersonalPenSettings>")
            ' The file dialog that LoadPenSetFile opens picks the given file, or is cancelled.
            Dim check = Function(file As String, pick As String)
                            S.PersonalPenSettings = True
                            S.PersonalPenSettingsCurrent = file
                            Messages.Clear()
                            Dim ok As Boolean, shown As Integer = 0
                            WithDialog(Sub(o)
                                           shown += 1
                                           If pick Is Nothing Then o.DialogResult = DialogResult.Cancel Else PickFile(f.OpenFileDialog1, pick)
                                       End Sub, Sub() ok = f.CheckPenSetFile())
                            Return String.Join("|", ok, shown, String.Join("/", Messages), S.PersonalPenSettings, Path.GetFileName(S.PersonalPenSettingsCurrent))
                        End Function
            Dim wrong As String = write("v2.xml", "<iPM_PersonalPenSettings><Version>2</Version></iPM_PersonalPenSettings>")
            ' A picked file is checked again and becomes the current one; this call still says False.
            Assert.Equal("False|1|" & norvoRia.My.Resources.strNOTAVALIDPENSETTINGSFILE & " (" & norvoRia.My.Resources.strWRONGVERSION & "): '" & wrong & "'!|True|good.xml", check(wrong, good))
            ' The picked file's folder is stored in FD_PenSetFile.
            Assert.Equal(d, S.FD_PenSetFile)
            Dim other As String = write("fav.xml", "<iPM_Favorites><Version>1</Version></iPM_Favorites>")
            ' Another root is refused without a reason; cancelling keeps personal pens on with the
            ' refused file current.
            Assert.Equal("False|1|" & norvoRia.My.Resources.strNOTAVALIDPENSETTINGSFILE & ": '" & other & "'!|True|fav.xml", check(other, Nothing))
            Dim missing As String = Path.Combine(d, "gone.xml")
            ' A missing file turns personal pens off and the status label with it, while its name
            ' stays current.
            Assert.Equal("False|1|" & norvoRia.My.Resources.strFILENOTFOUND & ": '" & missing & "'!|False|gone.xml", check(missing, Nothing))
            Assert.Equal("  " & norvoRia.My.Resources.strPPS & ": " & norvoRia.My.Resources.strOFF, f.ToolStripStatusLabel3.Text)
            ' A valid file returns True with no dialog and no message.
            Assert.Equal("True|0||True|good.xml", check(good, Nothing))
        Finally
            restore()
        End Try
    End Sub
End Class
