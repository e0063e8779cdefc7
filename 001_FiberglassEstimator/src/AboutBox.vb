''' <summary>
''' The Help menu's About window. Every text on it comes from the assembly information that
''' My.Application.Info reads, so it always matches the running build.
''' </summary>
Public Class AboutBox

    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "About " & My.Application.Info.Title
        Me.lblAbout_Product.Text = My.Application.Info.ProductName
        Me.lblAbout_Version.Text = "Version " & My.Application.Info.Version.ToString
        Me.lblAbout_Copyright.Text = My.Application.Info.Copyright
        Me.txtAbout_Description.Text = My.Application.Info.Description
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub
End Class
