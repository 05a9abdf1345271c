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
        Return sr.ReadToEnd()
    End Function

    'The folder for temporary files, without a trailing separator, so callers can write
    'TempPath & "\" & FileName.
    Public ReadOnly Property TempPath() As String
        Get
            Return IO.Path.GetTempPath.TrimEnd(IO.Path.DirectorySeparatorChar, IO.Path.AltDirectorySeparatorChar)
        End Get
    End Property

    'Writes a zip holding each of the given files under its own file name (no folders).
    'With Overwrite = True an existing zip of that name is replaced; with False the files are
    'added to the existing zip, replacing entries of the same name. Returns False when the zip
    'could not be written.
    Public Function CreateZipFile(ByVal ZipFileName As String, ByVal Overwrite As Boolean, ByVal Files() As String) As Boolean
        Dim Mode As IO.Compression.ZipArchiveMode = IO.Compression.ZipArchiveMode.Create
        Try
            If IO.File.Exists(ZipFileName) Then
                If Overwrite Then
                    IO.File.Delete(ZipFileName)
                Else
                    Mode = IO.Compression.ZipArchiveMode.Update
                End If
            End If
            Using Zip As IO.Compression.ZipArchive = IO.Compression.ZipFile.Open(ZipFileName, Mode)
                For Each FileName As String In Files
                    Dim EntryName As String = IO.Path.GetFileName(FileName)
                    If Mode = IO.Compression.ZipArchiveMode.Update Then
                        Dim OldEntry As IO.Compression.ZipArchiveEntry = Zip.GetEntry(EntryName)
                        If OldEntry IsNot Nothing Then OldEntry.Delete()
                    End If
                    IO.Compression.ZipFileExtensions.CreateEntryFromFile(Zip, FileName, EntryName, IO.Compression.CompressionLevel.Optimal)
                Next
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Module
End Namespace
