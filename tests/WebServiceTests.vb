' Tests the program's network features against a WebServicesServer.exe process on port 8731: the
' version check at start, the updater, activation, and the list upload with its login and account
' checks. StandIn writes the server's accounts.txt and versions.txt into a new data folder, starts
' the server under mono and waits for its Listening line. Disposing it kills the process. Tests
' that need the server open it in a Using block, freeing the port for the next test. ShowUpload,
' Login and AnswerInputBox drive the upload form, and the data folder is read afterwards to see
' what the server stored.
Imports System.IO.Compression

''' <summary>J1's version check, J16, J18, J19: the program against the stand-in server.</summary>
Public Class WebServiceTests

    ''' <summary>The test's output folder (AppFolder is the shadow copy), where the exes are built.</summary>
    Private Shared ReadOnly BinFolder As String = AppDomain.CurrentDomain.BaseDirectory

    ''' <summary>The stand-in server on the port the program's settings and config name.</summary>
    Private Class StandIn
        Implements IDisposable
        ''' <summary>
        ''' A new folder per instance; the tests read its downloads and uploads subfolders.
        ''' </summary>
        Friend ReadOnly Data As String = NewFolder()
        Private ReadOnly Server As New Process()

        Friend Sub New(ByVal version As String, ParamArray accounts() As String)
            ' Both files are tab-separated with a header line. accounts.txt gets one line per
            ' account passed in. versions.txt gets one SLG4 line with the given version and a
            ' download address for update.bin on the same port.
            File.WriteAllLines(Path.Combine(Data, "accounts.txt"), {"Email" & vbTab & "Password" & vbTab & "AccountName" & vbTab & "ExpDate"}.Concat(accounts))
            File.WriteAllLines(Path.Combine(Data, "versions.txt"), {"ProductID" & vbTab & "VersionString" & vbTab & "ProductPageURL" & vbTab & "DownloadURL" & vbTab & "ClickOnceURL" & vbTab & "UpdateInfo",
                               "SLG4" & vbTab & version & vbTab & vbTab & "http://localhost:8731/downloads/update.bin" & vbTab & vbTab})
            ' The paths are quoted so that spaces survive. Output is redirected so the Listening
            ' line can be watched.
            Server.StartInfo = New ProcessStartInfo("mono", String.Format("""{0}"" 8731 ""{1}""", Path.Combine(BinFolder, "WebServicesServer.exe"), Data)) With {.UseShellExecute = False, .RedirectStandardOutput = True}
            Dim listening As New Threading.ManualResetEventSlim()
            AddHandler Server.OutputDataReceived, Sub(s, e) If e.Data IsNot Nothing AndAlso e.Data.StartsWith("Listening") Then listening.Set()
            Server.Start()
            Server.BeginOutputReadLine()
            ' If no Listening line arrives within 20 seconds, the process is killed before the
            ' exception, so a failed start does not hold the port.
            If Not listening.Wait(20000) Then Dispose() : Throw New TimeoutException("The stand-in server did not start.")
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' WaitForExit makes sure the process is gone before the next test binds the port.
            If Not Server.HasExited Then Server.Kill()
            Server.WaitForExit()
        End Sub
    End Class

    ''' <summary>Answers the next InputBox (under Mono a plain Form with one text box) with text.</summary>
    Private Sub AnswerInputBox(ByVal text As String)
        Dim handler As EventHandler = Nothing
        ' Runs on each Application.Idle until a visible box is open, then unhooks itself, so it
        ' answers exactly one box. The accept button is clicked through BeginInvoke so the click
        ' happens after the Idle handler returns.
        handler = Sub(s, e)
                      ' Matching GetType(Form) exactly skips the program's own forms, which are
                      ' subclasses of Form.
                      Dim box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType() Is GetType(Form) AndAlso f.Visible)
                      If box Is Nothing Then Return
                      RemoveHandler Application.Idle, handler
                      box.Controls.OfType(Of TextBox)().Single().Text = text
                      box.BeginInvoke(New Action(Sub() CType(box.AcceptButton, Button).PerformClick()))
                  End Sub
        ' The handler is attached before the click that raises the box, so it is already waiting
        ' when the box goes idle.
        OnUI(Sub() AddHandler Application.Idle, handler)
    End Sub

    Private Function ShowUpload() As frmSLupload
        Dim form As frmSLupload = Nothing
        OnUI(Sub()
                 form = New frmSLupload
                 form.Show()
             End Sub)
        Return form
    End Function

    Private Sub Login(ByVal form As frmSLupload, ByVal email As String, ByVal password As String)
        OnUI(Sub()
                 form.txtEmail.Text = email : form.txtPassword.Text = password
                 form.cmdLogin.PerformClick()
             End Sub)
    End Sub

    <Fact>
    Public Sub StartAsksOnlyWhenTheServiceHasAnotherVersion()
        Reset()
        ' With no entry assembly, Application.ProductVersion is its caller's: the program's own.
        Dim version As String = CType(Attribute.GetCustomAttribute(GetType(frmMAIN).Assembly, GetType(Reflection.AssemblyInformationalVersionAttribute)), Reflection.AssemblyInformationalVersionAttribute).InformationalVersion
        ' When the service reports the program's own version, VersionCheck shows nothing. When it
        ' reports another, Main asks the question, Answer(No) declines it, and the main window is
        ' closed so Main returns.
        Using New StandIn(version)
            OnUI(Sub() VersionCheck())
            Assert.Empty(Messages)
        End Using
        Using New StandIn("99.0.0.0")
            Answer(DialogResult.No)
            Expect(Of frmMAIN)(Sub(f) f.Close())
            OnUI(Sub() modMain.Main())
            Assert.Equal({"There is a newer version available.  Would you like to install it?"}, Messages)
        End Using
    End Sub

    <Fact>
    Public Sub UpdateYesStartsTheUpdaterAndEndsTheProgram()
        Using server As New StandIn("99.0.0.0")
            ' The 16 bytes of a new GUID make content that can match only if this exact file was
            ' fetched.
            Dim update() As Byte = Guid.NewGuid().ToByteArray()
            File.WriteAllBytes(Path.Combine(server.Data, "downloads", "update.bin"), update)
            Dim fetched As String = Path.Combine(BinFolder, "update.bin")
            ' An update.bin left from before is removed, so the later existence check sees only
            ' the new download.
            File.Delete(fetched)
            Dim info As New ProcessStartInfo("mono", "SongListGenerator.exe") With {.UseShellExecute = False, .WorkingDirectory = BinFolder}
            ' MONO_IOMAP=all makes mono map Windows-style paths and letter case onto the file
            ' system.
            info.EnvironmentVariables("MONO_IOMAP") = "all"
            Using program As Process = Process.Start(info)
                Try
                    ' Return goes to the question once it is up; it is pressed again until the program ends.
                    For i As Integer = 1 To 30
                        ' Each pass waits, for at most 10 seconds, for a window titled exactly
                        ' Version Check, focuses it and presses Return. Up to 30 passes run, each
                        ' followed by a one-second wait for the program to end.
                        Process.Start("timeout", "10 xdotool search --sync --limit 1 --name ""^Version Check$"" windowfocus --sync key Return").WaitForExit()
                        If program.WaitForExit(1000) Then Exit For
                    Next
                    Assert.True(program.HasExited, "The program did not end.")
                    Dim waited As New Stopwatch()
                    waited.Start()
                    ' The file may appear after the program has ended, so the test polls every 200
                    ' ms for up to 30 seconds.
                    Do Until File.Exists(fetched) OrElse waited.ElapsedMilliseconds > 30000
                        Threading.Thread.Sleep(200)
                    Loop
                    Assert.Equal(update, File.ReadAllBytes(fetched))
                Finally
                    ' Whatever happens, the program is not left running and the fetched file is
                    ' removed.
                    If Not program.HasExited Then program.Kill()
                    File.Delete(fetched)
                End Try
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ActivationChecksTheKeyThenTheLicenceServiceRefuses()
        Dim main As frmMAIN = StartMain()
        Dim name As String = "Jane Q Sample"
        ' The key is the sum of the name's character codes times LicenseAlgorithmNumber, plus a
        ' fixed offset. The three clicks give an empty entry, key + 1 (refused locally) and the
        ' right key, which the server then refuses.
        Dim key As Integer = name.Sum(Function(c) AscW(c)) * modWebServicesAppData.LicenseAlgorithmNumber + 12151967
        Using New StandIn("1.0")
            Expect(Of frmActivate)(Sub(f)
                                       f.cmdActivate.PerformClick()
                                       f.txtName.Text = name : f.txtKey.Text = CStr(key + 1)
                                       f.cmdActivate.PerformClick()
                                       f.txtKey.Text = CStr(key)
                                       f.cmdActivate.PerformClick()
                                       f.cmdCancel.PerformClick()
                                   End Sub)
            OnUI(Sub() main.cmdActivate.PerformClick())
        End Using
        Assert.Equal({"You must enter your name and your key.", "The key does not match the name.", "Activation refused: this server does not issue licences."}, Messages)
        Assert.False(Licensed)
        Assert.False(File.Exists(KeyFilePath))
    End Sub

    <Fact>
    Public Sub UploadNamesTheAccountAndTheServerStoresTheZippedList()
        Reset()
        dtFiles.Rows.Add("ABBA", "Waterloo", "SC1001", Nothing)
        dtFiles.Rows.Add("Queen", "Bohemian Rhapsody", "PH2002", Nothing)
        Dim expected As String = Path.Combine(NewFolder(), "list.slg")
        ' WriteXml gives the exact bytes that the uploaded zip's single entry must match.
        dtFiles.WriteXml(expected)
        ' The first account has no account name, and the second already holds JoesKaraoke. "Joe's
        ' Karaoke" without its apostrophe and space collides with that name and must fail, while
        ' "Joe's Karaoke 1!" is stored as JoesKaraoke1.
        Using server As New StandIn("1.0", "joe@example.com" & vbTab & "secret" & vbTab & vbTab & "2099-12-31",
                                           "ann@example.com" & vbTab & "pw" & vbTab & "JoesKaraoke" & vbTab & "2099-12-31")
            Dim form As frmSLupload = ShowUpload()
            OnUI(Sub() form.cbSavePassword.Checked = True)
            Login(form, "joe@example.com", "secret")
            Assert.True(form.cmdUpload.Enabled)
            Assert.Equal(New Date(2099, 12, 31).ToShortDateString(), form.txtSL_ExpDate.Text)
            ' The saved password is kept encrypted and comes back in the next login form.
            Assert.NotEqual("secret", My.Settings.SLLoginPassword)
            ' A second form shows the remembered password in plain text again, decrypted from the
            ' setting.
            Dim again As frmSLupload = ShowUpload()
            Assert.Equal("secret", again.txtPassword.Text)
            OnUI(Sub() again.Close())

            ' Each AnswerInputBox is armed just before the upload click whose box it answers.
            AnswerInputBox("Joe's Karaoke")
            OnUI(Sub() form.cmdUpload.PerformClick())
            AnswerInputBox("Joe's Karaoke 1!")
            OnUI(Sub() form.cmdUpload.PerformClick())

            Assert.Equal(2, Messages.Count)
            Assert.StartsWith("There was a problem creating the new account name.", Messages(0))
            Assert.StartsWith("Song List Upload Complete!", Messages(1))
            Assert.Contains("joe@example.com" & vbTab & "secret" & vbTab & "JoesKaraoke1" & vbTab, File.ReadAllText(Path.Combine(server.Data, "accounts.txt")))
            ' The upload is stored as a zip named after the account, holding one .slg entry of the
            ' same name.
            Using zip As ZipArchive = ZipFile.OpenRead(Path.Combine(server.Data, "uploads", "JoesKaraoke1.zip")), stored As New MemoryStream()
                Assert.Equal({"JoesKaraoke1.slg"}, zip.Entries.Select(Function(entry) entry.FullName))
                zip.Entries(0).Open().CopyTo(stored)
                Assert.Equal(File.ReadAllBytes(expected), stored.ToArray())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub PurchaseOpensThePricingPageAndTheUploadScreenStaysOpen()
        Reset()
        Dim form As frmSLupload = ShowUpload()
        ' The purchase button must open the pricing page without closing the upload form.
        Assert.Equal("http://www.karaokebookshelf.example/pricing.aspx", OpenedBy(Sub() form.cmdPurchaseSubscription.PerformClick()))
        Assert.True(form.Visible)
    End Sub

    <Fact>
    Public Sub UploadRefusesUnknownEmailWrongPasswordAndExpiredSubscription()
        Reset()
        dtFiles.Rows.Add("ABBA", "Waterloo", "SC1001", Nothing)
        ' The first account's expiry lies in the past; the second's lies ahead.
        Using server As New StandIn("1.0", "joe@example.com" & vbTab & "secret" & vbTab & "Joe1" & vbTab & "2000-01-01",
                                           "amy@example.com" & vbTab & "pw" & vbTab & "Amy1" & vbTab & "2099-12-31")
            Dim form As frmSLupload = ShowUpload()
            ' Unknown email, then wrong password, then the right login on the expired account. The
            ' button stays disabled after the wrong password, and the upload gives the expiry
            ' message.
            Login(form, "nobody@example.com", "secret")
            Login(form, "joe@example.com", "wrong")
            Assert.False(form.cmdUpload.Enabled)
            Login(form, "joe@example.com", "secret")
            OnUI(Sub() form.cmdUpload.PerformClick())

            ' The list can't be written where a folder takes its file's name.
            Dim blocked As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "Amy1.slg")).FullName
            Try
                form = ShowUpload()
                Login(form, "amy@example.com", "pw")
                OnUI(Sub() form.cmdUpload.PerformClick())
            Finally
                ' The blocking folder is removed even on failure, so later runs can write the
                ' file.
                Directory.Delete(blocked)
            End Try
            Assert.Equal({"Invalid Email address.  The email address was not found in the customer database.", "Incorrect Login password.", "Subscription expired or non-existent", "Error creating XML output file"}, Messages)
            ' None of the four failures may leave a file in the server's uploads folder.
            Assert.Empty(Directory.GetFiles(Path.Combine(server.Data, "uploads")))
        End Using
    End Sub
End Class
