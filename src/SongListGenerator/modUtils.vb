Namespace SongListGenerator
Module modUtils
    Public Function DownloadFile(ByVal downloadUrl As String) As String
        Dim sr As IO.StreamReader
        Dim url As System.Net.WebRequest = System.Net.HttpWebRequest.Create(downloadUrl)
        Dim response As System.Net.WebResponse
        Try
            response = url.GetResponse
        Catch ex As Exception
            Return ""
        End Try
        sr = New IO.StreamReader(response.GetResponseStream)
        DownloadFile = sr.ReadToEnd()
        sr.Close()
        response.Close()
    End Function

    'Opens a document or web address with the desktop's handler. Mono cannot open one by itself,
    'so on Unix it goes to the desktop's opener.
    Public Sub OpenWithDesktop(ByVal Target As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", Target)
        Else
            Process.Start(Target)
        End If
    End Sub

    'The folder for temporary files, without a trailing separator, so callers can write
    'TempPath & "\" & FileName.
    Public ReadOnly Property TempPath() As String
        Get
            Return IO.Path.GetTempPath.TrimEnd(IO.Path.DirectorySeparatorChar, IO.Path.AltDirectorySeparatorChar)
        End Get
    End Property

    'Writes a zip holding each of the given files under its own file name (no folders). An
    'existing zip of that name is replaced when Overwrite is True. Returns False when the zip
    'could not be written.
    Public Function CreateZipFile(ByVal ZipFileName As String, ByVal Overwrite As Boolean, ByVal Files() As String) As Boolean
        Try
            If Overwrite AndAlso IO.File.Exists(ZipFileName) Then IO.File.Delete(ZipFileName)
            Using Zip As IO.Compression.ZipArchive = IO.Compression.ZipFile.Open(ZipFileName, IO.Compression.ZipArchiveMode.Create)
                For Each FileName As String In Files
                    IO.Compression.ZipFileExtensions.CreateEntryFromFile(Zip, FileName, IO.Path.GetFileName(FileName), IO.Compression.CompressionLevel.Optimal)
                Next
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Module
End Namespace
