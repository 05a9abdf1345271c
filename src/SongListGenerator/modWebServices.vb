' Keeps the license state in the shared Licensed, LicensedTo and LicenseKey fields and checks for
' updates. KeyCheckV3 first runs IsKeyFileValid on the local key file and, only if that passes,
' asks the web service for a date, then either drops to trial mode or rewrites the file through
' CreateKey. The key file holds a name, a key, a stamp from its own creation time, a ToBinary date
' and a checksum, so it only passes while its creation time matches what was written. VersionCheck
' runs separately.
Namespace SongListGenerator
Module modWebServices

    Friend Licensed As Boolean
    Friend LicensedTo As String
    Friend LicenseKey As Integer
    Friend KeyFilePath As String = Application.StartupPath & "\License_Key.txt"
    Friend oAL As New com.privitrasystems.www.objActivateLicenseV3

    Public Sub KeyCheckV3()
        IsKeyFileValid()
        If Licensed Then OnlineKeyCheck()
    End Sub

    Public Sub OnlineKeyCheck()
        Dim binStatus As Long
        Dim bLastCheck As Date
        Try
            Dim ws As New com.privitrasystems.www.WebServices
            ws.Timeout = 2000
            ' On any failure, including the two-second timeout, the method returns and the local
            ' result stands.
            binStatus = ws.KeyCheckV3(GetOAL)
        Catch ex As Exception
            Return
        End Try
        ' The reply is a ToBinary date; once it is past, the license is revoked and the key file
        ' deleted.
        bLastCheck = Date.FromBinary(binStatus)
        If bLastCheck < Now Then
            IO.File.Delete(KeyFilePath)
            Licensed = False
            LicensedTo = "Trial Mode"
            LicenseKey = 0
        Else
            ' Otherwise the file is rewritten with the new date and fresh creation-time fields.
            CreateKey(LicensedTo, LicenseKey, binStatus)
        End If
    End Sub

    Public Function ValidateKey(ByVal Name As String, ByVal Key As Integer) As Boolean
        Dim NameTotal As Integer
        Name = Trim(Name)
        ' A blank name or a zero key never validates.
        If Name = "" Or Name Is Nothing Or Key = Nothing Or Key = 0 Then Return False
        Dim x As Integer
        For x = 1 To Len(Name)
            NameTotal += Asc(Mid(Name, x, 1))
        Next
        ' The key must equal the sum of the name's character codes times LicenseAlgorithmNumber
        ' plus a fixed offset.
        If Key = NameTotal * modWebServicesAppData.LicenseAlgorithmNumber + 12151967 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function CreateKey(ByVal Name As String, ByVal Key As Integer, ByVal binDate As Long) As Boolean
        Try
            If System.IO.File.Exists(KeyFilePath) Then System.IO.File.Delete(KeyFilePath)
            ' Created empty first so its creation time can be read and built into the fields
            ' written next.
            FileOpen(1, KeyFilePath, OpenMode.Output, OpenAccess.Write)
            FileClose(1)
            Dim LDateTime As Date = System.IO.File.GetCreationTime(KeyFilePath)
            FileOpen(1, KeyFilePath, OpenMode.Output, OpenAccess.Write)
            Write(1, Name)
            Write(1, Key)
            ' Day of year times 1967 plus milliseconds times 77, recomputed from the creation time
            ' when the file is loaded.
            Write(1, (LDateTime.DayOfYear * 1967) + (LDateTime.Millisecond * 77))
            Write(1, binDate)
            ' Checksum over the stored date, the creation year and the day of year, recomputed the
            ' same way on load.
            Write(1, CLng(binDate / 24434607) + LDateTime.Year + (LDateTime.DayOfYear * 1234567))
            FileClose(1)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Friend Sub VersionCheck()
        ' No network, or any service error below, ends the check silently.
        If Not My.Computer.Network.IsAvailable Then Exit Sub
        Dim VersionInfo As New com.privitrasystems.www.VersionInfo
        Dim ws As New com.privitrasystems.www.WebServices()
        ws.Timeout = 1000
        Try
            VersionInfo = ws.VersionCheck(modWebServicesAppData.ProductID)
            ' Any difference in the string, not only a newer version, prompts the user.
            If VersionInfo.VersionString <> Application.ProductVersion Then
                Dim Download As DialogResult = MsgBox("There is a newer version available.  Would you like to install it?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Version Check")
                If Download = Windows.Forms.DialogResult.Yes Then
                    Dim strUpdaterPath As String = Application.StartupPath & "\LSDownloader.exe"
                    Process.Start(strUpdaterPath, VersionInfo.DownloadURL)
                    End
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Friend Function GetOAL() As com.privitrasystems.www.objActivateLicenseV3
        GetOAL = New com.privitrasystems.www.objActivateLicenseV3
        GetOAL.ComputerName = My.Computer.Name
        GetOAL.KeyName = LicensedTo
        GetOAL.OSFullName = My.Computer.Info.OSFullName
        GetOAL.OSPlatform = My.Computer.Info.OSPlatform
        GetOAL.OSVersion = My.Computer.Info.OSVersion
        GetOAL.ProductID = modWebServicesAppData.ProductID
        ' Bytes are converted to whole megabytes.
        GetOAL.TotalPhysicalMemoryMB = CLng(My.Computer.Info.TotalPhysicalMemory / 1024 / 1024)
    End Function

    Friend Function IsKeyFileValid() As Boolean
        Dim Name As String = ""
        Dim sKey As String = ""
        Dim bName As Boolean
        Dim bCreateDate As Boolean
        Dim iKey As Integer

        Dim binCreationDate As Long
        Dim binCheckSum As Long
        Dim binLastCheck As Long

        Dim LDateTime As Date

        If System.IO.File.Exists(KeyFilePath) Then
            ' A read-only key file is deleted permanently before any reading.
            If My.Computer.FileSystem.GetFileInfo(KeyFilePath).IsReadOnly Then My.Computer.FileSystem.DeleteFile(KeyFilePath, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
        End If
        Try
            If System.IO.File.Exists(KeyFilePath) Then
                FileOpen(1, KeyFilePath, OpenMode.Input)
                Input(1, Name)
                Input(1, sKey)
                Input(1, binCreationDate)
                Input(1, binLastCheck)
                Input(1, binCheckSum)
                FileClose(1)
                iKey = CInt(Val(sKey))
                LDateTime = System.IO.File.GetCreationTime(KeyFilePath)
                bCreateDate = CBool((binCreationDate = ((LDateTime.DayOfYear * 1967) + (LDateTime.Millisecond * 77))))
                bName = CBool(binCheckSum = CLng(binLastCheck / 24434607) + LDateTime.Year + (LDateTime.DayOfYear * 1234567))

                ' Any mismatch or an expired date deletes the file; the name None with a zero key
                ' then fails ValidateKey, giving trial mode.
                If Not bCreateDate Or Not bName Or Date.FromBinary(binLastCheck) < Now Then
                    Name = "None"
                    iKey = Nothing
                    System.IO.File.Delete(KeyFilePath)
                End If
            Else
                Name = "None"
                iKey = Nothing
            End If
        Catch ex As Exception
            Name = "None"
            iKey = Nothing
        End Try
        Name = Trim(Name)
        If ValidateKey(Name, iKey) Then
            Licensed = True
            LicensedTo = Name : LicenseKey = iKey
        Else
            Licensed = False
            LicensedTo = "Trial Mode"
            LicenseKey = Nothing
        End If
        Return Licensed
    End Function

End Module
End Namespace
