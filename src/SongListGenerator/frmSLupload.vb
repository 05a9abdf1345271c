Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace SongListGenerator
''' <summary>
''' Walks the host through login, account naming and song-list upload, using two web service
''' proxies. Load fills in the saved email and password and shows only the login group. A successful
''' login stores the trimmed credentials in fields, shows the account group and enables Upload.
''' Upload makes sure an account name exists and checks the subscription. It then writes dtFiles as
''' XML under TempPath, zips it, reads the zip into memory, deletes both temporary files and sends
''' the bytes. Saved passwords pass through ProtectPassword and UnprotectPassword, which must stay
''' the exact inverse of each other.
''' </summary>
Public Class frmSLupload

    ''' <summary>
    ''' One proxy instance serves both the login checks and the account-name and expiry calls made
    ''' during upload.
    ''' </summary>
    Dim WS As New com.privitrasystems.www.WebServices

    ''' <summary>
    ''' Email and Password hold the trimmed login values and are reused by the upload step. This
    ''' works because Upload stays disabled until a login passes both server checks.
    ''' </summary>
    Dim Email As String
    Dim Password As String
    Dim Expired As Boolean = True

    Dim AccountName As String

    Private Sub frmSLupload_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        txtEmail.Text = My.Settings.SLLoginEmail

        cbSavePassword.Checked = My.Settings.SLLoginSavePassword
        ' A stored password is decrypted for the current Windows user before it is shown; a value
        ' that cannot be decrypted comes back unchanged.
        If My.Settings.SLLoginSavePassword = True Then
            txtPassword.Text = UnprotectPassword(My.Settings.SLLoginPassword)
        End If

        ' Puts the controls into the pre-login state, where only the login fields, Login and
        ' Cancel are usable.
        txtEmail.Enabled = True
        txtPassword.Enabled = True
        cmdLogin.Enabled = True
        gbSLAccountName.Visible = False
        gbProgress.Visible = False
        cmdUpload.Enabled = False
        cmdCancel.Enabled = True

    End Sub

    Private Sub cmdLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogin.Click

        'Make sure that there is at least a email address and password to process
        If Trim(txtEmail.Text) = "" Or Trim(txtPassword.Text) = "" Then
            MsgBox("You must enter your login email and password.", MsgBoxStyle.Critical, "Human Error")
            Exit Sub
        End If

        ' Settings are written before the server checks, so the email and the checkbox choice
        ' persist even when login then fails. Unticking the box clears any stored password.
        My.Settings.SLLoginSavePassword = cbSavePassword.Checked
        My.Settings.SLLoginEmail = txtEmail.Text

        If My.Settings.SLLoginSavePassword = True Then
            My.Settings.SLLoginPassword = ProtectPassword(txtPassword.Text)
        Else
            My.Settings.SLLoginPassword = ""
        End If

        ' Whitespace-only input was rejected above; trimming here means the server sees "pass " as
        ' "pass".
        Email = Trim(txtEmail.Text)
        Password = Trim(txtPassword.Text)

        'Determine that the email address is known to the customer database.
        Cursor = Cursors.WaitCursor

        ' The email is checked on its own first, so an unknown address and a wrong password get
        ' separate messages.
        If WS.SL_IsEmailValid(Email) = False Then
            Cursor = Cursors.Default
            MsgBox("Invalid Email address.  The email address was not found in the customer database.", MsgBoxStyle.Critical, "Human Error")
            Exit Sub
        End If

        'If an email address was found in the database, then verify the login password
        If WS.SL_IsLoginValid(Email, Password) = False Then
            Cursor = Cursors.Default
            MsgBox("Incorrect Login password.", MsgBoxStyle.Critical, "Human Error")
            Exit Sub
        End If

        'If the email address was found in the database, and the password is correct then flip
        'the Email and Password textbox locks
        txtEmail.Enabled = False
        txtPassword.Enabled = False
        cmdLogin.Enabled = False
        gbSLAccountName.Visible = True

        ' An empty name returned here is what makes the upload step prompt for one.
        txtSLAccountName.Text = WS.SL_GetAccountName(Email, Password)
        ' The expiry date is shown in the current culture's short date format.
        txtSL_ExpDate.Text = WS.SL_GetAccountExpDate(Email, Password).ToShortDateString

        Cursor = Cursors.Default

        cmdUpload.Enabled = True

    End Sub

    Private Sub cmdUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpload.Click

        'Patron does not yet have a PriteTro account name. You will need 
        'to have him setup one now.  
        If Trim(txtSLAccountName.Text) = "" Then
            Dim msg As String
            Dim NewSLAccountName As String
            msg = "You have not yet picked a permanent name for your PriteTro account.  Please enter one now. "
            msg = msg & "The name must consist of only letters and numbers (with no spaces).  This will be what "
            msg = msg & "your singers will enter when visiting PriteTro so pick something that is easily "
            msg = msg & "remembered (for example 'JoesKaraoke' or 'BobSmith')"
            NewSLAccountName = InputBox(msg, "Select an account name")
            ' Keeps only letters and digits, so "Joe's Karaoke 1" becomes "JoesKaraoke1". A
            ' cancelled prompt gives an empty string, and the upload stops with no server call.
            NewSLAccountName = ConvertStringToAllAlphaNumericAndNoSpaces(NewSLAccountName)
            If Trim(NewSLAccountName) = "" Then
                Exit Sub
            End If

            gbProgress.Visible = True
            lblProgress.Text = "Updating servers with new account name...please wait"
            ' A False result includes a name already taken. The text box stays empty, so the next
            ' click prompts again.
            If WS.SL_SetAccountName(Email, Password, NewSLAccountName) = False Then
                MsgBox("There was a problem creating the new account name.  It may already be in use.  Please try a different name.")
                gbProgress.Visible = False
                Exit Sub
            Else
                txtSLAccountName.Text = NewSLAccountName
            End If
        End If

        'Check to see if the subscription is still valid
        If WS.SL_IsAccountExpired(Email, Password) = True Then
            ' The subscription is checked on every upload, after any new name is saved, so a name
            ' can be claimed even when the subscription has lapsed.
            MsgBox("Subscription expired or non-existent")
            Exit Sub
        End If


        'Okay, at this point we have a valid Email address with a valid password.  We also have the 
        'PriteTro account name.  So, what we're going to do is to see if we can
        'put together a zip file (zip it) of the plXML file
        lblProgress.Text = "Converting Song List to XML..."
        lblProgress.Refresh()
        gbProgress.Visible = True
        AccountName = txtSLAccountName.Text
        ' Both temporary files are named after the account, for example TempPath\JoesKaraoke.slg
        ' and TempPath\JoesKaraoke.zip. An older XML file is deleted before the new one is
        ' written.
        Dim plXMLfile As String = TempPath & "\" & AccountName & ".slg"

        Try
            If System.IO.File.Exists(plXMLfile) Then Kill(plXMLfile)
            Application.DoEvents()
            dtFiles.WriteXml(plXMLfile)
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox("Error creating XML output file")
            Exit Sub
        End Try

        lblProgress.Text = "Compressing XML stream for transport..."
        lblProgress.Refresh()
        'Now we're ready to compress the plXMLfile
        Dim ZipFile As String = TempPath & "\" & AccountName & ".zip"
        ' The zip is built from exactly one file, the XML written above.
        Dim Files(0) As String
        Files(0) = plXMLfile
        CreateZipFile(ZipFile, True, Files)

        lblProgress.Text = "Loading compressed stream into memory..."
        lblProgress.Refresh()
        'Now we need to load the Zip file into binary memory
        Dim myZipFile As FileInfo = New FileInfo(ZipFile)
        Dim fs As FileStream = myZipFile.OpenRead

        Dim ZipFileLen As Long = fs.Length
        ' The buffer is sized from the stream length, so a 2048-byte zip gives indexes 0 to 2047.
        Dim binData(ZipFileLen - 1) As Byte
        fs.Read(binData, 0, ZipFileLen)
        fs.Close()

        'Having the binary data loaded into memory, cleanup temporary files
        Try
            ' Deletion errors are ignored, since the bytes to upload are already in memory.
            If System.IO.File.Exists(plXMLfile) Then Kill(plXMLfile)
        Catch ex As Exception
        End Try
        Try
            If System.IO.File.Exists(ZipFile) Then Kill(ZipFile)
        Catch ex As Exception
        End Try

        lblProgress.Text = "Uploading... ...please wait"
        lblProgress.Refresh()

        Dim SLUpload As New com.PriteTro.WebServicesSoapClient
        ' The upload authenticates with the account name and password, not the email. On a False
        ' result the form stays open so the user can click Upload again.
        If SLUpload.UploadSLGZipFile(AccountName, Password, binData) = True Then
            lblProgress.Text = "Server confirmed upload complete"
            lblProgress.Refresh()
            Cursor = Cursors.Default
            S = "Song List Upload Complete!" & vbCrLf & vbCrLf
            S = S & "Your Songbook is now live and can be viewed at" & vbCrLf & vbCrLf
            S = S & "karaokebookshelf.example/" & AccountName
            MsgBox(S, MsgBoxStyle.Information)
            Me.Close()
        Else
            lblProgress.Text = "Server reported upload error"
            lblProgress.Refresh()
            Cursor = Cursors.Default
            MsgBox("Song List upload failed", MsgBoxStyle.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Encrypts with Windows DPAPI in CurrentUser scope, so only the same Windows account can
    ''' decrypt it. Base64 turns the bytes into text that fits a string setting.
    ''' </summary>
    Private Shared Function ProtectPassword(ByVal PlainText As String) As String

        Dim data As Byte() = Encoding.UTF8.GetBytes(PlainText)
        Return Convert.ToBase64String(ProtectedData.Protect(data, Nothing, DataProtectionScope.CurrentUser))

    End Function

    Private Shared Function UnprotectPassword(ByVal StoredText As String) As String

        ' Null or empty passes straight through. Text that is not Base64, or that this user cannot
        ' decrypt, is returned unchanged rather than failing the form load.
        If String.IsNullOrEmpty(StoredText) Then Return StoredText
        Try
            Dim data As Byte() = ProtectedData.Unprotect(Convert.FromBase64String(StoredText), Nothing, DataProtectionScope.CurrentUser)
            Return Encoding.UTF8.GetString(data)
        Catch ex As FormatException
            Return StoredText
        Catch ex As CryptographicException
            Return StoredText
        End Try

    End Function

    Friend Shared Function ConvertStringToAllAlphaNumericAndNoSpaces(ByVal StringToConvert As String) As String

        Dim ReturnString As String = ""
        ' Mid is 1-based, so X runs from 1 to the length. An empty input skips the loop and
        ' returns "", and Char.IsLetterOrDigit also keeps non-ASCII letters such as "é".
        For X As Integer = 1 To StringToConvert.Length
            If Char.IsLetterOrDigit(Mid(StringToConvert, X, 1)) = True Then
                ReturnString &= Mid(StringToConvert, X, 1)
            End If
        Next
        Return ReturnString

    End Function

   
    Private Sub cmdPurchaseSubscription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPurchaseSubscription.Click

        ' Opens the pricing page in the default browser and leaves this dialog open.
        OpenWithDesktop("http://www.karaokebookshelf.example/pricing.aspx")

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        ' Closes the dialog at any stage; nothing is sent to the server from here.
        Me.Close()

    End Sub

End Class
End Namespace
