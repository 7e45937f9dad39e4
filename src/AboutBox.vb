''' <summary>
''' A dialog that fills its caption and labels from the assembly information when it loads, and
''' closes when OK is clicked. The caption puts "About " before the title, and the version label
''' puts "Version " before the version.
''' </summary>
Public Class AboutBox

    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Title, version and description come from the assembly's information.
        Me.Text = "About " & My.Application.Info.Title
        Me.lblTitle.Text = My.Application.Info.Title
        Me.lblVersion.Text = "Version " & My.Application.Info.Version.ToString()
        Me.lblDescription.Text = My.Application.Info.Description
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
