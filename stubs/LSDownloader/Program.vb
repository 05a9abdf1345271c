' Stand-in for the program's updater, written for this program. The program starts it as
' LSDownloader.exe <downloadAddress> and then ends. It fetches that address into a file named
' after the address's last path segment, in the folder this exe is in, and exits with:
'   0  the file was saved
'   1  no address was given
'   2  the address is not an absolute address ending in a file name
'   3  the download failed (nothing is left behind)

Imports System.IO

Namespace LSDownloader

    Module Program

        Function Main(ByVal args() As String) As Integer
            If args.Length < 1 OrElse args(0).Trim() = "" Then
                Console.Error.WriteLine("Usage: LSDownloader.exe <downloadAddress>")
                Return 1
            End If

            Dim address As Uri = Nothing
            If Not Uri.TryCreate(args(0).Trim(), UriKind.Absolute, address) Then
                Console.Error.WriteLine("Not an absolute address: " & args(0))
                Return 2
            End If
            Dim segments() As String = address.Segments
            Dim name As String = If(segments.Length > 0, Uri.UnescapeDataString(segments(segments.Length - 1)), "")
            If name = "" OrElse name.EndsWith("/") OrElse name.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 OrElse name = "." OrElse name = ".." Then
                Console.Error.WriteLine("The address names no file: " & address.ToString())
                Return 2
            End If

            Dim folder As String = OwnFolder()
            Dim target As String = Path.Combine(folder, name)
            Dim partFile As String = target & ".part"
            Console.WriteLine("Downloading " & address.ToString() & " to " & target)
            Try
                Using client As New Net.WebClient()
                    client.DownloadFile(address, partFile)
                End Using
                If File.Exists(target) Then File.Delete(target)
                File.Move(partFile, target)
            Catch ex As Exception
                Console.Error.WriteLine("Download failed: " & ex.Message)
                Try
                    If File.Exists(partFile) Then File.Delete(partFile)
                Catch
                End Try
                Return 3
            End Try
            Console.WriteLine("Saved " & New FileInfo(target).Length & " bytes")
            Return 0
        End Function

        ''' <summary>
        ''' The folder this exe is in. The program starts it by a Windows-style path
        ''' (StartupPath &amp; "\LSDownloader.exe"), so on other systems the backslashes in the
        ''' path it was started by are read as separators too.
        ''' </summary>
        Private Function OwnFolder() As String
            Dim location As String = Reflection.Assembly.GetExecutingAssembly().Location
            If Path.DirectorySeparatorChar <> "\"c Then location = location.Replace("\"c, Path.DirectorySeparatorChar)
            Return Path.GetDirectoryName(location)
        End Function

    End Module

End Namespace
