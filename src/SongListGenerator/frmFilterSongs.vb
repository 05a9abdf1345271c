Namespace SongListGenerator
''' <summary>
''' Asks which songs to remove: a field and the text it must contain. OK passes them on in
''' sSearchField and sSearchText; Cancel, or closing the window, leaves Cancelled set.
''' </summary>
Public Class frmFilterSongs

    Private Sub frmFilterSongs_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cancelled = True
        cboField.SelectedItem = sSearchField
        txtSearchText.Text = sSearchText
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If Trim(txtSearchText.Text) = "" Then
            MsgBox("You must enter the text to search for.", MsgBoxStyle.Critical, "Human Error")
            Exit Sub
        End If

        sSearchField = CStr(cboField.SelectedItem)
        sSearchText = Trim(txtSearchText.Text)
        Cancelled = False
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
End Namespace
