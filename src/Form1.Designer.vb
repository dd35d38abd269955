Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Zoom6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Zoom7ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Print1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Print2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Print3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Edit3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Edit5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit7ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Edit8ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit9ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit10ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Print4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents File1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents File2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents File3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents File4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents File5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents File6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents File1ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents File2ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents File3ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents File4ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents File5ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents File6ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Print1ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Print2ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ProgramToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshFileListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuestionMarkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.HomepageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.UpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenExplorerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage21 = New System.Windows.Forms.TabPage()
        Me.AxScviewer21 = New AxSCVIEWERLib.AxScviewer()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.AxScviewer1 = New AxSCVIEWERLib.AxScviewer()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.AxScviewer3 = New AxSCVIEWERLib.AxScviewer()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripDropDownButton3 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripDropDownButton4 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Zoom1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Zoom2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Zoom3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Zoom4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Zoom5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.DeleteFileList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteFileList1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator35 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteFilesFromList = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteFilesFromList1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckViewer = New AxSCVIEWERLib.AxScviewer()
        Me.FolderWatchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.OnlyShowPlotFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.OnlyShowPlotFilesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.Zoom9ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Zoom8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Zoom8ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Zoom9ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit11ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit11ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Zoom6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Zoom7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Print1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Print2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Print3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Edit3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Edit5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.Edit8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit9ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit10ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.Print4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.File1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.File2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.File3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.File4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.File5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.File6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.File1ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.File2ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.File3ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.File4ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.File5ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.File6ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Print1ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.Print2ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Print3ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.Print4ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit1ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit2ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit3ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit4ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit5ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit6ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.Zoom1ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Zoom2ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Zoom3ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Zoom4ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Zoom5ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Zoom6ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.Zoom7ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.InformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit7ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.Edit8ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit9ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit10ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.Page1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Page2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RefreshFileListToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenExplorerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.M4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.M41ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.M42ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.M43ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Edit2_1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit2_2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit2_3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit2_4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit2_1ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit2_2ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit2_3ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit2_4ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenFileInNewWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage22 = New System.Windows.Forms.TabPage()
        Me.TabPage23 = New System.Windows.Forms.TabPage()
        Me.AxScviewer22 = New AxSCVIEWERLib.AxScviewer()
        Me.AxScviewer23 = New AxSCVIEWERLib.AxScviewer()
        Me.OpenFileInPlotViewer21ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileInPlotViewer22ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileInPlotViewer23ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton31 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton32 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton33 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton34 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton61 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton62 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton51 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton52 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton71 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton72 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton81 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton82 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton83 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage21.SuspendLayout()
        Me.TabPage22.SuspendLayout()
        Me.TabPage23.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgramToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.FolderWatchToolStripMenuItem, Me.M4ToolStripMenuItem, Me.QuestionMarkToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(984, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'ProgramToolStripMenuItem
        '
        Me.ProgramToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OnlyShowPlotFilesToolStripMenuItem, Me.ToolStripSeparator21, Me.RefreshFileListToolStripMenuItem, Me.OpenExplorerToolStripMenuItem, Me.ToolStripSeparator34, Me.DeleteFileList, Me.DeleteFilesFromList, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.ProgramToolStripMenuItem.Name = "ProgramToolStripMenuItem"
        Me.OnlyShowPlotFilesToolStripMenuItem.Name = "OnlyShowPlotFilesToolStripMenuItem"
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.RefreshFileListToolStripMenuItem.Name = "RefreshFileListToolStripMenuItem"
        Me.OpenExplorerToolStripMenuItem.Name = "OpenExplorerToolStripMenuItem"
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        Me.DeleteFileList.Name = "DeleteFileList"
        Me.DeleteFilesFromList.Name = "DeleteFilesFromList"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.FolderWatchToolStripMenuItem.Name = "FolderWatchToolStripMenuItem"
        '
        'M4ToolStripMenuItem
        '
        Me.M4ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M41ToolStripMenuItem, Me.M42ToolStripMenuItem, Me.M43ToolStripMenuItem, Me.ToolStripMenuItem2})
        Me.M4ToolStripMenuItem.Name = "M4ToolStripMenuItem"
        Me.M41ToolStripMenuItem.Name = "M41ToolStripMenuItem"
        Me.M42ToolStripMenuItem.Name = "M42ToolStripMenuItem"
        Me.M43ToolStripMenuItem.Name = "M43ToolStripMenuItem"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        '
        'QuestionMarkToolStripMenuItem
        '
        Me.QuestionMarkToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem, Me.ToolStripMenuItem3, Me.HomepageToolStripMenuItem, Me.SupportToolStripMenuItem, Me.ToolStripMenuItem4, Me.UpdateToolStripMenuItem, Me.InfoToolStripMenuItem})
        Me.QuestionMarkToolStripMenuItem.Name = "QuestionMarkToolStripMenuItem"
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.HomepageToolStripMenuItem.Name = "HomepageToolStripMenuItem"
        Me.SupportToolStripMenuItem.Name = "SupportToolStripMenuItem"
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.UpdateToolStripMenuItem.Name = "UpdateToolStripMenuItem"
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton1, Me.ToolStripDropDownButton2, Me.ToolStripDropDownButton3, Me.ToolStripDropDownButton4, Me.ToolStripSeparator25, Me.ToolStripButton1, Me.ToolStripSeparator27, Me.ToolStripButton2, Me.ToolStripSeparator30, Me.ToolStripButton31, Me.ToolStripButton32, Me.ToolStripButton33, Me.ToolStripButton34, Me.ToolStripSeparator26, Me.ToolStripButton4, Me.ToolStripSeparator29, Me.ToolStripButton51, Me.ToolStripButton52, Me.ToolStripSeparator28, Me.ToolStripButton61, Me.ToolStripButton62, Me.ToolStripSeparator31, Me.ToolStripButton71, Me.ToolStripButton72, Me.ToolStripSeparator32, Me.ToolStripButton81, Me.ToolStripButton82, Me.ToolStripButton83, Me.ToolStripSeparator33, Me.ToolStripButton9, Me.ToolStripComboBox1, Me.ToolStripLabel1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip1.TabIndex = 1
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.File1ToolStripMenuItem, Me.File2ToolStripMenuItem, Me.ToolStripSeparator8, Me.File3ToolStripMenuItem, Me.File4ToolStripMenuItem, Me.ToolStripSeparator5, Me.File5ToolStripMenuItem, Me.File6ToolStripMenuItem})
        Me.ToolStripDropDownButton1.Image = New System.Drawing.Bitmap(16, 16)
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.File1ToolStripMenuItem.Name = "File1ToolStripMenuItem"
        Me.File2ToolStripMenuItem.Name = "File2ToolStripMenuItem"
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.File3ToolStripMenuItem.Name = "File3ToolStripMenuItem"
        Me.File4ToolStripMenuItem.Name = "File4ToolStripMenuItem"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.File5ToolStripMenuItem.Name = "File5ToolStripMenuItem"
        Me.File6ToolStripMenuItem.Name = "File6ToolStripMenuItem"
        '
        'ToolStripDropDownButton2
        '
        Me.ToolStripDropDownButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Print1ToolStripMenuItem, Me.ToolStripSeparator6, Me.Print2ToolStripMenuItem, Me.Print3ToolStripMenuItem, Me.ToolStripSeparator7, Me.Print4ToolStripMenuItem})
        Me.ToolStripDropDownButton2.Image = New System.Drawing.Bitmap(16, 16)
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        Me.Print1ToolStripMenuItem.Name = "Print1ToolStripMenuItem"
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.Print2ToolStripMenuItem.Name = "Print2ToolStripMenuItem"
        Me.Print3ToolStripMenuItem.Name = "Print3ToolStripMenuItem"
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.Print4ToolStripMenuItem.Name = "Print4ToolStripMenuItem"
        '
        'ToolStripDropDownButton3
        '
        Me.ToolStripDropDownButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Edit1ToolStripMenuItem, Me.ToolStripSeparator1, Me.Edit2ToolStripMenuItem, Me.ToolStripSeparator2, Me.Edit3ToolStripMenuItem, Me.Edit4ToolStripMenuItem, Me.ToolStripSeparator3, Me.Edit5ToolStripMenuItem, Me.Edit6ToolStripMenuItem, Me.Edit7ToolStripMenuItem, Me.ToolStripSeparator4, Me.Edit8ToolStripMenuItem, Me.Edit9ToolStripMenuItem, Me.Edit10ToolStripMenuItem, Me.Edit11ToolStripMenuItem})
        Me.ToolStripDropDownButton3.Image = New System.Drawing.Bitmap(16, 16)
        Me.ToolStripDropDownButton3.Name = "ToolStripDropDownButton3"
        Me.Edit1ToolStripMenuItem.Name = "Edit1ToolStripMenuItem"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.Edit2ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Edit2_1ToolStripMenuItem, Me.Edit2_2ToolStripMenuItem, Me.Edit2_3ToolStripMenuItem, Me.Edit2_4ToolStripMenuItem})
        Me.Edit2ToolStripMenuItem.Name = "Edit2ToolStripMenuItem"
        Me.Edit2_1ToolStripMenuItem.Name = "Edit2_1ToolStripMenuItem"
        Me.Edit2_2ToolStripMenuItem.Name = "Edit2_2ToolStripMenuItem"
        Me.Edit2_3ToolStripMenuItem.Name = "Edit2_3ToolStripMenuItem"
        Me.Edit2_4ToolStripMenuItem.Name = "Edit2_4ToolStripMenuItem"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.Edit3ToolStripMenuItem.Name = "Edit3ToolStripMenuItem"
        Me.Edit4ToolStripMenuItem.Name = "Edit4ToolStripMenuItem"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.Edit5ToolStripMenuItem.Name = "Edit5ToolStripMenuItem"
        Me.Edit6ToolStripMenuItem.Name = "Edit6ToolStripMenuItem"
        Me.Edit7ToolStripMenuItem.Name = "Edit7ToolStripMenuItem"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.Edit8ToolStripMenuItem.Name = "Edit8ToolStripMenuItem"
        Me.Edit9ToolStripMenuItem.Name = "Edit9ToolStripMenuItem"
        Me.Edit10ToolStripMenuItem.Name = "Edit10ToolStripMenuItem"
        Me.Edit11ToolStripMenuItem.Name = "Edit11ToolStripMenuItem"
        '
        'ToolStripDropDownButton4
        '
        Me.ToolStripDropDownButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Zoom1ToolStripMenuItem, Me.Zoom2ToolStripMenuItem, Me.Zoom3ToolStripMenuItem, Me.Zoom4ToolStripMenuItem, Me.Zoom5ToolStripMenuItem, Me.Zoom6ToolStripMenuItem, Me.ToolStripMenuItem5, Me.Zoom7ToolStripMenuItem, Me.Zoom8ToolStripMenuItem, Me.Zoom9ToolStripMenuItem})
        Me.ToolStripDropDownButton4.Image = New System.Drawing.Bitmap(16, 16)
        Me.ToolStripDropDownButton4.Name = "ToolStripDropDownButton4"
        Me.Zoom1ToolStripMenuItem.Name = "Zoom1ToolStripMenuItem"
        Me.Zoom2ToolStripMenuItem.Name = "Zoom2ToolStripMenuItem"
        Me.Zoom3ToolStripMenuItem.Name = "Zoom3ToolStripMenuItem"
        Me.Zoom4ToolStripMenuItem.Name = "Zoom4ToolStripMenuItem"
        Me.Zoom5ToolStripMenuItem.Name = "Zoom5ToolStripMenuItem"
        Me.Zoom6ToolStripMenuItem.Name = "Zoom6ToolStripMenuItem"
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.Zoom7ToolStripMenuItem.Name = "Zoom7ToolStripMenuItem"
        Me.Zoom8ToolStripMenuItem.Name = "Zoom8ToolStripMenuItem"
        Me.Zoom9ToolStripMenuItem.Name = "Zoom9ToolStripMenuItem"
        '
        'ToolStripButton1 ... ToolStripButton9
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = New System.Drawing.Bitmap(16, 16)
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = New System.Drawing.Bitmap(16, 16)
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton31.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton31.Image = New System.Drawing.Bitmap(16, 16)
        Me.ToolStripButton31.Name = "ToolStripButton31"
        Me.ToolStripButton32.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton32.Image = New System.Drawing.Bitmap(16, 16)
        Me.ToolStripButton32.Name = "ToolStripButton32"
        Me.ToolStripButton33.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton33.Image = New System.Drawing.Bitmap(16, 16)
        Me.ToolStripButton33.Name = "ToolStripButton33"
        Me.ToolStripButton34.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton34.Image = New System.Drawing.Bitmap(16, 16)
        Me.ToolStripButton34.Name = "ToolStripButton34"
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = New System.Drawing.Bitmap(16, 16)
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton51.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton51.Image = New System.Drawing.Bitmap(16, 16)
        Me.ToolStripButton51.Name = "ToolStripButton51"
        Me.ToolStripButton52.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton52.Image = New System.Drawing.Bitmap(16, 16)
        Me.ToolStripButton52.Name = "ToolStripButton52"
        Me.ToolStripButton61.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton61.Image = New System.Drawing.Bitmap(16, 16)
        Me.ToolStripButton61.Name = "ToolStripButton61"
        Me.ToolStripButton62.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton62.Image = New System.Drawing.Bitmap(16, 16)
        Me.ToolStripButton62.Name = "ToolStripButton62"
        Me.ToolStripButton71.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton71.Image = New System.Drawing.Bitmap(16, 16)
        Me.ToolStripButton71.Name = "ToolStripButton71"
        Me.ToolStripButton72.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton72.Image = New System.Drawing.Bitmap(16, 16)
        Me.ToolStripButton72.Name = "ToolStripButton72"
        Me.ToolStripButton81.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton81.Image = New System.Drawing.Bitmap(16, 16)
        Me.ToolStripButton81.Name = "ToolStripButton81"
        Me.ToolStripButton82.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton82.Image = New System.Drawing.Bitmap(16, 16)
        Me.ToolStripButton82.Name = "ToolStripButton82"
        Me.ToolStripButton83.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton83.Image = New System.Drawing.Bitmap(16, 16)
        Me.ToolStripButton83.Name = "ToolStripButton83"
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = New System.Drawing.Bitmap(16, 16)
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        Me.ToolStripComboBox1.Size = New System.Drawing.Size(121, 25)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4, Me.ToolStripProgressBar1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 639)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.ShowItemToolTips = True
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Spring = True
        Me.ToolStripStatusLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 16)
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.PrintToolStripMenuItem, Me.EditToolStripMenuItem, Me.ToolStripSeparator11, Me.Zoom1ToolStripMenuItem1, Me.Zoom2ToolStripMenuItem1, Me.Zoom3ToolStripMenuItem1, Me.Zoom4ToolStripMenuItem1, Me.Zoom5ToolStripMenuItem1, Me.Zoom6ToolStripMenuItem1, Me.ToolStripSeparator10, Me.Zoom7ToolStripMenuItem1, Me.Zoom8ToolStripMenuItem1, Me.Zoom9ToolStripMenuItem1, Me.ToolStripSeparator9, Me.InformationToolStripMenuItem, Me.ToolStripSeparator20, Me.Page1ToolStripMenuItem, Me.Page2ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.File1ToolStripMenuItem1, Me.File2ToolStripMenuItem1, Me.ToolStripSeparator13, Me.File3ToolStripMenuItem1, Me.File4ToolStripMenuItem1, Me.ToolStripSeparator12, Me.File5ToolStripMenuItem1, Me.File6ToolStripMenuItem1})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.File1ToolStripMenuItem1.Name = "File1ToolStripMenuItem1"
        Me.File2ToolStripMenuItem1.Name = "File2ToolStripMenuItem1"
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.File3ToolStripMenuItem1.Name = "File3ToolStripMenuItem1"
        Me.File4ToolStripMenuItem1.Name = "File4ToolStripMenuItem1"
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.File5ToolStripMenuItem1.Name = "File5ToolStripMenuItem1"
        Me.File6ToolStripMenuItem1.Name = "File6ToolStripMenuItem1"
        Me.PrintToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Print1ToolStripMenuItem1, Me.ToolStripSeparator15, Me.Print2ToolStripMenuItem1, Me.Print3ToolStripMenuItem1, Me.ToolStripSeparator14, Me.Print4ToolStripMenuItem1})
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.Print1ToolStripMenuItem1.Name = "Print1ToolStripMenuItem1"
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.Print2ToolStripMenuItem1.Name = "Print2ToolStripMenuItem1"
        Me.Print3ToolStripMenuItem1.Name = "Print3ToolStripMenuItem1"
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.Print4ToolStripMenuItem1.Name = "Print4ToolStripMenuItem1"
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Edit1ToolStripMenuItem1, Me.ToolStripSeparator16, Me.Edit2ToolStripMenuItem1, Me.ToolStripSeparator17, Me.Edit3ToolStripMenuItem1, Me.Edit4ToolStripMenuItem1, Me.ToolStripSeparator18, Me.Edit5ToolStripMenuItem1, Me.Edit6ToolStripMenuItem1, Me.Edit7ToolStripMenuItem1, Me.ToolStripSeparator19, Me.Edit8ToolStripMenuItem1, Me.Edit9ToolStripMenuItem1, Me.Edit10ToolStripMenuItem1, Me.Edit11ToolStripMenuItem1})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.Edit1ToolStripMenuItem1.Name = "Edit1ToolStripMenuItem1"
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.Edit2ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Edit2_1ToolStripMenuItem1, Me.Edit2_2ToolStripMenuItem1, Me.Edit2_3ToolStripMenuItem1, Me.Edit2_4ToolStripMenuItem1})
        Me.Edit2ToolStripMenuItem1.Name = "Edit2ToolStripMenuItem1"
        Me.Edit2_1ToolStripMenuItem1.Name = "Edit2_1ToolStripMenuItem1"
        Me.Edit2_2ToolStripMenuItem1.Name = "Edit2_2ToolStripMenuItem1"
        Me.Edit2_3ToolStripMenuItem1.Name = "Edit2_3ToolStripMenuItem1"
        Me.Edit2_4ToolStripMenuItem1.Name = "Edit2_4ToolStripMenuItem1"
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.Edit3ToolStripMenuItem1.Name = "Edit3ToolStripMenuItem1"
        Me.Edit4ToolStripMenuItem1.Name = "Edit4ToolStripMenuItem1"
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.Edit5ToolStripMenuItem1.Name = "Edit5ToolStripMenuItem1"
        Me.Edit6ToolStripMenuItem1.Name = "Edit6ToolStripMenuItem1"
        Me.Edit7ToolStripMenuItem1.Name = "Edit7ToolStripMenuItem1"
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.Edit8ToolStripMenuItem1.Name = "Edit8ToolStripMenuItem1"
        Me.Edit9ToolStripMenuItem1.Name = "Edit9ToolStripMenuItem1"
        Me.Edit10ToolStripMenuItem1.Name = "Edit10ToolStripMenuItem1"
        Me.Edit11ToolStripMenuItem1.Name = "Edit11ToolStripMenuItem1"
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.Zoom1ToolStripMenuItem1.Name = "Zoom1ToolStripMenuItem1"
        Me.Zoom2ToolStripMenuItem1.Name = "Zoom2ToolStripMenuItem1"
        Me.Zoom3ToolStripMenuItem1.Name = "Zoom3ToolStripMenuItem1"
        Me.Zoom4ToolStripMenuItem1.Name = "Zoom4ToolStripMenuItem1"
        Me.Zoom5ToolStripMenuItem1.Name = "Zoom5ToolStripMenuItem1"
        Me.Zoom6ToolStripMenuItem1.Name = "Zoom6ToolStripMenuItem1"
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.Zoom7ToolStripMenuItem1.Name = "Zoom7ToolStripMenuItem1"
        Me.Zoom8ToolStripMenuItem1.Name = "Zoom8ToolStripMenuItem1"
        Me.Zoom9ToolStripMenuItem1.Name = "Zoom9ToolStripMenuItem1"
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.InformationToolStripMenuItem.Name = "InformationToolStripMenuItem"
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.Page1ToolStripMenuItem.Name = "Page1ToolStripMenuItem"
        Me.Page2ToolStripMenuItem.Name = "Page2ToolStripMenuItem"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OnlyShowPlotFilesToolStripMenuItem1, Me.ToolStripSeparator23, Me.RefreshFileListToolStripMenuItem1, Me.OpenExplorerToolStripMenuItem1, Me.ToolStripSeparator35, Me.DeleteFileList1, Me.DeleteFilesFromList1, Me.ToolStripSeparator22, Me.OpenFileInPlotViewer21ToolStripMenuItem, Me.OpenFileInPlotViewer22ToolStripMenuItem, Me.OpenFileInPlotViewer23ToolStripMenuItem, Me.ToolStripSeparator24, Me.OpenFileInNewWindowToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.OnlyShowPlotFilesToolStripMenuItem1.Name = "OnlyShowPlotFilesToolStripMenuItem1"
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.RefreshFileListToolStripMenuItem1.Name = "RefreshFileListToolStripMenuItem1"
        Me.OpenExplorerToolStripMenuItem1.Name = "OpenExplorerToolStripMenuItem1"
        Me.ToolStripSeparator35.Name = "ToolStripSeparator35"
        Me.DeleteFileList1.Name = "DeleteFileList1"
        Me.DeleteFilesFromList1.Name = "DeleteFilesFromList1"
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.OpenFileInPlotViewer21ToolStripMenuItem.Name = "OpenFileInPlotViewer21ToolStripMenuItem"
        Me.OpenFileInPlotViewer22ToolStripMenuItem.Name = "OpenFileInPlotViewer22ToolStripMenuItem"
        Me.OpenFileInPlotViewer23ToolStripMenuItem.Name = "OpenFileInPlotViewer23ToolStripMenuItem"
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.OpenFileInNewWindowToolStripMenuItem.Name = "OpenFileInNewWindowToolStripMenuItem"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.Add(New System.Drawing.Bitmap(16, 16))
        Me.ImageList1.Images.Add(New System.Drawing.Bitmap(16, 16))
        Me.ImageList1.Images.Add(New System.Drawing.Bitmap(16, 16))
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage21)
        Me.TabControl1.Controls.Add(Me.TabPage22)
        Me.TabControl1.Controls.Add(Me.TabPage23)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 49)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(984, 590)
        Me.TabControl1.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.SplitContainer1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(976, 564)
        Me.TabPage1.TabIndex = 0
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Panel1.Controls.Add(Me.TableLayoutPanel1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl2)
        Me.SplitContainer1.Size = New System.Drawing.Size(970, 558)
        Me.SplitContainer1.Panel1MinSize = 360
        Me.SplitContainer1.Panel2MinSize = 400
        Me.SplitContainer1.SplitterDistance = 560
        Me.SplitContainer1.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Button1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox12, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox13, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label28, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ListView1, 0, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(560, 558)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.AutoEllipsis = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Button1, 2)
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button1.Location = New System.Drawing.Point(3, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(554, 26)
        Me.Button1.TabIndex = 0
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.RadioButton15)
        Me.GroupBox12.Controls.Add(Me.RadioButton14)
        Me.GroupBox12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox12.Location = New System.Drawing.Point(3, 35)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(274, 48)
        Me.GroupBox12.TabIndex = 1
        Me.GroupBox12.TabStop = False
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Location = New System.Drawing.Point(10, 20)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(120, 17)
        Me.RadioButton15.TabIndex = 0
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Location = New System.Drawing.Point(135, 20)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(120, 17)
        Me.RadioButton14.TabIndex = 1
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label27)
        Me.GroupBox13.Controls.Add(Me.TextBox1)
        Me.GroupBox13.Controls.Add(Me.Button12)
        Me.GroupBox13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox13.Location = New System.Drawing.Point(283, 35)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(274, 48)
        Me.GroupBox13.TabIndex = 2
        Me.GroupBox13.TabStop = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(8, 22)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(13, 13)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "*."
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(24, 19)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(50, 20)
        Me.TextBox1.TabIndex = 1
        '
        'Button12
        '
        Me.Button12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button12.Location = New System.Drawing.Point(80, 16)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(186, 25)
        Me.Button12.TabIndex = 2
        '
        'Label28
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label28, 2)
        Me.Label28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label28.Location = New System.Drawing.Point(3, 86)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(554, 20)
        Me.Label28.TabIndex = 3
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListView1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.ListView1, 2)
        Me.ListView1.CheckBoxes = True
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip2
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(3, 109)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(554, 446)
        Me.ListView1.SmallImageList = Me.ImageList1
        Me.ListView1.TabIndex = 4
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(406, 558)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.AxScviewer1)
        Me.TabPage3.Controls.Add(Me.GroupBox6)
        Me.TabPage3.Controls.Add(Me.RadioButton9)
        Me.TabPage3.Controls.Add(Me.RadioButton10)
        Me.TabPage3.Controls.Add(Me.RadioButton11)
        Me.TabPage3.Controls.Add(Me.Button2)
        Me.TabPage3.Controls.Add(Me.Button8)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(398, 532)
        Me.TabPage3.TabIndex = 0
        '
        'AxScviewer1
        '
        Me.AxScviewer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AxScviewer1.Location = New System.Drawing.Point(6, 6)
        Me.AxScviewer1.Name = "AxScviewer1"
        Me.AxScviewer1.Size = New System.Drawing.Size(386, 290)
        Me.AxScviewer1.TabIndex = 0
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.Label1)
        Me.GroupBox6.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 302)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(386, 128)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 16)
        Me.Label2.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoEllipsis = True
        Me.Label3.Location = New System.Drawing.Point(124, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(254, 16)
        Me.Label3.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 16)
        Me.Label4.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoEllipsis = True
        Me.Label5.Location = New System.Drawing.Point(124, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(254, 16)
        Me.Label5.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 16)
        Me.Label6.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoEllipsis = True
        Me.Label7.Location = New System.Drawing.Point(124, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(254, 16)
        Me.Label7.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 74)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 16)
        Me.Label8.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoEllipsis = True
        Me.Label9.Location = New System.Drawing.Point(124, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(254, 16)
        Me.Label9.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 100)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 16)
        Me.Label1.TabIndex = 8
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(124, 98)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown1.TabIndex = 9
        '
        'RadioButton9
        '
        Me.RadioButton9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioButton9.Location = New System.Drawing.Point(8, 438)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(120, 17)
        Me.RadioButton9.TabIndex = 2
        '
        'RadioButton10
        '
        Me.RadioButton10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioButton10.Location = New System.Drawing.Point(134, 438)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(120, 17)
        Me.RadioButton10.TabIndex = 3
        '
        'RadioButton11
        '
        Me.RadioButton11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioButton11.Location = New System.Drawing.Point(260, 438)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(120, 17)
        Me.RadioButton11.TabIndex = 4
        '
        'Button2
        '
        Me.Button2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(6, 462)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(386, 28)
        Me.Button2.TabIndex = 5
        '
        'Button8
        '
        Me.Button8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button8.Location = New System.Drawing.Point(6, 496)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(386, 28)
        Me.Button8.TabIndex = 6
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox1)
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        Me.TabPage4.Controls.Add(Me.GroupBox3)
        Me.TabPage4.Controls.Add(Me.GroupBox4)
        Me.TabPage4.Controls.Add(Me.GroupBox5)
        Me.TabPage4.Controls.Add(Me.Button4)
        Me.TabPage4.Controls.Add(Me.AxScviewer3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(398, 532)
        Me.TabPage4.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown2)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(386, 50)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(140, 16)
        Me.Label10.TabIndex = 0
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown2.Location = New System.Drawing.Point(154, 20)
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown2.TabIndex = 1
        '
        'Button3
        '
        Me.Button3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Location = New System.Drawing.Point(220, 17)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(158, 25)
        Me.Button3.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 60)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(386, 72)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(200, 16)
        Me.Label11.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.Location = New System.Drawing.Point(214, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(164, 16)
        Me.Label12.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 34)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(200, 16)
        Me.Label13.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.Location = New System.Drawing.Point(214, 34)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(164, 16)
        Me.Label14.TabIndex = 3
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 50)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(200, 16)
        Me.Label15.TabIndex = 4
        '
        'Label16
        '
        Me.Label16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.Location = New System.Drawing.Point(214, 50)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(164, 16)
        Me.Label16.TabIndex = 5
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.ComboBox1)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 136)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(386, 48)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.Location = New System.Drawing.Point(8, 19)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(370, 21)
        Me.ComboBox1.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.RadioButton1)
        Me.GroupBox4.Controls.Add(Me.RadioButton2)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 188)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(386, 44)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(10, 18)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(150, 17)
        Me.RadioButton1.TabIndex = 0
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(170, 18)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(150, 17)
        Me.RadioButton2.TabIndex = 1
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.RadioButton3)
        Me.GroupBox5.Controls.Add(Me.RadioButton4)
        Me.GroupBox5.Controls.Add(Me.RadioButton5)
        Me.GroupBox5.Controls.Add(Me.CheckBox1)
        Me.GroupBox5.Controls.Add(Me.CheckBox2)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.NumericUpDown3)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.NumericUpDown4)
        Me.GroupBox5.Controls.Add(Me.Panel1)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 236)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(386, 158)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(10, 18)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(118, 17)
        Me.RadioButton3.TabIndex = 0
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(132, 18)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(118, 17)
        Me.RadioButton4.TabIndex = 1
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(254, 18)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(124, 17)
        Me.RadioButton5.TabIndex = 2
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(10, 42)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(180, 17)
        Me.CheckBox1.TabIndex = 3
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(196, 42)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(180, 17)
        Me.CheckBox2.TabIndex = 4
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(10, 70)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 16)
        Me.Label17.TabIndex = 5
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown3.Location = New System.Drawing.Point(136, 68)
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown3.TabIndex = 6
        Me.NumericUpDown3.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(10, 96)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 16)
        Me.Label18.TabIndex = 7
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Increment = New Decimal(New Integer() {90, 0, 0, 0})
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {270, 0, 0, 0})
        Me.NumericUpDown4.Location = New System.Drawing.Point(136, 94)
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown4.TabIndex = 8
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.RadioButton12)
        Me.Panel1.Controls.Add(Me.RadioButton13)
        Me.Panel1.Location = New System.Drawing.Point(6, 120)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(374, 30)
        Me.Panel1.TabIndex = 9
        '
        'RadioButton12
        '
        Me.RadioButton12.Location = New System.Drawing.Point(4, 6)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(180, 17)
        Me.RadioButton12.TabIndex = 0
        '
        'RadioButton13
        '
        Me.RadioButton13.Location = New System.Drawing.Point(190, 6)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(180, 17)
        Me.RadioButton13.TabIndex = 1
        '
        'Button4
        '
        Me.Button4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.Location = New System.Drawing.Point(6, 400)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(386, 30)
        Me.Button4.TabIndex = 5
        '
        'AxScviewer3
        '
        Me.AxScviewer3.Visible = False
        Me.AxScviewer3.Location = New System.Drawing.Point(6, 436)
        Me.AxScviewer3.Name = "AxScviewer3"
        Me.AxScviewer3.Size = New System.Drawing.Size(100, 60)
        Me.AxScviewer3.TabIndex = 6
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox7)
        Me.TabPage5.Controls.Add(Me.GroupBox8)
        Me.TabPage5.Controls.Add(Me.GroupBox9)
        Me.TabPage5.Controls.Add(Me.GroupBox10)
        Me.TabPage5.Controls.Add(Me.GroupBox11)
        Me.TabPage5.Controls.Add(Me.Button7)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(398, 532)
        Me.TabPage5.TabIndex = 2
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.Button5)
        Me.GroupBox7.Controls.Add(Me.Button6)
        Me.GroupBox7.Controls.Add(Me.Button13)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(386, 52)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(8, 19)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(120, 25)
        Me.Button5.TabIndex = 0
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(133, 19)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(120, 25)
        Me.Button6.TabIndex = 1
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(258, 19)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(120, 25)
        Me.Button13.TabIndex = 2
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.Label19)
        Me.GroupBox8.Controls.Add(Me.Label20)
        Me.GroupBox8.Controls.Add(Me.Label21)
        Me.GroupBox8.Controls.Add(Me.Label22)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 62)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(386, 56)
        Me.GroupBox8.TabIndex = 1
        Me.GroupBox8.TabStop = False
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(8, 18)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(200, 16)
        Me.Label19.TabIndex = 0
        '
        'Label20
        '
        Me.Label20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.Location = New System.Drawing.Point(214, 18)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(164, 16)
        Me.Label20.TabIndex = 1
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 34)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(200, 16)
        Me.Label21.TabIndex = 2
        '
        'Label22
        '
        Me.Label22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.Location = New System.Drawing.Point(214, 34)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(164, 16)
        Me.Label22.TabIndex = 3
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.ComboBox2)
        Me.GroupBox9.Location = New System.Drawing.Point(6, 122)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(386, 48)
        Me.GroupBox9.TabIndex = 2
        Me.GroupBox9.TabStop = False
        '
        'ComboBox2
        '
        Me.ComboBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox2.Location = New System.Drawing.Point(8, 19)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(370, 21)
        Me.ComboBox2.TabIndex = 0
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.CheckBox4)
        Me.GroupBox10.Controls.Add(Me.CheckBox5)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 174)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(386, 44)
        Me.GroupBox10.TabIndex = 3
        Me.GroupBox10.TabStop = False
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(10, 18)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(180, 17)
        Me.CheckBox4.TabIndex = 0
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(196, 18)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(180, 17)
        Me.CheckBox5.TabIndex = 1
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox11.Controls.Add(Me.RadioButton6)
        Me.GroupBox11.Controls.Add(Me.RadioButton7)
        Me.GroupBox11.Controls.Add(Me.RadioButton8)
        Me.GroupBox11.Controls.Add(Me.Label25)
        Me.GroupBox11.Controls.Add(Me.NumericUpDown5)
        Me.GroupBox11.Controls.Add(Me.Label26)
        Me.GroupBox11.Controls.Add(Me.NumericUpDown6)
        Me.GroupBox11.Controls.Add(Me.ComboBox3)
        Me.GroupBox11.Controls.Add(Me.ComboBox4)
        Me.GroupBox11.Location = New System.Drawing.Point(6, 222)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(386, 156)
        Me.GroupBox11.TabIndex = 4
        Me.GroupBox11.TabStop = False
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(10, 18)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(118, 17)
        Me.RadioButton6.TabIndex = 0
        '
        'RadioButton7
        '
        Me.RadioButton7.Location = New System.Drawing.Point(132, 18)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(118, 17)
        Me.RadioButton7.TabIndex = 1
        '
        'RadioButton8
        '
        Me.RadioButton8.Location = New System.Drawing.Point(254, 18)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(124, 17)
        Me.RadioButton8.TabIndex = 2
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(10, 46)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(120, 16)
        Me.Label25.TabIndex = 3
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown5.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown5.Location = New System.Drawing.Point(136, 44)
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown5.TabIndex = 4
        Me.NumericUpDown5.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(10, 72)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(120, 16)
        Me.Label26.TabIndex = 5
        '
        'NumericUpDown6
        '
        Me.NumericUpDown6.Increment = New Decimal(New Integer() {90, 0, 0, 0})
        Me.NumericUpDown6.Maximum = New Decimal(New Integer() {270, 0, 0, 0})
        Me.NumericUpDown6.Location = New System.Drawing.Point(136, 70)
        Me.NumericUpDown6.Name = "NumericUpDown6"
        Me.NumericUpDown6.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown6.TabIndex = 6
        '
        'ComboBox3
        '
        Me.ComboBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox3.Location = New System.Drawing.Point(10, 98)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(368, 21)
        Me.ComboBox3.TabIndex = 7
        '
        'ComboBox4
        '
        Me.ComboBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox4.Location = New System.Drawing.Point(10, 125)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(368, 21)
        Me.ComboBox4.TabIndex = 8
        '
        'Button7
        '
        Me.Button7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button7.Location = New System.Drawing.Point(6, 384)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(386, 30)
        Me.Button7.TabIndex = 5
        '
        'TabPage21
        '
        Me.TabPage21.Controls.Add(Me.Button9)
        Me.TabPage21.Controls.Add(Me.AxScviewer21)
        Me.TabPage21.Location = New System.Drawing.Point(4, 22)
        Me.TabPage21.Name = "TabPage21"
        Me.TabPage21.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage21.Size = New System.Drawing.Size(976, 564)
        Me.TabPage21.TabIndex = 1
        '
        'Button9
        '
        Me.Button9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button9.Location = New System.Drawing.Point(926, 6)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(22, 22)
        Me.Button9.TabIndex = 0
        Me.Button9.Text = "X"
        '
        'AxScviewer21
        '
        Me.AxScviewer21.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AxScviewer21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxScviewer21.Location = New System.Drawing.Point(3, 3)
        Me.AxScviewer21.Name = "AxScviewer21"
        Me.AxScviewer21.Size = New System.Drawing.Size(970, 558)
        Me.AxScviewer21.TabIndex = 1
        '
        'TabPage22
        '
        Me.TabPage22.Controls.Add(Me.Button10)
        Me.TabPage22.Controls.Add(Me.AxScviewer22)
        Me.TabPage22.Location = New System.Drawing.Point(4, 22)
        Me.TabPage22.Name = "TabPage22"
        Me.TabPage22.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage22.Size = New System.Drawing.Size(976, 564)
        Me.TabPage22.TabIndex = 2
        '
        'Button10
        '
        Me.Button10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button10.Location = New System.Drawing.Point(926, 6)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(22, 22)
        Me.Button10.TabIndex = 0
        Me.Button10.Text = "X"
        '
        'AxScviewer22
        '
        Me.AxScviewer22.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AxScviewer22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxScviewer22.Location = New System.Drawing.Point(3, 3)
        Me.AxScviewer22.Name = "AxScviewer22"
        Me.AxScviewer22.Size = New System.Drawing.Size(970, 558)
        Me.AxScviewer22.TabIndex = 1
        '
        'TabPage23
        '
        Me.TabPage23.Controls.Add(Me.Button11)
        Me.TabPage23.Controls.Add(Me.AxScviewer23)
        Me.TabPage23.Location = New System.Drawing.Point(4, 22)
        Me.TabPage23.Name = "TabPage23"
        Me.TabPage23.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage23.Size = New System.Drawing.Size(976, 564)
        Me.TabPage23.TabIndex = 3
        '
        'Button11
        '
        Me.Button11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button11.Location = New System.Drawing.Point(926, 6)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(22, 22)
        Me.Button11.TabIndex = 0
        Me.Button11.Text = "X"
        '
        'AxScviewer23
        '
        Me.AxScviewer23.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AxScviewer23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxScviewer23.Location = New System.Drawing.Point(3, 3)
        Me.AxScviewer23.Name = "AxScviewer23"
        Me.AxScviewer23.Size = New System.Drawing.Size(970, 558)
        Me.AxScviewer23.TabIndex = 1
        '
        'CheckViewer
        '
        Me.CheckViewer.Visible = False
        Me.CheckViewer.Location = New System.Drawing.Point(0, 0)
        Me.CheckViewer.Name = "CheckViewer"
        Me.CheckViewer.Size = New System.Drawing.Size(100, 60)
        Me.CheckViewer.TabIndex = 5
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 661)
        Me.Controls.Add(Me.CheckViewer)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "Form1"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage21.ResumeLayout(False)
        Me.TabPage22.ResumeLayout(False)
        Me.TabPage23.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
