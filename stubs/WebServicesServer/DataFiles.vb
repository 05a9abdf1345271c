' Part of the stand-in server written for this program: the tab-separated data files it answers
' from (their formats are described in Program.vb). The files are read again for every request,
' so they can be edited while the server runs.

Imports System.Globalization

Namespace WebServicesServer

    Public Class Account
        Public Email As String
        Public Password As String
        Public AccountName As String
        Public ExpDate As String

        ''' <summary>The last day of the subscription, or Nothing when there is none.</summary>
        Public Function Expiry() As Date?
            Dim value As Date
            If DateTime.TryParseExact(ExpDate, "yyyy-MM-dd", CultureInfo.InvariantCulture, DateTimeStyles.None, value) Then Return value
            Return Nothing
        End Function

        ''' <summary>Expired after the end of its last day; no subscription counts as expired.</summary>
        Public Function IsExpired() As Boolean
            Dim last As Date? = Expiry()
            Return Not last.HasValue OrElse DateTime.Today > last.Value
        End Function
    End Class

    Public Class DataFiles

        Public ReadOnly Folder As String
        Public ReadOnly AccountsFile As String
        Public ReadOnly VersionsFile As String
        Public ReadOnly UploadsFolder As String
        Public ReadOnly DownloadsFolder As String

        Private Const AccountsHeader As String = "Email" & vbTab & "Password" & vbTab & "AccountName" & vbTab & "ExpDate"
        Private Const VersionsHeader As String = "ProductID" & vbTab & "VersionString" & vbTab & "ProductPageURL" & vbTab & "DownloadURL" & vbTab & "ClickOnceURL" & vbTab & "UpdateInfo"

        Public Sub New(ByVal folder As String)
            Me.Folder = Path.GetFullPath(folder)
            AccountsFile = Path.Combine(Me.Folder, "accounts.txt")
            VersionsFile = Path.Combine(Me.Folder, "versions.txt")
            UploadsFolder = Path.Combine(Me.Folder, "uploads")
            DownloadsFolder = Path.Combine(Me.Folder, "downloads")
            Directory.CreateDirectory(UploadsFolder)
            Directory.CreateDirectory(DownloadsFolder)
            If Not File.Exists(AccountsFile) Then File.WriteAllText(AccountsFile, AccountsHeader & vbLf)
            If Not File.Exists(VersionsFile) Then File.WriteAllText(VersionsFile, VersionsHeader & vbLf)
        End Sub

        ''' <summary>The lines after the header, split at tabs and padded to count fields.</summary>
        Private Shared Function ReadRows(ByVal file As String, ByVal count As Integer, ByRef header As String) As List(Of String())
            Dim rows As New List(Of String())
            Dim lines() As String = IO.File.ReadAllLines(file, System.Text.Encoding.UTF8)
            header = If(lines.Length > 0, lines(0), "")
            For i As Integer = 1 To lines.Length - 1
                If lines(i).Trim() = "" Then Continue For
                Dim fields() As String = lines(i).Split(ControlChars.Tab)
                If fields.Length < count Then ReDim Preserve fields(count - 1)
                For f As Integer = 0 To fields.Length - 1
                    fields(f) = If(fields(f), "").Trim()
                Next
                rows.Add(fields)
            Next
            Return rows
        End Function

        Public Function ReadAccounts() As List(Of Account)
            Dim accounts As New List(Of Account)
            For Each fields As String() In ReadRows(AccountsFile, 4, Nothing)
                Dim a As New Account()
                a.Email = fields(0)
                a.Password = fields(1)
                a.AccountName = fields(2)
                a.ExpDate = fields(3)
                accounts.Add(a)
            Next
            Return accounts
        End Function

        ''' <summary>Rewrites accounts.txt with its header line and the given accounts.</summary>
        Public Sub WriteAccounts(ByVal accounts As List(Of Account))
            Dim header As String = Nothing
            ReadRows(AccountsFile, 4, header)
            If header = "" Then header = AccountsHeader
            Dim text As New System.Text.StringBuilder()
            text.Append(header).Append(vbLf)
            For Each a As Account In accounts
                text.Append(String.Join(vbTab, New String() {a.Email, a.Password, a.AccountName, a.ExpDate})).Append(vbLf)
            Next
            ' Written beside the file first, so a failed write leaves the old file whole.
            Dim temp As String = AccountsFile & ".new"
            File.WriteAllText(temp, text.ToString(), New System.Text.UTF8Encoding(False))
            File.Copy(temp, AccountsFile, True)
            File.Delete(temp)
        End Sub

        Public Function FindByEmail(ByVal accounts As List(Of Account), ByVal email As String) As Account
            If String.IsNullOrEmpty(email) Then Return Nothing
            For Each a As Account In accounts
                If String.Equals(a.Email, email.Trim(), StringComparison.OrdinalIgnoreCase) Then Return a
            Next
            Return Nothing
        End Function

        ''' <summary>The account with this email and password, or Nothing.</summary>
        Public Function FindLogin(ByVal accounts As List(Of Account), ByVal email As String, ByVal password As String) As Account
            Dim a As Account = FindByEmail(accounts, email)
            If a Is Nothing OrElse password Is Nothing OrElse a.Password = "" OrElse a.Password <> password Then Return Nothing
            Return a
        End Function

        Public Function FindByName(ByVal accounts As List(Of Account), ByVal accountName As String) As Account
            If String.IsNullOrEmpty(accountName) Then Return Nothing
            For Each a As Account In accounts
                If String.Equals(a.AccountName, accountName, StringComparison.OrdinalIgnoreCase) Then Return a
            Next
            Return Nothing
        End Function

        ''' <summary>The fields of the versions.txt line for productID, or Nothing.</summary>
        Public Function FindVersion(ByVal productID As String) As String()
            If String.IsNullOrEmpty(productID) Then Return Nothing
            For Each fields As String() In ReadRows(VersionsFile, 6, Nothing)
                If String.Equals(fields(0), productID, StringComparison.OrdinalIgnoreCase) Then Return fields
            Next
            Return Nothing
        End Function

    End Class

End Namespace
