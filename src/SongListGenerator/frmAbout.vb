Namespace SongListGenerator
''' <summary>
''' Shows the program's title, version and who it is licensed to ("Trial Mode" without a key).
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "About " & My.Application.Info.Title
        lblTitle.Text = My.Application.Info.Title
        lblVersion.Text = "Version " & Application.ProductVersion
        lblLicensedTo.Text = "Licensed to: " & LicensedTo
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub
End Class
End Namespace
