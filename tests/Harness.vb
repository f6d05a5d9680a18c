Imports System.Reflection
Imports System.Threading
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives the program in this process as its user would; a timer answers the dialogs it opens.
Public Module Harness
    ' what the dialogs said, in order
    Public ReadOnly Said As New List(Of String)
    ' how a test answers the registration screen; it is closed afterwards
    Public OnRegister As Action(Of frmRegister)
    Private WithEvents mTimer As System.Windows.Forms.Timer
    Private ReadOnly mSleep As String = Path.Combine(Path.GetTempPath(), "DESKDEC")

    ' a test between the program's start and the closing of all that it left open;
    ' copies: how many processes named DESKDEC run beside it
    Public Sub Run(ByVal test As Action(Of frmMain), Optional ByVal copies As Integer = 1, Optional ByVal fresh As Boolean = True)
        If fresh Then Reset()
        Dim oCopies As List(Of Process) = StartCopies(copies)
        Try
            test(Start())
        Finally
            For Each oCopy As Process In oCopies
                oCopy.Kill()
            Next
            For Each oForm As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                oForm.Dispose()
            Next
            OnRegister = Nothing
            ' let a background save finish before the next test
            Thread.Sleep(500)
        End Try
    End Sub

    ' start as Startup does, and let the window settle
    Public Function Start() As frmMain
        Said.Clear()
        mTimer = New System.Windows.Forms.Timer With {.Interval = 50}
        mTimer.Start()
        Dim oForm As New frmMain
        If Not oForm.IsDisposed Then oForm.Show()
        Settle()
        Return oForm
    End Function

    Public Sub Settle()
        For i As Integer = 1 To 20
            Application.DoEvents()
            Thread.Sleep(10)
        Next
    End Sub

    ' short-lived native processes named DESKDEC, for stopProgram to count
    Public Function StartCopies(ByVal count As Integer) As List(Of Process)
        If Not File.Exists(mSleep) Then File.Copy("/bin/sleep", mSleep)
        Return Enumerable.Range(0, count).Select(Function(i) Process.Start(mSleep, "120")).ToList()
    End Function

    ' no settings file and a trial that has not started
    Public Sub Reset()
        For Each sFile As String In Directory.GetFiles(Environment.CurrentDirectory, "*DESKDEC.xml")
            File.Delete(sFile)
        Next
        Registry.CurrentUser.DeleteSubKeyTree("Software\ActiveLock\DesktopDecorations", False)
    End Sub

    ' the trial's record of the first or last run, days back from now
    Public Sub SetTrialDate(ByVal name As String, ByVal daysBack As Integer)
        Using oKey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\ActiveLock\DesktopDecorations")
            oKey.SetValue(name, Now.AddDays(-daysBack).ToString("s"))
        End Using
    End Sub

    Public Function Settings() As XMLSettings.Settings
        Return New XMLSettings.Settings("DESKDEC", Directory.GetFiles(Environment.CurrentDirectory, "*DESKDEC.xml").Single())
    End Function

    Public Function Decorations() As List(Of Global.DesktopDecorations.DesktopDecorations)
        Return Application.OpenForms.OfType(Of Global.DesktopDecorations.DesktopDecorations)().ToList()
    End Function

    ' the decorations that fit the primary screen's work area at this spacing
    Public Function Expected(ByVal spacing As Integer) As Integer
        Return CInt((Screen.PrimaryScreen.WorkingArea.Width - 10) / spacing)
    End Function

    ' the colour in the middle of a picture
    Public Function Middle(ByVal picture As Image) As Integer
        Dim oBitmap As New Bitmap(picture)
        Return oBitmap.GetPixel(oBitmap.Width \ 2, oBitmap.Height \ 2).ToArgb()
    End Function

    Public Function Picture(ByVal name As String) As Bitmap
        Return New Bitmap(GetType(frmMain), name & ".bmp")
    End Function

    ' raise an event that only a person's hand raises
    Public Sub Raise(ByVal target As Object, ByVal method As String, ByVal args As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {args})
    End Sub

    Private Sub mTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mTimer.Tick
        For Each oForm As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If Not oForm.Modal OrElse Not oForm.Visible Then Continue For
            If TypeOf oForm Is frmRegister Then
                Said.Add(CType(oForm, frmRegister).lblDays.Text)
                If OnRegister IsNot Nothing Then OnRegister(CType(oForm, frmRegister))
            ElseIf TypeOf oForm Is frmAbout Then
                Said.Add(CType(oForm, frmAbout).lblTitle.Text & " " & CType(oForm, frmAbout).lblVersion.Text)
            Else
                Said.Add(CStr(oForm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(oForm)))
            End If
            oForm.Close()
        Next
    End Sub
End Module

' The start with -min reads the command line, so it runs in a process of its own: "mono DesktopDecorations.Tests.exe -min".
Module MinimizedStart
    Sub Main()
        Dim oForm As frmMain = Start()
        Console.WriteLine("visible=" & oForm.Visible & " decorations=" & Decorations().Count)
    End Sub
End Module
