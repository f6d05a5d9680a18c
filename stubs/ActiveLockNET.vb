' Stand-in for the ActiveLock.NET licensing component, which no registry serves.
' It registers nobody: every key is refused and the trial stays in force, counted
' in real days from the first run that it records in the current user's registry.
Imports Microsoft.Win32
Imports System.Globalization

Namespace ActiveLock.NET

    Public Class ActiveLockNET
        Public Enum THastType
            HA_MD5
        End Enum

        Public Property HashAlgorithm As THastType
        Public Property LiberationKeyLength As Integer
        Public Property LockToComputerName As Boolean
        Public Property LockToHardDrive As Boolean
        Public Property LockToRandomNumber As Boolean
        Public Property LockToWindowsSerial As Boolean
        Public Property RegistryPath As String
        Public Property Salt As String
        Public Property SoftwareCodeLength As Integer
        Public Property SoftwareName As String

        Private mLastRunDate As Date?

        Public ReadOnly Property RegisteredUser As Boolean
            Get
                Return False
            End Get
        End Property

        ' whole days since the first run, which the first call records
        Public ReadOnly Property UsedDays As Integer
            Get
                Return (Now - ReadDate("FirstRun", True)).Days
            End Get
        End Property

        ' the previous run's date; this run is recorded in its place
        Public ReadOnly Property LastRunDate As Date
            Get
                If Not mLastRunDate.HasValue Then
                    mLastRunDate = ReadDate("LastRun", False)
                    WriteDate("LastRun", Now)
                End If
                Return mLastRunDate.Value
            End Get
        End Property

        ' a licence server would check the key: this one refuses them all
        Public Function Register(ByVal liberationKey As String) As Boolean
            Return False
        End Function

        Private Function ReadDate(ByVal name As String, ByVal record As Boolean) As Date
            Using oKey As RegistryKey = TrialKey()
                Dim value As Object = oKey.GetValue(name)
                If value IsNot Nothing Then Return Date.Parse(CStr(value), CultureInfo.InvariantCulture)
            End Using
            If record Then WriteDate(name, Now)
            Return Now
        End Function

        Private Function TrialKey() As RegistryKey
            Return Registry.CurrentUser.CreateSubKey("Software\" & RegistryPath & SoftwareName)
        End Function

        Private Sub WriteDate(ByVal name As String, ByVal value As Date)
            Using oKey As RegistryKey = TrialKey()
                oKey.SetValue(name, value.ToString("s", CultureInfo.InvariantCulture))
            End Using
        End Sub
    End Class

End Namespace
