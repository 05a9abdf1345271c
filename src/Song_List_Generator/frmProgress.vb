Namespace Song_List_Generator
''' <summary>
''' Progress window of the earlier version: the report moves its bar and labels while it runs.
''' </summary>
Public Class frmProgress
End Class
End Namespace
