' Part of the stand-in server written for this program: the operations of
' /PriteTro/WebServices.asmx (song-list upload), as the program's WCF contract WebServicesSoap
' and its client WebServicesSoapClient send them.

Namespace WebServicesServer

    Public Class SongListService

        Public Const ServiceNamespace As String = "http://tempuri.org/"

        Private ReadOnly data As DataFiles

        Public Sub New(ByVal data As DataFiles)
            Me.data = data
        End Sub

        Public Function Answer(ByVal operation As XmlElement, ByVal result As XmlElement) As String
            If operation.NamespaceURI <> ServiceNamespace Then
                Throw New SoapFault("Client", "Unknown operation {" & operation.NamespaceURI & "}" & operation.LocalName & ".")
            End If
            Select Case operation.LocalName
                Case "UploadSLGZipFile"
                    Dim note As String = Upload(operation)
                    Soap.Add(result, "UploadSLGZipFileResult", XmlConvert.ToString(note.StartsWith("stored")))
                    Return note
                Case "UpdateCaches"
                    ' Nothing is cached here; the empty response is the whole answer.
                    Return ""
                Case Else
                    Throw New SoapFault("Client", "Operation " & operation.LocalName & " is not served by this stand-in.")
            End Select
        End Function

        ''' <summary>
        ''' Checks the account name and password and stores binData as uploads/AccountName.zip. The
        ''' account must hold a subscription that has not expired. Returns a note for the log that
        ''' starts with "stored" on success.
        ''' </summary>
        Private Function Upload(ByVal operation As XmlElement) As String
            Dim accountName As String = Soap.Arg(operation, "AccountName")
            Dim password As String = Soap.Arg(operation, "Password")
            Dim account As Account = data.FindByName(data.ReadAccounts(), accountName)
            If account Is Nothing Then Return "refused: no account named '" & accountName & "'"
            If password Is Nothing OrElse account.Password = "" OrElse account.Password <> password Then Return "refused: wrong password for '" & accountName & "'"
            If account.IsExpired() Then Return "refused: subscription of '" & account.AccountName & "' expired or missing"
            Dim text As String = Soap.Arg(operation, "binData")
            If String.IsNullOrEmpty(text) Then Return "refused: no data"
            Dim bytes() As Byte
            Try
                bytes = Convert.FromBase64String(text)
            Catch ex As FormatException
                Return "refused: binData is not base64"
            End Try
            Dim file As String = Path.Combine(data.UploadsFolder, account.AccountName & ".zip")
            IO.File.WriteAllBytes(file, bytes)
            Return "stored " & bytes.Length & " bytes in " & file
        End Function

    End Class

End Namespace
