' The start: the options window runs until it is closed, unless the trial check
' in its constructor has closed it already.
Module Startup
    <STAThread()> Sub Main()
        Dim oForm As New frmMain
        If Not oForm.IsDisposed Then Application.Run(oForm)
        ' Mono leaves the tray icon out of the form's components: take it down while the display is there
        oForm.icoSysTray.Dispose()
    End Sub
End Module
