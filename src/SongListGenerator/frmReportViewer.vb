' A report preview window that shows Viewer1's document and exports it to PDF, HTML or RTF. Each
' export handler seeds its own save dialog with the Documents folder and a name built from
' My.Settings.BookSortByField. After OK it shows the in-form progress panel with the bar hidden
' and cancel disabled, has the matching exporter write Viewer1.Document, then restores the panel.
' Activation hides frmMAIN's progress panel, resizing recentres this form's panel over the viewer,
' and Close disposes the form.
Namespace SongListGenerator
Public Class frmReportViewer
    Private Sub frmReportViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
    Private Sub frmReportViewer_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Runs on every activation, not just the first, so frmMAIN's panel is hidden whenever this
        ' form gains focus.
        frmMAIN.panelProgress.Hide()
    End Sub
    Private Sub frmReportViewer_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The panel is centred over the viewer, for example a Viewer1 width of 800 and panel width
        ' of 300 give Left = 400 - 150 = 250.
        panelProgress.Left = (Viewer1.Width / 2) - (panelProgress.Width / 2)
        ' The toolstrip height is added before halving, for example (600 + 25) / 2 - 100 / 2 =
        ' 262.5, which the implicit Integer conversion rounds to even as 262.
        panelProgress.Top = ((Viewer1.Height + ToolStrip1.Height) / 2) - (panelProgress.Height / 2)
    End Sub
    Private Sub cmdExportPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExportPDF.Click
        sfdPDF.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        sfdPDF.FileName = "Song List by " & My.Settings.BookSortByField
        If sfdPDF.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Lets the closed save dialog finish repainting before the form starts updating the
            ' panel.
            Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor
            lblMessage.Text = "Exporting PDF..."
            lbl2.Text = "Please wait..."
            ProgressBar1.Visible = False
            panelProgress.Show()
            panelProgress.Refresh()
            ' The export call blocks the UI thread, so pending paint messages are pumped here to
            ' make the panel visible first.
            Application.DoEvents()
            ' Cancel is disabled because the synchronous export offers nothing to cancel.
            cmdCancelProgress.Enabled = False
            Try
                PdfExport2.Export(Viewer1.Document, sfdPDF.FileName)
            Catch ex As Exception
                ' A failed export only shows a message, and the reset below still runs, so the
                ' form is never left with the wait cursor or the hidden bar.
                MsgBox("There was error exporting the PDF document", MsgBoxStyle.Critical, "Error")
            End Try
            ' Puts the bar back to Blocks style and visible for any later use of this panel.
            ProgressBar1.Style = ProgressBarStyle.Blocks
            ProgressBar1.Visible = True
            cmdCancelProgress.Enabled = True
            panelProgress.Hide()
            Me.Cursor = Cursors.Default
            Refresh()
        End If
    End Sub

    Private Sub cmdExportHTML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExportHTML.Click
        sfdHTML.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        sfdHTML.FileName = "Song List by " & My.Settings.BookSortByField
        ' Only the HTML export also sets a document title, reusing the same text as the file name.
        HtmlExport1.Title = "Song List by " & My.Settings.BookSortByField
        If sfdHTML.ShowDialog = Windows.Forms.DialogResult.OK Then
            Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor
            lblMessage.Text = "Exporting HTML..."
            lbl2.Text = "Please wait..."
            ProgressBar1.Visible = False
            panelProgress.Show()
            panelProgress.Refresh()
            Application.DoEvents()
            cmdCancelProgress.Enabled = False
            Try
                HtmlExport1.Export(Viewer1.Document, sfdHTML.FileName)
            Catch ex As Exception
                MsgBox("There was error exporting the HTML document", MsgBoxStyle.Critical, "Error")
            End Try
            ProgressBar1.Style = ProgressBarStyle.Blocks
            ProgressBar1.Visible = True
            cmdCancelProgress.Enabled = True
            panelProgress.Hide()
            Me.Cursor = Cursors.Default
            Refresh()
        End If
    End Sub

    Private Sub cmdExportRTF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExportRTF.Click
        sfdRTF.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        sfdRTF.FileName = "Song List by " & My.Settings.BookSortByField
        If sfdRTF.ShowDialog = Windows.Forms.DialogResult.OK Then
            Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor
            lblMessage.Text = "Exporting RTF..."
            lbl2.Text = "Please wait..."
            ProgressBar1.Visible = False
            panelProgress.Show()
            panelProgress.Refresh()
            Application.DoEvents()
            cmdCancelProgress.Enabled = False
            Try
                RtfExport1.Export(Viewer1.Document, sfdRTF.FileName)
            Catch ex As Exception
                MsgBox("There was error exporting the RTF document", MsgBoxStyle.Critical, "Error")
            End Try
            ProgressBar1.Style = ProgressBarStyle.Blocks
            ProgressBar1.Visible = True
            cmdCancelProgress.Enabled = True
            panelProgress.Hide()
            Me.Cursor = Cursors.Default
            Refresh()
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Disposing closes the window and releases the form and its viewer.
        Dispose()
    End Sub
End Class
End Namespace
