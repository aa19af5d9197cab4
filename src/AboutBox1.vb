''' <summary>
''' Fills the about dialog on load with the main form's current caption and the application's
''' assembly version, and closes it when OK is clicked.
''' </summary>
Public Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label_ProductName.Text = My.Forms.Cylator.Text
        Label_Version.Text = "Version " & My.Application.Info.Version.ToString
    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Me.Close()
    End Sub
End Class
