Namespace SongListGenerator
Partial Class frmGenerateBook
    Inherits System.Windows.Forms.Form

End Class
End Namespace
