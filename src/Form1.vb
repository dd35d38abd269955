' Holds the control fields and a few shared values of the main window, a Windows Forms form whose
' class is split across partial files. Each control is a Friend WithEvents field, so a Handles
' clause anywhere in the class binds to whatever object the field holds at the moment, and
' assigning a new object moves those handlers to it. Four fields hold AxScviewer ActiveX wrappers,
' and the public Viewer field has the same type, so it can point at any one of them. The Imports
' line brings System.ComponentModel into scope for this file.
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these fields reachable from any code in the same assembly, not just this form,
    ''' so renaming one breaks outside references as well as its Handles clauses. Each field is
    ''' Nothing until a control object is assigned to it.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Value must stay between Minimum and Maximum. Setting it outside that range throws
    ''' ArgumentOutOfRangeException, so progress counts have to be clamped or scaled before they are
    ''' assigned.
    ''' </summary>
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    ''' <summary>
    ''' FileName and FileNames are only meaningful after ShowDialog returns DialogResult.OK. On
    ''' Cancel they keep whatever values they held before.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' Items that use an ImageList refer to its images by index or by key. Removing or inserting an
    ''' image shifts the indices of every image after it, so key lookups survive reordering and
    ''' index lookups do not.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' One ToolTip component serves many controls. Each control gets its text through SetToolTip,
    ''' and the text is stored per control.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ProgramToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshFileListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Despite its name this is a separator and not a clickable item, so it raises no Click event.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuestionMarkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HomepageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SupportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenExplorerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPage21 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The Ax prefix marks a Windows Forms wrapper around a COM ActiveX control. Creating it fails
    ''' unless that COM class is registered on the machine where the program runs.
    ''' </summary>
    Friend WithEvents AxScviewer21 As AxSCVIEWERLib.AxScviewer
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' SelectedItems is empty when nothing is selected. Reading SelectedItems(0) then throws, so
    ''' check Count first.
    ''' </summary>
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Value is a Decimal kept between Minimum and Maximum. Assigning a number outside that range
    ''' throws instead of clamping, while user input is clamped automatically.
    ''' </summary>
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents AxScviewer1 As AxSCVIEWERLib.AxScviewer
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Radio buttons exclude each other only within the same parent container. The group a button
    ''' belongs to depends on the control it is added to, not on its name or number.
    ''' </summary>
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' SelectedIndex is -1 and SelectedItem is Nothing while no entry is chosen, for example right
    ''' after the item list is filled or cleared.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents AxScviewer3 As AxSCVIEWERLib.AxScviewer
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' The toolbar combo box keeps the same rule as ComboBox1. SelectedIndex is -1 until an entry
    ''' is chosen.
    ''' </summary>
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A drop-down button shows its child items in a menu below it. Those child items raise their
    ''' own Click events.
    ''' </summary>
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripDropDownButton3 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripDropDownButton4 As System.Windows.Forms.ToolStripDropDownButton
    ''' <summary>
    ''' The Zoom items are separate objects, so a handler for one covers none of the others unless
    ''' its Handles clause lists each of them.
    ''' </summary>
    Friend WithEvents Zoom1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Zoom2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Zoom3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Zoom4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Zoom5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Controls inside a TableLayoutPanel are placed by row and column cell, not by their Location.
    ''' Moving a child means changing its cell.
    ''' </summary>
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' DeleteFileList and DeleteFileList1 are distinct menu items, likely in different menus. Each
    ''' needs its own entry in a Handles clause.
    ''' </summary>
    Friend WithEvents DeleteFileList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator34 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteFileList1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator35 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteFilesFromList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteFilesFromList1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' CheckViewer has the same ActiveX type as the other viewer fields. Calls made on it do not
    ''' affect the other viewers, because each field holds its own control instance.
    ''' </summary>
    Friend WithEvents CheckViewer As AxSCVIEWERLib.AxScviewer
    Friend WithEvents FolderWatchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    ''' <summary>
    ''' SelectedPath is only meaningful after ShowDialog returns DialogResult.OK.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents OnlyShowPlotFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OnlyShowPlotFilesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Zoom9ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Zoom8ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The trailing 1 marks a second object with the same caption purpose. Zoom8ToolStripMenuItem
    ''' and Zoom8ToolStripMenuItem1 raise separate Click events.
    ''' </summary>
    Friend WithEvents Zoom8ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Zoom9ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Edit11ToolStripMenuItem and Edit11ToolStripMenuItem1 follow the same pattern: two
    ''' independent items whose handlers must be wired separately.
    ''' </summary>
    Friend WithEvents Edit11ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit11ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

    'Membervariablen und Konstanten:
    ''' <summary>
    ''' A Const is copied into each place that reads it at compile time. Code built against an older
    ''' value keeps that value until it is rebuilt.
    ''' </summary>
    Public Const ProgName As String = "PlotManager" 'Name des Programms
    ''' <summary>
    ''' A Public Const is implicitly Shared, so code reaches it as Form1.PersonalPenSettingsVersion
    ''' without any form instance.
    ''' </summary>
    Public Const PersonalPenSettingsVersion As Int32 = 1

    ''' <summary>
    ''' A public instance field, so any code holding the form can overwrite it. It starts as
    ''' Nothing, and String.IsNullOrEmpty treats that the same as an empty string.
    ''' </summary>
    Public USERNAME As String
    ''' <summary>
    ''' Private, so only code inside Form1, across all its partial files, can read or set it. It is
    ''' Nothing until assigned.
    ''' </summary>
    Private sVersion As String
    ''' <summary>
    ''' Dim at class level declares a Private field. Like sVersion it holds Nothing until some
    ''' method of this class assigns a path or name to it.
    ''' </summary>
    Dim AxScviewerCurrentFile As String

    ''' <summary>
    ''' Viewer is not WithEvents, so no Handles clause can bind to it, and events of the control it
    ''' points at must be caught through that control's own field or through AddHandler. Because
    ''' AxScviewer is a class, assigning one of the four viewer fields here makes both names refer
    ''' to the same control. Calls through Viewer throw NullReferenceException while it is still
    ''' Nothing.
    ''' </summary>
    Public Viewer As AxSCVIEWERLib.AxScviewer
End Class
