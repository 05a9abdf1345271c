Namespace SongListGenerator
''' <summary>
''' Lists the files an import could not read (S, one full path per line) and offers to move them.
''' Move asks for a folder and leaves it in sMoveBadFilesPath with bMoveBadFiles set, and
''' frmMAIN.MoveBadFiles then moves them.
''' </summary>
Public Class frmBadFiles

    Private Sub frmBadFiles_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bMoveBadFiles = False
        txtBadFiles.Text = S
    End Sub

    Private Sub cmdMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMove.Click
        If FolderBrowserDialog1.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        If FolderBrowserDialog1.SelectedPath = "" Then Exit Sub

        sMoveBadFilesPath = FolderBrowserDialog1.SelectedPath
        bMoveBadFiles = True
        Me.Close()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
