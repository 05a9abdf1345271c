' Splash form that shows the application's product version when it loads and disposes itself when
' Timer1 first ticks.
Namespace SongListGenerator
Public Class frmSplash

    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblVersion.Text = Application.ProductVersion
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.Dispose()
    End Sub
End Class
End Namespace
