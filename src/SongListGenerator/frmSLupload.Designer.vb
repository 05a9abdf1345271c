Namespace SongListGenerator
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSLupload
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSLupload))
        Me.pbSLlogo = New System.Windows.Forms.PictureBox
        Me.gbLogin = New System.Windows.Forms.GroupBox
        Me.cbSavePassword = New System.Windows.Forms.CheckBox
        Me.cmdLogin = New System.Windows.Forms.Button
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.gbSLAccountName = New System.Windows.Forms.GroupBox
        Me.txtSLAccountName = New System.Windows.Forms.TextBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.gbProgress = New System.Windows.Forms.GroupBox
        Me.lblProgress = New System.Windows.Forms.Label
        Me.progressMain = New System.Windows.Forms.ProgressBar
        Me.cmdUpload = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSL_ExpDate = New System.Windows.Forms.TextBox
        Me.cmdPurchaseSubscription = New System.Windows.Forms.Button
        CType(Me.pbSLlogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbLogin.SuspendLayout()
        Me.gbSLAccountName.SuspendLayout()
        Me.gbProgress.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbSLlogo
        '
        Me.pbSLlogo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pbSLlogo.Image = CType(resources.GetObject("pbSLlogo.Image"), System.Drawing.Image)
        Me.pbSLlogo.Location = New System.Drawing.Point(0, 0)
        Me.pbSLlogo.Name = "pbSLlogo"
        Me.pbSLlogo.Size = New System.Drawing.Size(565, 201)
        Me.pbSLlogo.TabIndex = 0
        Me.pbSLlogo.TabStop = False
        '
        'gbLogin
        '
        Me.gbLogin.Controls.Add(Me.cbSavePassword)
        Me.gbLogin.Controls.Add(Me.cmdLogin)
        Me.gbLogin.Controls.Add(Me.txtPassword)
        Me.gbLogin.Controls.Add(Me.txtEmail)
        Me.gbLogin.Controls.Add(Me.Label2)
        Me.gbLogin.Controls.Add(Me.Label1)
        Me.gbLogin.Location = New System.Drawing.Point(12, 207)
        Me.gbLogin.Name = "gbLogin"
        Me.gbLogin.Size = New System.Drawing.Size(541, 79)
        Me.gbLogin.TabIndex = 1
        Me.gbLogin.TabStop = False
        Me.gbLogin.Text = "Customer Login"
        '
        'cbSavePassword
        '
        Me.cbSavePassword.AutoSize = True
        Me.cbSavePassword.Location = New System.Drawing.Point(265, 55)
        Me.cbSavePassword.Name = "cbSavePassword"
        Me.cbSavePassword.Size = New System.Drawing.Size(100, 17)
        Me.cbSavePassword.TabIndex = 7
        Me.cbSavePassword.Text = "Save Password"
        Me.cbSavePassword.UseVisualStyleBackColor = True
        '
        'cmdLogin
        '
        Me.cmdLogin.Location = New System.Drawing.Point(460, 51)
        Me.cmdLogin.Name = "cmdLogin"
        Me.cmdLogin.Size = New System.Drawing.Size(75, 23)
        Me.cmdLogin.TabIndex = 6
        Me.cmdLogin.Text = "Login"
        Me.cmdLogin.UseVisualStyleBackColor = True
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(97, 53)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(157, 20)
        Me.txtPassword.TabIndex = 3
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(97, 27)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(239, 20)
        Me.txtEmail.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Email Address"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Password"
        '
        'gbSLAccountName
        '
        Me.gbSLAccountName.Controls.Add(Me.txtSL_ExpDate)
        Me.gbSLAccountName.Controls.Add(Me.Label4)
        Me.gbSLAccountName.Controls.Add(Me.Label3)
        Me.gbSLAccountName.Controls.Add(Me.txtSLAccountName)
        Me.gbSLAccountName.Location = New System.Drawing.Point(12, 292)
        Me.gbSLAccountName.Name = "gbSLAccountName"
        Me.gbSLAccountName.Size = New System.Drawing.Size(541, 78)
        Me.gbSLAccountName.TabIndex = 2
        Me.gbSLAccountName.TabStop = False
        Me.gbSLAccountName.Text = "PriteTro Account"
        Me.gbSLAccountName.Visible = False
        '
        'txtSLAccountName
        '
        Me.txtSLAccountName.Enabled = False
        Me.txtSLAccountName.Location = New System.Drawing.Point(132, 19)
        Me.txtSLAccountName.Name = "txtSLAccountName"
        Me.txtSLAccountName.Size = New System.Drawing.Size(178, 20)
        Me.txtSLAccountName.TabIndex = 4
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(478, 452)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'gbProgress
        '
        Me.gbProgress.Controls.Add(Me.lblProgress)
        Me.gbProgress.Controls.Add(Me.progressMain)
        Me.gbProgress.Location = New System.Drawing.Point(12, 376)
        Me.gbProgress.Name = "gbProgress"
        Me.gbProgress.Size = New System.Drawing.Size(541, 65)
        Me.gbProgress.TabIndex = 4
        Me.gbProgress.TabStop = False
        Me.gbProgress.Visible = False
        '
        'lblProgress
        '
        Me.lblProgress.Location = New System.Drawing.Point(28, 16)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(493, 13)
        Me.lblProgress.TabIndex = 1
        Me.lblProgress.Text = "Idle"
        Me.lblProgress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'progressMain
        '
        Me.progressMain.Location = New System.Drawing.Point(25, 32)
        Me.progressMain.Name = "progressMain"
        Me.progressMain.Size = New System.Drawing.Size(496, 23)
        Me.progressMain.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.progressMain.TabIndex = 0
        '
        'cmdUpload
        '
        Me.cmdUpload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUpload.Enabled = False
        Me.cmdUpload.Location = New System.Drawing.Point(397, 452)
        Me.cmdUpload.Name = "cmdUpload"
        Me.cmdUpload.Size = New System.Drawing.Size(75, 23)
        Me.cmdUpload.TabIndex = 5
        Me.cmdUpload.Text = "Upload"
        Me.cmdUpload.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Subscription Expires"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Name (Book Name)"
        '
        'txtSL_ExpDate
        '
        Me.txtSL_ExpDate.Enabled = False
        Me.txtSL_ExpDate.Location = New System.Drawing.Point(132, 49)
        Me.txtSL_ExpDate.Name = "txtSL_ExpDate"
        Me.txtSL_ExpDate.Size = New System.Drawing.Size(106, 20)
        Me.txtSL_ExpDate.TabIndex = 7
        '
        'cmdPurchaseSubscription
        '
        Me.cmdPurchaseSubscription.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPurchaseSubscription.Location = New System.Drawing.Point(12, 452)
        Me.cmdPurchaseSubscription.Name = "cmdPurchaseSubscription"
        Me.cmdPurchaseSubscription.Size = New System.Drawing.Size(214, 23)
        Me.cmdPurchaseSubscription.TabIndex = 6
        Me.cmdPurchaseSubscription.Text = "Purchase / Renew Subscription"
        Me.cmdPurchaseSubscription.UseVisualStyleBackColor = True
        '
        'frmSLupload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(565, 487)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdPurchaseSubscription)
        Me.Controls.Add(Me.cmdUpload)
        Me.Controls.Add(Me.gbProgress)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.gbSLAccountName)
        Me.Controls.Add(Me.gbLogin)
        Me.Controls.Add(Me.pbSLlogo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSLupload"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Upload to karaokebookshelf.example"
        CType(Me.pbSLlogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbLogin.ResumeLayout(False)
        Me.gbLogin.PerformLayout()
        Me.gbSLAccountName.ResumeLayout(False)
        Me.gbSLAccountName.PerformLayout()
        Me.gbProgress.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbSLlogo As System.Windows.Forms.PictureBox
    Friend WithEvents gbLogin As System.Windows.Forms.GroupBox
    Friend WithEvents cbSavePassword As System.Windows.Forms.CheckBox
    Friend WithEvents cmdLogin As System.Windows.Forms.Button
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbSLAccountName As System.Windows.Forms.GroupBox
    Friend WithEvents txtSLAccountName As System.Windows.Forms.TextBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents gbProgress As System.Windows.Forms.GroupBox
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents progressMain As System.Windows.Forms.ProgressBar
    Friend WithEvents cmdUpload As System.Windows.Forms.Button
    Friend WithEvents txtSL_ExpDate As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdPurchaseSubscription As System.Windows.Forms.Button
End Class
End Namespace
