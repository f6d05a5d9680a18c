''' <summary>
''' Fills the About window's caption and labels from an AssemblyInfo instance as the window loads,
''' prefixing the caption with "About" and the version with "Version".
''' </summary>
Public Class frmAbout

    ' show what the assembly says of itself
    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oApp As New AssemblyInfo

        Me.Text = "About " & oApp.Title
        lblTitle.Text = oApp.Title
        lblVersion.Text = "Version " & oApp.Version
        lblCopyright.Text = oApp.Copyright
        lblCompany.Text = oApp.Company
        lblProduct.Text = oApp.Product
        lblDescription.Text = oApp.Description
    End Sub

End Class
