Imports System.Collections.Concurrent
Imports System.Collections.ObjectModel
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

''' <summary>
''' Runs the program's forms for the tests on one UI thread, as the program runs them, and plays
''' the user at the dialogs and message boxes it opens: each expected dialog gets the handler the
''' test queued for it, and every message box is recorded in Messages and answered (with the
''' queued answer, else its first button).
''' </summary>
Friend Module Harness
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly Handlers As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Private ReadOnly MessageAnswers As New Queue(Of DialogResult)
    Private ReadOnly Handled As New HashSet(Of Form)
    Friend ReadOnly Messages As New List(Of String)
    Private UIThread As Thread

    ''' <summary>
    ''' The folder of the program's exe and the files shipped beside it. Under the test host the
    ''' program's Application.StartupPath is the test host's folder instead.
    ''' </summary>
    Friend ReadOnly Property AppFolder As String
        Get
            Return Path.GetDirectoryName(New Uri(GetType(frmMAIN).Assembly.CodeBase).LocalPath)
        End Get
    End Property

    ''' <summary>Runs the action on the UI thread and waits for it; its exception is the test's.</summary>
    Friend Sub OnUI(ByVal action As Action)
        SyncLock Work
            If UIThread Is Nothing Then
                UIThread = New Thread(AddressOf UILoop)
                UIThread.SetApartmentState(ApartmentState.STA)
                UIThread.IsBackground = True
                UIThread.Start()
            End If
        End SyncLock
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim done As New ManualResetEventSlim
        Work.Add(Sub()
                     Try
                         action()
                     Catch ex As Exception
                         failure = ExceptionDispatchInfo.Capture(ex)
                     Finally
                         done.Set()
                     End Try
                 End Sub)
        If Not done.Wait(30000) Then Throw New TimeoutException("The UI did not finish: " & String.Join(",", Application.OpenForms.Cast(Of Form)().Select(Function(f) f.GetType().Name & ":" & f.Visible)))
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    Private Sub UILoop()
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
        AddHandler Application.Idle, AddressOf Poll
        Do
            Dim action As Action = Nothing
            If Work.TryTake(action, 20) Then action() Else Application.DoEvents()
        Loop
    End Sub

    ''' <summary>The next form of type T that opens is handed to the handler.</summary>
    Friend Sub Expect(Of T As Form)(ByVal handler As Action(Of T))
        SyncLock Handlers
            Handlers.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) handler(CType(f, T))))
        End SyncLock
    End Sub

    ''' <summary>The next message box is answered with this button.</summary>
    Friend Sub Answer(ByVal result As DialogResult)
        SyncLock Handlers
            MessageAnswers.Enqueue(result)
        End SyncLock
    End Sub

    ''' <summary>
    ''' The next file or folder dialog is answered OK with this path; with asNobody, file access is
    ''' nobody's from then on, once the dialog, which may open in a folder of root's, is answered.
    ''' </summary>
    Friend Sub ChooseFile(ByVal fileName As String, Optional ByVal asNobody As Boolean = False)
        Expect(Of Form)(Sub(f)
                            AcceptCommonDialog(f, fileName)
                            If asNobody Then FileAccessAsNobody()
                        End Sub)
    End Sub

    Private Sub AcceptCommonDialog(ByVal f As Form, ByVal fileName As String)
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        Dim owner As Object = f.GetType().GetField("owner", flags).GetValue(f)
        If TypeOf owner Is FileDialog Then
            CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(owner), ComboBox).Text = fileName
            CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(owner), Button).PerformClick()
        Else
            CType(owner, FolderBrowserDialog).SelectedPath = fileName
            GetType(FolderBrowserDialog).GetMethod("OnClickOKButton", flags).Invoke(owner, {Nothing, EventArgs.Empty})
        End If
    End Sub

    Private Sub Poll(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If Not f.Visible OrElse Handled.Contains(f) Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                Handled.Add(f)
                Dim text As String = CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f))
                Dim button As Button = CType(f.AcceptButton, Button)
                SyncLock Handlers
                    Messages.Add(text)
                    If MessageAnswers.Count > 0 Then
                        Dim wanted As String = MessageAnswers.Dequeue().ToString()
                        button = f.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = wanted)
                    End If
                End SyncLock
                f.BeginInvoke(New Action(Sub() button.PerformClick()))
                Continue For
            End If
            Dim common As Boolean = f.GetType().DeclaringType Is GetType(CommonDialog)
            SyncLock Handlers
                For i As Integer = 0 To Handlers.Count - 1
                    Dim wanted As Type = Handlers(i).Key
                    If (wanted Is GetType(Form) AndAlso common) OrElse (wanted IsNot GetType(Form) AndAlso wanted.IsInstanceOfType(f)) Then
                        Dim handler As Action(Of Form) = Handlers(i).Value
                        Handlers.RemoveAt(i)
                        Handled.Add(f)
                        f.BeginInvoke(New Action(Sub() handler(f)))
                        Exit For
                    End If
                Next
            End SyncLock
        Next
    End Sub

    ''' <summary>
    ''' A fresh start for each test: default settings, no key, no old config, an empty list, no
    ''' queued answers, and the program's command line as given.
    ''' </summary>
    Friend Sub Reset(ParamArray args() As String)
        OnUI(Sub()
                 setfsuid(0)
                 For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                     f.Dispose()
                 Next
                 For Each p As System.Configuration.SettingsProperty In My.Settings.Properties
                     If p.Attributes.ContainsKey(GetType(System.Configuration.UserScopedSettingAttribute)) Then My.Settings(p.Name) = System.ComponentModel.TypeDescriptor.GetConverter(p.PropertyType).ConvertFromInvariantString(CStr(p.DefaultValue))
                 Next
                 My.Settings.Save()
                 File.Delete(Path.Combine(Application.StartupPath, "License_Key.txt"))
                 File.Delete(Path.Combine(Application.StartupPath, "Config.txt"))
                 dtFiles = New dsFiles.FilesDataTable
                 Dim app As Object = My.MyProject.Application
                 GetType(Microsoft.VisualBasic.ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(app, New ReadOnlyCollection(Of String)(args))
             End Sub)
        SyncLock Handlers
            Handlers.Clear()
            MessageAnswers.Clear()
            Messages.Clear()
        End SyncLock
    End Sub

    ''' <summary>Shows the main window as the program does at start, and returns it.</summary>
    Friend Function StartMain(ParamArray args() As String) As frmMAIN
        Reset(args)
        Dim main As frmMAIN = Nothing
        OnUI(Sub()
                 main = My.MyProject.Forms.frmMAIN
                 main.Show()
             End Sub)
        Return main
    End Function

    ''' <summary>Adds songs given as artist, title, disc id, ... through the Add Song(s) dialog.</summary>
    Friend Sub AddSongs(ByVal main As frmMAIN, ParamArray songs As String())
        Expect(Of frmAddSong)(Sub(f)
                                  For i As Integer = 0 To songs.Length - 1 Step 3
                                      f.txtArtist.Text = songs(i) : f.txtTitle.Text = songs(i + 1) : f.txtDiscID.Text = songs(i + 2)
                                      f.cmdAdd.PerformClick()
                                  Next
                                  f.cmdClose.PerformClick()
                              End Sub)
        OnUI(Sub() main.cmAddSong.PerformClick())
    End Sub

    ''' <summary>
    ''' Clicks on the UI thread with a logging xdg-open first on the PATH, and returns what the
    ''' program handed to it.
    ''' </summary>
    Friend Function OpenedBy(ByVal click As Action) As String
        Dim folder As String = NewFolder()
        Dim opened As String = Path.Combine(folder, "opened")
        File.WriteAllText(Path.Combine(folder, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > " & opened & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(folder, "xdg-open")).WaitForExit()
        Dim searchPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", folder & ":" & searchPath)
        Try
            OnUI(click)
            For i As Integer = 1 To 50
                If File.Exists(opened) Then Exit For
                Threading.Thread.Sleep(100)
            Next
        Finally
            Environment.SetEnvironmentVariable("PATH", searchPath)
        End Try
        Return File.ReadAllText(opened).Trim()
    End Function

    Private Declare Function setfsuid Lib "libc" (ByVal fsuid As Integer) As Integer

    ''' <summary>
    ''' On the UI thread: its file access is from then on checked as the user nobody's, since root,
    ''' who runs the tests, may read and write in any folder. Reset makes it root's again.
    ''' </summary>
    Friend Sub FileAccessAsNobody()
        setfsuid(65534)
    End Sub

    ''' <summary>A new empty folder under the system's temporary folder.</summary>
    Friend Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "slg-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function
End Module
