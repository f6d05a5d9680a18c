' The start: the options window is shown before the message loop, which runs only while the window
' is open; a window that the trial check or its own Load has closed ends the program.
Module Startup
    <STAThread()> Sub Main()
        Dim oForm As New frmMain
        If Not oForm.IsDisposed Then oForm.Show()
        If Not oForm.IsDisposed Then Application.Run(oForm)
        ' Mono leaves the tray icon out of the form's components: take it down while the display is there
        oForm.icoSysTray.Dispose()
    End Sub
End Module
