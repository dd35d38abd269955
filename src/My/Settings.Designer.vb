Option Strict On
Option Explicit On


Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        Public Shared ReadOnly Property [Default]() As MySettings
            Get

#If _MyType = "WindowsForms" Then
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property FirstRun() As Boolean
            Get
                Return CType(Me("FirstRun"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FirstRun") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0, 0")> _
        Public Property Form1Location() As Global.System.Drawing.Point
            Get
                Return CType(Me("Form1Location"), Global.System.Drawing.Point)
            End Get
            Set(ByVal value As Global.System.Drawing.Point)
                Me("Form1Location") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1000, 700")> _
        Public Property Form1Size() As Global.System.Drawing.Size
            Get
                Return CType(Me("Form1Size"), Global.System.Drawing.Size)
            End Get
            Set(ByVal value As Global.System.Drawing.Size)
                Me("Form1Size") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Normal")> _
        Public Property Form1WindowState() As Global.System.Windows.Forms.FormWindowState
            Get
                Return CType(Me("Form1WindowState"), Global.System.Windows.Forms.FormWindowState)
            End Get
            Set(ByVal value As Global.System.Windows.Forms.FormWindowState)
                Me("Form1WindowState") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property LastFolder() As String
            Get
                Return CType(Me("LastFolder"), String)
            End Get
            Set(ByVal value As String)
                Me("LastFolder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TC1() As Integer
            Get
                Return CType(Me("TC1"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TC1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TC2() As Integer
            Get
                Return CType(Me("TC2"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TC2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property ListViewMode() As Integer
            Get
                Return CType(Me("ListViewMode"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ListViewMode") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("plt")> _
        Public Property FileFilter() As String
            Get
                Return CType(Me("FileFilter"), String)
            End Get
            Set(ByVal value As String)
                Me("FileFilter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property OnlyShowPlotFiles() As Boolean
            Get
                Return CType(Me("OnlyShowPlotFiles"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("OnlyShowPlotFiles") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property PM_PrinterName() As String
            Get
                Return CType(Me("PM_PrinterName"), String)
            End Get
            Set(ByVal value As String)
                Me("PM_PrinterName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property PM_Print() As Boolean
            Get
                Return CType(Me("PM_Print"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PM_Print") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property PM_Copy() As Boolean
            Get
                Return CType(Me("PM_Copy"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PM_Copy") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property PM_Color() As Boolean
            Get
                Return CType(Me("PM_Color"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PM_Color") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property PM_Grayscale() As Boolean
            Get
                Return CType(Me("PM_Grayscale"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PM_Grayscale") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property PM_Monochrome() As Boolean
            Get
                Return CType(Me("PM_Monochrome"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PM_Monochrome") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("100")> _
        Public Property PM_Scale() As Decimal
            Get
                Return CType(Me("PM_Scale"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("PM_Scale") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property PM_Rotation() As Decimal
            Get
                Return CType(Me("PM_Rotation"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("PM_Rotation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property PM_FitToPage() As Boolean
            Get
                Return CType(Me("PM_FitToPage"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PM_FitToPage") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property PM_CenterOnPage() As Boolean
            Get
                Return CType(Me("PM_CenterOnPage"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PM_CenterOnPage") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property PM_UseDefault() As Boolean
            Get
                Return CType(Me("PM_UseDefault"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PM_UseDefault") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property PM_ShowDialog() As Boolean
            Get
                Return CType(Me("PM_ShowDialog"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PM_ShowDialog") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("9")> _
        Public Property PC_ExportFormat() As Integer
            Get
                Return CType(Me("PC_ExportFormat"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PC_ExportFormat") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property PC_CreateFolder() As Boolean
            Get
                Return CType(Me("PC_CreateFolder"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PC_CreateFolder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property PC_OpenFolder() As Boolean
            Get
                Return CType(Me("PC_OpenFolder"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PC_OpenFolder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property PC_Color() As Boolean
            Get
                Return CType(Me("PC_Color"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PC_Color") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property PC_Grayscale() As Boolean
            Get
                Return CType(Me("PC_Grayscale"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PC_Grayscale") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property PC_Monochrome() As Boolean
            Get
                Return CType(Me("PC_Monochrome"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PC_Monochrome") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("100")> _
        Public Property PC_Scale() As Decimal
            Get
                Return CType(Me("PC_Scale"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("PC_Scale") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property PC_Rotation() As Decimal
            Get
                Return CType(Me("PC_Rotation"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("PC_Rotation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property PC_ColorDepth() As Integer
            Get
                Return CType(Me("PC_ColorDepth"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PC_ColorDepth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("2")> _
        Public Property PC_Resolution() As Integer
            Get
                Return CType(Me("PC_Resolution"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PC_Resolution") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property PMO_AlternativeCommand() As Boolean
            Get
                Return CType(Me("PMO_AlternativeCommand"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PMO_AlternativeCommand") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property PMO_PrefixT() As String
            Get
                Return CType(Me("PMO_PrefixT"), String)
            End Get
            Set(ByVal value As String)
                Me("PMO_PrefixT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property PMO_Suffix1S() As Boolean
            Get
                Return CType(Me("PMO_Suffix1S"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PMO_Suffix1S") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property PMO_Suffix1T() As String
            Get
                Return CType(Me("PMO_Suffix1T"), String)
            End Get
            Set(ByVal value As String)
                Me("PMO_Suffix1T") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property PMO_Suffix2S() As Boolean
            Get
                Return CType(Me("PMO_Suffix2S"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PMO_Suffix2S") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property PMO_Suffix2T() As String
            Get
                Return CType(Me("PMO_Suffix2T"), String)
            End Get
            Set(ByVal value As String)
                Me("PMO_Suffix2T") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property PMO_Suffix3S() As Boolean
            Get
                Return CType(Me("PMO_Suffix3S"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PMO_Suffix3S") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property PMO_Suffix3T() As String
            Get
                Return CType(Me("PMO_Suffix3T"), String)
            End Get
            Set(ByVal value As String)
                Me("PMO_Suffix3T") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property PMO_CreateOutputRecord() As Boolean
            Get
                Return CType(Me("PMO_CreateOutputRecord"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PMO_CreateOutputRecord") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("100")> _
        Public Property PVE_Scale() As Decimal
            Get
                Return CType(Me("PVE_Scale"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("PVE_Scale") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property PVE_ColorDepth() As Integer
            Get
                Return CType(Me("PVE_ColorDepth"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PVE_ColorDepth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("2")> _
        Public Property PVE_Resolution() As Integer
            Get
                Return CType(Me("PVE_Resolution"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PVE_Resolution") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("100")> _
        Public Property PVP_Scale() As Decimal
            Get
                Return CType(Me("PVP_Scale"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("PVP_Scale") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property PVP_FitToPage() As Boolean
            Get
                Return CType(Me("PVP_FitToPage"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PVP_FitToPage") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property PVP_CenterOnPage() As Boolean
            Get
                Return CType(Me("PVP_CenterOnPage"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PVP_CenterOnPage") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property PVR_AutoRotation() As Boolean
            Get
                Return CType(Me("PVR_AutoRotation"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PVR_AutoRotation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property PVR_90() As Boolean
            Get
                Return CType(Me("PVR_90"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PVR_90") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property PV_ScrollBars() As Boolean
            Get
                Return CType(Me("PV_ScrollBars"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PV_ScrollBars") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property PV_FilterIndex() As Integer
            Get
                Return CType(Me("PV_FilterIndex"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PV_FilterIndex") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Units() As Integer
            Get
                Return CType(Me("Units"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Units") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property PersonalPenSettings() As Boolean
            Get
                Return CType(Me("PersonalPenSettings"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PersonalPenSettings") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property PersonalPenSettingsCurrent() As String
            Get
                Return CType(Me("PersonalPenSettingsCurrent"), String)
            End Get
            Set(ByVal value As String)
                Me("PersonalPenSettingsCurrent") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FD_PV_OpenPlotFile() As String
            Get
                Return CType(Me("FD_PV_OpenPlotFile"), String)
            End Get
            Set(ByVal value As String)
                Me("FD_PV_OpenPlotFile") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FD_PV_OpenCompareFile() As String
            Get
                Return CType(Me("FD_PV_OpenCompareFile"), String)
            End Get
            Set(ByVal value As String)
                Me("FD_PV_OpenCompareFile") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FD_PV_ExportPlotFile() As String
            Get
                Return CType(Me("FD_PV_ExportPlotFile"), String)
            End Get
            Set(ByVal value As String)
                Me("FD_PV_ExportPlotFile") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FD_PenSetFile() As String
            Get
                Return CType(Me("FD_PenSetFile"), String)
            End Get
            Set(ByVal value As String)
                Me("FD_PenSetFile") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property optTC() As Integer
            Get
                Return CType(Me("optTC"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("optTC") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property PensInCurrentDrawing() As Boolean
            Get
                Return CType(Me("PensInCurrentDrawing"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PensInCurrentDrawing") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property ColorScheme() As Integer
            Get
                Return CType(Me("ColorScheme"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ColorScheme") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.norvoRia.My.MySettings
            Get
                Return Global.norvoRia.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
