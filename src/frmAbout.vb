''' <summary>
''' When loaded, centers the form over its parent and shows AppVersion in lblVersion.
''' </summary>
Public Class frmAbout
    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.CenterToParent()

        lblVersion.Text = "Version: " + AppVersion

    End Sub
End Class
