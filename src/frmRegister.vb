Public Class frmRegister

    ' tell how many days of the trial are used
    Private Sub frmRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblDays.Text = "Trial days used: " & CType(Me.Owner, frmMain).ActiveLock1.UsedDays & " of 7"
    End Sub

    ' hand the key to the licence; a key that is not valid leaves the screen open
    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        If CType(Me.Owner, frmMain).ActiveLock1.Register(txtKey.Text) Then
            Me.Close()
        Else
            lblMessage.Text = "This registration key is not valid."
        End If
    End Sub

End Class
