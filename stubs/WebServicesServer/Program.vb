' Stand-in server written for this program. It takes the place of the two SOAP web services the
' program calls, and does their work from plain data files instead of a customer database.
'
' Usage:  WebServicesServer.exe <port> <dataFolder>
'   Listens on http://localhost:<port>/ only. Stop it with Ctrl+C.
'
' Addresses served:
'   POST /webservices/WebServices.asmx   SOAP 1.1, namespace http://www.privitrasystems.com/webservices
'        VersionCheck, KeyCheckV3, ActivateLicenseV3, SL_IsEmailValid, SL_IsLoginValid,
'        SL_GetAccountName, SL_GetAccountExpDate, SL_IsAccountExpired, SL_SetAccountName.
'        KeyCheckV3 and ActivateLicenseV3 always refuse. Any other operation gets a SOAP fault.
'   POST /PriteTro/WebServices.asmx      SOAP 1.1, namespace http://tempuri.org/
'        UploadSLGZipFile, UpdateCaches.
'   GET  /downloads/<file>               the file <dataFolder>/downloads/<file>, as is.
'
' Data files in <dataFolder>, tab-separated text, UTF-8, the first line a header (kept as is);
' blank lines are skipped. Missing files and folders are created empty at start.
'   accounts.txt   Email  Password  AccountName  ExpDate
'                  Email is matched without regard to case, Password exactly. AccountName may be
'                  empty until SL_SetAccountName stores one (names are unique, compared without
'                  regard to case). ExpDate is yyyy-MM-dd, the last day the subscription is valid;
'                  empty means no subscription.
'   versions.txt   ProductID  VersionString  ProductPageURL  DownloadURL  ClickOnceURL  UpdateInfo
'                  One line per product; VersionCheck answers the line of the ProductID asked for,
'                  and nothing (a null result) for an unknown product.
'   uploads/       UploadSLGZipFile writes <AccountName>.zip here, byte for byte as sent.
'   downloads/     Files served under /downloads/.
'
' Each request line is written to the console, followed by the SOAP operation and the status.

Imports System.Net

Namespace WebServicesServer

    Module Program

        Public Function Main(ByVal args() As String) As Integer
            Dim port As Integer
            If args.Length <> 2 OrElse Not Integer.TryParse(args(0), port) OrElse port < 1 OrElse port > 65535 Then
                Console.Error.WriteLine("Usage: WebServicesServer.exe <port> <dataFolder>")
                Return 1
            End If

            Dim listener As New HttpListener()
            listener.Prefixes.Add("http://localhost:" & port & "/")
            Try
                listener.Start()
            Catch ex As Exception
                Console.Error.WriteLine("Cannot listen on port " & port & ": " & ex.Message)
                Return 2
            End Try
            Dim data As New DataFiles(args(1))
            Console.WriteLine("Listening on http://localhost:" & port & "/ with data in " & data.Folder)

            Do
                Dim context As HttpListenerContext = listener.GetContext()
                Handle(context, data)
            Loop
        End Function

        Private Sub Handle(ByVal context As HttpListenerContext, ByVal data As DataFiles)
            Dim request As HttpListenerRequest = context.Request
            Dim response As HttpListenerResponse = context.Response
            Console.WriteLine("{0:yyyy-MM-dd HH:mm:ss} {1} {2} HTTP/{3}", DateTime.Now, request.HttpMethod, request.RawUrl, request.ProtocolVersion)
            Dim path As String = request.Url.AbsolutePath
            Dim outcome As String
            Try
                If request.HttpMethod = "POST" AndAlso String.Equals(path, "/webservices/WebServices.asmx", StringComparison.OrdinalIgnoreCase) Then
                    Dim service As New LicensingService(data)
                    outcome = Soap.Serve(context, AddressOf service.Answer)
                ElseIf request.HttpMethod = "POST" AndAlso String.Equals(path, "/PriteTro/WebServices.asmx", StringComparison.OrdinalIgnoreCase) Then
                    Dim service As New SongListService(data)
                    outcome = Soap.Serve(context, AddressOf service.Answer)
                ElseIf (request.HttpMethod = "GET" OrElse request.HttpMethod = "HEAD") AndAlso path.StartsWith("/downloads/", StringComparison.OrdinalIgnoreCase) Then
                    outcome = ServeDownload(context, data, Uri.UnescapeDataString(path.Substring("/downloads/".Length)))
                Else
                    outcome = WriteText(response, 404, "Not found")
                End If
            Catch ex As Exception
                outcome = "error: " & ex.Message
                Try
                    WriteText(response, 500, ex.Message)
                Catch
                End Try
            End Try
            Console.WriteLine("    -> " & outcome)
            Try
                response.Close()
            Catch
            End Try
        End Sub

        Private Function ServeDownload(ByVal context As HttpListenerContext, ByVal data As DataFiles, ByVal name As String) As String
            ' Only plain file names directly inside downloads/ are served.
            If name = "" OrElse name.IndexOfAny(New Char() {"/"c, "\"c}) >= 0 OrElse name.StartsWith(".") Then
                Return WriteText(context.Response, 404, "Not found")
            End If
            Dim file As String = Path.Combine(data.DownloadsFolder, name)
            If Not IO.File.Exists(file) Then Return WriteText(context.Response, 404, "Not found")
            Dim bytes() As Byte = IO.File.ReadAllBytes(file)
            context.Response.StatusCode = 200
            context.Response.ContentType = "application/octet-stream"
            context.Response.ContentLength64 = bytes.Length
            If context.Request.HttpMethod = "GET" Then context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            Return "200 " & name & " (" & bytes.Length & " bytes)"
        End Function

        Public Function WriteText(ByVal response As HttpListenerResponse, ByVal status As Integer, ByVal message As String) As String
            Dim bytes() As Byte = System.Text.Encoding.UTF8.GetBytes(message)
            response.StatusCode = status
            response.ContentType = "text/plain; charset=utf-8"
            response.ContentLength64 = bytes.Length
            response.OutputStream.Write(bytes, 0, bytes.Length)
            Return status & " " & message
        End Function

    End Module

End Namespace
