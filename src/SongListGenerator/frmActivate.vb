' Runs activation in a fixed order: empty-field check, then the local name-and-key check, then the
' service call. Only when the service reports success does it write the key file, using the expiry
' the service returned. Every refusal shows a message and leaves the dialog open.
Namespace SongListGenerator
''' <summary>
''' Activates the program: the name and key must pass ValidateKey, and then the licence service
''' must accept oAL, the activation request, before the key file is written.
''' </summary>
Public Class frmActivate

    Private Sub cmdActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivate.Click
        Dim Name As String = Trim(txtName.Text)
        Dim Key As Integer

        If Name = "" Or Trim(txtKey.Text) = "" Then
            MsgBox("You must enter your name and your key.", MsgBoxStyle.Critical, "Human Error")
            Exit Sub
        End If

        ' Text that is not a whole number leaves Key at 0, which is then checked like any other
        ' key.
        Integer.TryParse(Trim(txtKey.Text), Key)
        If Not ValidateKey(Name, Key) Then
            MsgBox("The key does not match the name.", MsgBoxStyle.Critical, "Invalid Key")
            Exit Sub
        End If

        oAL = GetOAL()
        oAL.KeyName = Name
        Dim Result As com.privitrasystems.www.ReturnMessageV3
        Cursor = Cursors.WaitCursor
        Try
            Dim ws As New com.privitrasystems.www.WebServices
            Result = ws.ActivateLicenseV3(oAL)
        Catch ex As Exception
            ' The wait cursor is reset here because Exit Sub skips the reset after the Try.
            Cursor = Cursors.Default
            MsgBox("The activation server could not be reached.  Please try again later.", MsgBoxStyle.Exclamation, "Activation")
            Exit Sub
        End Try
        Cursor = Cursors.Default

        If Not Result.Succeeded Then
            MsgBox("Activation refused: " & Result.Message, MsgBoxStyle.Exclamation, "Activation")
            Exit Sub
        End If

        CreateKey(Name, Key, Result.ExpDateBin)
        ' This runs before the thank-you message, which reads LicensedTo.
        IsKeyFileValid()
        MsgBox("Thank you.  The program is now licensed to " & LicensedTo & ".", MsgBoxStyle.Information, "Activation")
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
End Namespace
