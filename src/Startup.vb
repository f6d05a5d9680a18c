' The start: the options window runs until it is closed, unless the trial check
' in its constructor has closed it already.
Module Startup
    <STAThread()> Sub Main()
        Dim oForm As New frmMain
        If Not oForm.IsDisposed Then Application.Run(oForm)
    End Sub
End Module
