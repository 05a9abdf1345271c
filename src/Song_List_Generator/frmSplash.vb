' Splash form that shows the application's major.minor version when it loads and disposes itself
' on the first tick of its timer.
Namespace Song_List_Generator
Public Class frmSplash

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.Dispose()
    End Sub

    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim V As String = My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString
        Me.lblVersion.Text = "version " & V

    End Sub
End Class
End Namespace
