Namespace SongListGenerator
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmBadFiles
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtBadFiles As System.Windows.Forms.TextBox
    Friend WithEvents cmdMove As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtBadFiles = New System.Windows.Forms.TextBox()
        Me.cmdMove = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SuspendLayout()
        Me.txtBadFiles.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtBadFiles.Location = New System.Drawing.Point(12, 12)
        Me.txtBadFiles.Multiline = True
        Me.txtBadFiles.ReadOnly = True
        Me.txtBadFiles.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtBadFiles.Size = New System.Drawing.Size(520, 260)
        Me.txtBadFiles.WordWrap = False
        Me.cmdMove.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.cmdMove.Location = New System.Drawing.Point(336, 282)
        Me.cmdMove.Size = New System.Drawing.Size(115, 23)
        Me.cmdMove.TabIndex = 0
        Me.cmdMove.Text = "&Move Files To..."
        Me.cmdClose.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(457, 282)
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 1
        Me.cmdClose.Text = "&Close"
        Me.FolderBrowserDialog1.Description = "Choose the folder to move the failed files to"
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(544, 317)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtBadFiles, Me.cmdMove, Me.cmdClose})
        Me.MinimizeBox = False
        Me.Name = "frmBadFiles"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Files That Failed"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
End Namespace
