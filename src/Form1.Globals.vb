Option Explicit On


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Am oberen Ende haben wir die Globalen Variablen"

    'Dieser Bereich beinhaltet die Deklaration der globalen verwendeten Variablen. "Dim" ist unzulässig!

    Private scViewerX As String = "YOUR-SCVIEWER-LICENSE-KEY"

    ''' <summary>
    ''' Field initializers run in declaration order, so this must stay above Version, which reads
    ''' it. Product major 2 and minor 3 give "2.3".
    ''' </summary>
    Private VersionShort As String = Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location).ProductMajorPart & "." &
        Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location).ProductMinorPart

    ''' <summary>
    ''' Appends the build part to VersionShort, so "2.3" with build 7 becomes "2.3.7".
    ''' </summary>
    Private Version As String = VersionShort & "." &
        Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location).ProductBuildPart

    Private m_Sort As SortOrder = SortOrder.Descending

    'if changed implement properly elsewhere
    Private PlotViewerPathName As Object() = New Object(3) {}
    Private PlotViewerFileName As Object() = New Object(3) {}
    Private PlotViewerCompFile As Object() = New Object(3) {}
    Private PlotViewerCompFull As Object() = New Object(3) {}

    'AppData\Local not transfered when logging in on another PC
    Private SaveDir As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\evdeRen PlotManager"

    'viewer version
    Private ViewerVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(Environment.SystemDirectory & "\scviewer.ocx")
    Private ViewerVersion As String = ViewerVersionInfo.FileVersion.Replace(", ", ".")

#End Region

#Region "Dieser Bereich enthält die Variablen für Explorer Integration und Schließzeit"

    Private StartedFromExplorer As Boolean = False
    Private FolderList As New List(Of String)
    Private TimeCounter As Integer = 0

#End Region

#Region "Hier laden wir nun den Viewer in die Form"

    'Dieser Bereich ist ausschließlich für die Ladeprozedur des Viewers.

#End Region

#Region "Hier werden die Punkte aus dem Viewer gesetzt"

    'Dieser Bereich enthält die Variablen aus der Punktesetzung.
    Public MPoint1 As Boolean = False
    Public MPoint2 As Boolean = False

#End Region

    Private bFirstChange As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    'Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only when disposing is True, not when called from
            ' the finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.

End Class
