' Report whose whole layout comes from the arBlankBook.rpx resource, loaded once by the
' constructor.
Imports DataDynamics.ActiveReports

Namespace SongListGenerator
Public Class arBlankBook
    Inherits DataDynamics.ActiveReports.ActiveReport

    Public Sub New()
        MyBase.New()
        InitializeReport()
    End Sub

    Private Sub InitializeReport()
        Me.LoadLayout(Me.GetType, "arBlankBook.rpx")
    End Sub


End Class
End Namespace
