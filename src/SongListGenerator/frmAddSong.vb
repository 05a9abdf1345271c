Namespace SongListGenerator
''' <summary>
''' Adds songs by hand, one at a time, to dtFiles. Every field must be filled in; the dialog stays
''' open for the next song until Close.
''' </summary>
Public Class frmAddSong

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If Trim(txtArtist.Text) = "" Or Trim(txtTitle.Text) = "" Or Trim(txtDiscID.Text) = "" Then
            MsgBox("You must enter an artist, a title and a DiscID.", MsgBoxStyle.Critical, "Human Error")
            Exit Sub
        End If

        dtFiles.LoadDataRow(New Object() {Trim(txtArtist.Text), Trim(txtTitle.Text), Trim(txtDiscID.Text), Nothing}, True)
        txtTitle.Text = ""
        txtDiscID.Text = ""
        txtTitle.Focus()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
