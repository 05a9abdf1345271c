Namespace SongListGenerator
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmFilterSongs
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboField As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSearchText As System.Windows.Forms.TextBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboField = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSearchText = New System.Windows.Forms.TextBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Size = New System.Drawing.Size(330, 20)
        Me.Label1.Text = "Remove every song whose"
        Me.cboField.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboField.Items.AddRange(New Object() {"Artist", "Title", "DiscID"})
        Me.cboField.Location = New System.Drawing.Point(12, 38)
        Me.cboField.Size = New System.Drawing.Size(100, 21)
        Me.cboField.TabIndex = 0
        Me.Label2.Location = New System.Drawing.Point(118, 41)
        Me.Label2.Size = New System.Drawing.Size(60, 20)
        Me.Label2.Text = "contains"
        Me.txtSearchText.Location = New System.Drawing.Point(180, 38)
        Me.txtSearchText.Size = New System.Drawing.Size(160, 20)
        Me.txtSearchText.TabIndex = 1
        Me.cmdOK.Location = New System.Drawing.Point(184, 74)
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "&Remove"
        Me.cmdCancel.Location = New System.Drawing.Point(265, 74)
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "&Cancel"
        Me.AcceptButton = Me.cmdOK
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(352, 109)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.cboField, Me.Label2, Me.txtSearchText, Me.cmdOK, Me.cmdCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFilterSongs"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Song Removal Filter"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
End Namespace
