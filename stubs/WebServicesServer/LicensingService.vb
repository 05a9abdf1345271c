' Part of the stand-in server written for this program: the operations of
' /webservices/WebServices.asmx (version check, licence checks, song-list accounts). The element
' names and namespace follow the program's client class WebServices and its data types.

Namespace WebServicesServer

    Public Class LicensingService

        Public Const ServiceNamespace As String = "http://www.privitrasystems.com/webservices"

        Private ReadOnly data As DataFiles

        Public Sub New(ByVal data As DataFiles)
            Me.data = data
        End Sub

        Public Function Answer(ByVal operation As XmlElement, ByVal result As XmlElement) As String
            If operation.NamespaceURI <> ServiceNamespace Then
                Throw New SoapFault("Client", "Unknown operation {" & operation.NamespaceURI & "}" & operation.LocalName & ".")
            End If
            Select Case operation.LocalName
                Case "VersionCheck"
                    Return VersionCheck(operation, result)
                Case "KeyCheckV3"
                    ' This stand-in licenses nothing: the answer is a last-check time long past
                    ' (Date.FromBinary(0) is 1 January 0001), which the program reads as a lapsed key.
                    Soap.Add(result, "KeyCheckV3Result", XmlConvert.ToString(0L))
                    Return "refused key " & KeyName(operation)
                Case "ActivateLicenseV3"
                    Dim message As XmlElement = Soap.Add(result, "ActivateLicenseV3Result")
                    Soap.Add(message, "Succeeded", XmlConvert.ToString(False))
                    Soap.Add(message, "Message", "this server does not issue licences.")
                    Soap.Add(message, "ExpDateBin", XmlConvert.ToString(0L))
                    Return "refused key " & KeyName(operation)
                Case "SL_IsEmailValid"
                    Dim found As Boolean = data.FindByEmail(data.ReadAccounts(), Soap.Arg(operation, "Email")) IsNot Nothing
                    Soap.Add(result, "SL_IsEmailValidResult", XmlConvert.ToString(found))
                    Return found.ToString()
                Case "SL_IsLoginValid"
                    Dim found As Boolean = Login(operation) IsNot Nothing
                    Soap.Add(result, "SL_IsLoginValidResult", XmlConvert.ToString(found))
                    Return found.ToString()
                Case "SL_GetAccountName"
                    ' A wrong login gets an empty name, like an account that has none yet.
                    Dim account As Account = Login(operation)
                    Dim name As String = If(account Is Nothing, "", account.AccountName)
                    Soap.Add(result, "SL_GetAccountNameResult", name)
                    Return "'" & name & "'"
                Case "SL_GetAccountExpDate"
                    ' A wrong login or no subscription gets the earliest date (Date.MinValue).
                    Dim account As Account = Login(operation)
                    Dim expiry As Date? = If(account Is Nothing, Nothing, account.Expiry())
                    Dim value As Date = If(expiry.HasValue, expiry.Value, Date.MinValue)
                    Soap.Add(result, "SL_GetAccountExpDateResult", XmlConvert.ToString(value, XmlDateTimeSerializationMode.Unspecified))
                    Return value.ToString("yyyy-MM-dd")
                Case "SL_IsAccountExpired"
                    Dim account As Account = Login(operation)
                    Dim expired As Boolean = account Is Nothing OrElse account.IsExpired()
                    Soap.Add(result, "SL_IsAccountExpiredResult", XmlConvert.ToString(expired))
                    Return expired.ToString()
                Case "SL_SetAccountName"
                    Dim note As String = SetAccountName(operation)
                    Soap.Add(result, "SL_SetAccountNameResult", XmlConvert.ToString(note Is Nothing))
                    Return If(note, "stored")
                Case Else
                    Throw New SoapFault("Client", "Operation " & operation.LocalName & " is not served by this stand-in.")
            End Select
        End Function

        Private Function VersionCheck(ByVal operation As XmlElement, ByVal result As XmlElement) As String
            Dim productID As String = Soap.Arg(operation, "ProductID")
            Dim fields() As String = data.FindVersion(productID)
            ' An unknown product leaves VersionCheckResult out, which the client reads as Nothing.
            If fields Is Nothing Then Return "unknown product '" & productID & "'"
            Dim info As XmlElement = Soap.Add(result, "VersionCheckResult")
            Soap.Add(info, "VersionString", fields(1))
            Soap.Add(info, "ProductPageURL", fields(2))
            Soap.Add(info, "DownloadURL", fields(3))
            Soap.Add(info, "ClickOnceURL", fields(4))
            Soap.Add(info, "UpdateInfo", fields(5))
            Return productID & " " & fields(1)
        End Function

        Private Function KeyName(ByVal operation As XmlElement) As String
            Dim oAL As XmlElement = Soap.Child(operation, "oAL", ServiceNamespace)
            If oAL Is Nothing Then Return "(none)"
            Return "'" & Soap.Arg(oAL, "KeyName") & "' for " & Soap.Arg(oAL, "ProductID")
        End Function

        Private Function Login(ByVal operation As XmlElement) As Account
            Return data.FindLogin(data.ReadAccounts(), Soap.Arg(operation, "Email"), Soap.Arg(operation, "Password"))
        End Function

        ''' <summary>Stores the new account name; returns Nothing when stored, else why not.</summary>
        Private Function SetAccountName(ByVal operation As XmlElement) As String
            Dim accounts As List(Of Account) = data.ReadAccounts()
            Dim account As Account = data.FindLogin(accounts, Soap.Arg(operation, "Email"), Soap.Arg(operation, "Password"))
            If account Is Nothing Then Return "refused: wrong login"
            Dim name As String = Soap.Arg(operation, "NewAccountName")
            ' Names become upload file names, so only letters and digits are taken, as the program
            ' itself sends.
            If String.IsNullOrEmpty(name) Then Return "refused: empty name"
            For Each c As Char In name
                If Not Char.IsLetterOrDigit(c) Then Return "refused: '" & name & "' is not letters and digits only"
            Next
            Dim owner As Account = data.FindByName(accounts, name)
            If owner IsNot Nothing AndAlso owner IsNot account Then Return "refused: '" & name & "' is taken"
            account.AccountName = name
            data.WriteAccounts(accounts)
            Return Nothing
        End Function

    End Class

End Namespace
