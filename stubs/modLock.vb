' Stand-in for the copy-protection library; never registers anybody. Every key and key file is
' refused and the user data stays empty. The trial stays in force: the install date is stored on
' the first start (in the user's application data) and kept, a clock set back before it fails the
' start, and the expired flag is stored there too.
Public Module modLock

    Public Enum eLockError
        evLockErrSystemDateError = 1
    End Enum

    Public Enum eUserData
        UserName
        UserOtherInfo
    End Enum

    ' The library's integrity handshake code; the program holds the same code in GetVerifyKey.
    Private Const VerifyCode As String = "VERIFY-KEY-PLACEHOLDER"

    ' Zeile 1: Installationsdatum, Zeile 2: abgelaufen (0/1)
    Private LockDir As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\evdeRen PlotManager"
    Private LockFile As String = LockDir & "\sevLock.dat"
    Private LockInstallDate As Date
    Private LockExpired As Integer
    Private LockError As eLockError

    Public Sub sevLock_Init(ByVal LicName As String, ByVal LicCompany As String, ByVal LicKey As String)
        LockError = 0
        If IO.File.Exists(LockFile) Then
            Dim Lines() As String = IO.File.ReadAllLines(LockFile)
            LockInstallDate = Date.Parse(Lines(0), Globalization.CultureInfo.InvariantCulture)
            LockExpired = CInt(Lines(1))
        End If
    End Sub

    Public Function sevLock_VerifyDLL() As String
        Return VerifyCode
    End Function

    Public Function sevLock_StartUp(ByVal AppId As String) As Boolean
        ' The first start stores the install date; later starts keep it.
        If Not IO.File.Exists(LockFile) Then
            LockInstallDate = Now
            SaveLock()
        End If
        If Now < LockInstallDate Then
            LockError = eLockError.evLockErrSystemDateError
            Return False
        End If
        Return True
    End Function

    Public Function sevLock_LastErrorCode() As eLockError
        Return LockError
    End Function

    Public Function sevLock_InstallDate() As Date
        Return LockInstallDate
    End Function

    Public Sub sevLock_SetExpired(ByVal Expired As Integer)
        ' Ein abgelaufener Test bleibt abgelaufen.
        If Expired <> 0 Then LockExpired = 1
        SaveLock()
    End Sub

    Public Function sevLock_HasExpired() As Boolean
        Return LockExpired <> 0
    End Function

    Public Function sevLock_ReadKeyFile(ByVal KeyFile As String, ByVal ShowErrors As Boolean) As Boolean
        Return False
    End Function

    Public Function sevLock_RegisterKey(ByVal UserName As String, ByVal UserKey As String, ByVal MaxLicense As Boolean) As Boolean
        Return False
    End Function

    Public Function sevLock_IsRegistered() As Integer
        Return 0
    End Function

    Public Function sevLock_GetUserData(ByVal Data As eUserData) As String
        Return ""
    End Function

    Private Sub SaveLock()
        IO.Directory.CreateDirectory(LockDir)
        IO.File.WriteAllLines(LockFile, New String() {LockInstallDate.ToString("s"), LockExpired.ToString})
    End Sub

End Module
