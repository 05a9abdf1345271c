Namespace SongListGenerator
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportViewer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportViewer))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdExportPDF = New System.Windows.Forms.ToolStripButton()
        Me.cmdExportRTF = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdClose = New System.Windows.Forms.ToolStripButton()
        Me.sfdPDF = New System.Windows.Forms.SaveFileDialog()
        Me.panelProgress = New System.Windows.Forms.Panel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.cmdCancelProgress = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.PdfExport2 = New DataDynamics.ActiveReports.Export.Pdf.PdfExport()
        Me.Viewer1 = New DataDynamics.ActiveReports.Viewer.Viewer()
        Me.RtfExport1 = New DataDynamics.ActiveReports.Export.Rtf.RtfExport()
        Me.sfdRTF = New System.Windows.Forms.SaveFileDialog()
        Me.HtmlExport1 = New DataDynamics.ActiveReports.Export.Html.HtmlExport()
        Me.cmdExportHTML = New System.Windows.Forms.ToolStripButton()
        Me.sfdHTML = New System.Windows.Forms.SaveFileDialog()
        Me.ToolStrip1.SuspendLayout()
        Me.panelProgress.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdExportPDF, Me.cmdExportHTML, Me.cmdExportRTF, Me.ToolStripSeparator1, Me.cmdClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(684, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'cmdExportPDF
        '
        Me.cmdExportPDF.Image = CType(resources.GetObject("cmdExportPDF.Image"), System.Drawing.Image)
        Me.cmdExportPDF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdExportPDF.Name = "cmdExportPDF"
        Me.cmdExportPDF.Size = New System.Drawing.Size(84, 22)
        Me.cmdExportPDF.Text = "Export PDF"
        '
        'cmdExportRTF
        '
        Me.cmdExportRTF.Image = CType(resources.GetObject("cmdExportRTF.Image"), System.Drawing.Image)
        Me.cmdExportRTF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdExportRTF.Name = "cmdExportRTF"
        Me.cmdExportRTF.Size = New System.Drawing.Size(83, 22)
        Me.cmdExportRTF.Text = "Export RTF"
        Me.cmdExportRTF.ToolTipText = "Export Rich Text Format (Text ONLY) "
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdClose
        '
        Me.cmdClose.Image = CType(resources.GetObject("cmdClose.Image"), System.Drawing.Image)
        Me.cmdClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(56, 22)
        Me.cmdClose.Text = "Close"
        '
        'sfdPDF
        '
        Me.sfdPDF.DefaultExt = "pdf"
        Me.sfdPDF.FileName = "Song List"
        Me.sfdPDF.Filter = "Adobe PDF|*.*"
        Me.sfdPDF.InitialDirectory = "Desktop"
        Me.sfdPDF.RestoreDirectory = True
        Me.sfdPDF.Title = "Export PDF"
        '
        'panelProgress
        '
        Me.panelProgress.BackColor = System.Drawing.Color.White
        Me.panelProgress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelProgress.Controls.Add(Me.UltraLabel1)
        Me.panelProgress.Controls.Add(Me.lbl2)
        Me.panelProgress.Controls.Add(Me.lblMessage)
        Me.panelProgress.Controls.Add(Me.cmdCancelProgress)
        Me.panelProgress.Controls.Add(Me.ProgressBar1)
        Me.panelProgress.Location = New System.Drawing.Point(160, 157)
        Me.panelProgress.Name = "panelProgress"
        Me.panelProgress.Size = New System.Drawing.Size(365, 151)
        Me.panelProgress.TabIndex = 66
        Me.panelProgress.Visible = False
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(78, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(205, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(159, Byte), Integer))
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.ForeColor = System.Drawing.Color.White
        Appearance1.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(364, 23)
        Me.UltraLabel1.TabIndex = 8
        Me.UltraLabel1.Text = " Working..."
        '
        'lbl2
        '
        Me.lbl2.Location = New System.Drawing.Point(13, 50)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(337, 33)
        Me.lbl2.TabIndex = 7
        '
        'lblMessage
        '
        Me.lblMessage.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(13, 26)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(337, 24)
        Me.lblMessage.TabIndex = 6
        Me.lblMessage.Text = "lblMessage"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdCancelProgress
        '
        Me.cmdCancelProgress.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdCancelProgress.Location = New System.Drawing.Point(132, 113)
        Me.cmdCancelProgress.Name = "cmdCancelProgress"
        Me.cmdCancelProgress.Size = New System.Drawing.Size(98, 24)
        Me.cmdCancelProgress.TabIndex = 5
        Me.cmdCancelProgress.Text = "&Cancel"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(13, 86)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(337, 21)
        Me.ProgressBar1.TabIndex = 4
        '
        'PdfExport2
        '
        Me.PdfExport2.ExportBookmarks = False
        '
        'Viewer1
        '
        Me.Viewer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Viewer1.BackColor = System.Drawing.SystemColors.Control
        Me.Viewer1.Document = New DataDynamics.ActiveReports.Document.Document("ARNet Document")
        Me.Viewer1.Location = New System.Drawing.Point(0, 25)
        Me.Viewer1.Name = "Viewer1"
        Me.Viewer1.ReportViewer.AllowSplitter = False
        Me.Viewer1.ReportViewer.BackColor = System.Drawing.SystemColors.Control
        Me.Viewer1.ReportViewer.CurrentPage = 0
        Me.Viewer1.ReportViewer.MultiplePageCols = 2
        Me.Viewer1.ReportViewer.MultiplePageRows = 3
        Me.Viewer1.ReportViewer.ViewType = DataDynamics.ActiveReports.Viewer.ViewType.Normal
        Me.Viewer1.Size = New System.Drawing.Size(684, 440)
        Me.Viewer1.TabIndex = 67
        Me.Viewer1.TableOfContents.Text = "Table Of Contents"
        Me.Viewer1.TableOfContents.Width = 200
        Me.Viewer1.TabTitleLength = 35
        Me.Viewer1.Toolbar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Viewer1.Toolbar.Wrappable = False
        '
        'RtfExport1
        '
        Me.RtfExport1.EnableShapes = False
        '
        'sfdRTF
        '
        Me.sfdRTF.DefaultExt = "rtf"
        Me.sfdRTF.FileName = "Song List"
        Me.sfdRTF.Filter = "Rich Text Format|*.*"
        Me.sfdRTF.InitialDirectory = "Desktop"
        Me.sfdRTF.RestoreDirectory = True
        Me.sfdRTF.Title = "Export RTF (Rich Text Format)"
        '
        'HtmlExport1
        '
        Me.HtmlExport1.IncludePageMargins = True
        Me.HtmlExport1.Title = "Song List"
        '
        'cmdExportHTML
        '
        Me.cmdExportHTML.Image = CType(resources.GetObject("cmdExportHTML.Image"), System.Drawing.Image)
        Me.cmdExportHTML.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdExportHTML.Name = "cmdExportHTML"
        Me.cmdExportHTML.Size = New System.Drawing.Size(96, 22)
        Me.cmdExportHTML.Text = "Export HTML"
        Me.cmdExportHTML.ToolTipText = "Export HTML file (Web Page)"
        '
        'sfdHTML
        '
        Me.sfdHTML.DefaultExt = "html"
        Me.sfdHTML.FileName = "Song List"
        Me.sfdHTML.Filter = "HTML|*.*"
        Me.sfdHTML.InitialDirectory = "Desktop"
        Me.sfdHTML.RestoreDirectory = True
        Me.sfdHTML.Title = "Export HTML"
        '
        'frmReportViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 464)
        Me.Controls.Add(Me.panelProgress)
        Me.Controls.Add(Me.Viewer1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(700, 500)
        Me.Name = "frmReportViewer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Song List Viewer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.panelProgress.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdExportPDF As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents sfdPDF As System.Windows.Forms.SaveFileDialog
    Friend WithEvents panelProgress As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents cmdCancelProgress As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents PdfExport2 As DataDynamics.ActiveReports.Export.Pdf.PdfExport
    Friend WithEvents Viewer1 As DataDynamics.ActiveReports.Viewer.Viewer
    Friend WithEvents cmdExportRTF As System.Windows.Forms.ToolStripButton
    Friend WithEvents RtfExport1 As DataDynamics.ActiveReports.Export.Rtf.RtfExport
    Friend WithEvents sfdRTF As System.Windows.Forms.SaveFileDialog
    Friend WithEvents HtmlExport1 As DataDynamics.ActiveReports.Export.Html.HtmlExport
    Friend WithEvents cmdExportHTML As System.Windows.Forms.ToolStripButton
    Friend WithEvents sfdHTML As System.Windows.Forms.SaveFileDialog
End Class
End Namespace
