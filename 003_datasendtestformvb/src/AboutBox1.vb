''' <summary>
''' Fills in the about dialog's title, product label and version label from the application's
''' assembly information when it loads, and closes itself when OK is clicked.
''' </summary>
Public Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = "About " & My.Application.Info.ProductName
        Me.lblProductName.Text = My.Application.Info.ProductName
        Me.lblVersion.Text = "Version " & My.Application.Info.Version.ToString()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
