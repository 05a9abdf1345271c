' Part of the stand-in server written for this program: reading SOAP 1.1 requests and writing
' document/literal wrapped responses and faults with System.Xml.

Imports System.Net

Namespace WebServicesServer

    ''' <summary>Thrown by an operation to answer with a SOAP fault; Code is Client or Server.</summary>
    Public Class SoapFault
        Inherits Exception

        Public ReadOnly Code As String

        Public Sub New(ByVal code As String, ByVal message As String)
            MyBase.New(message)
            Me.Code = code
        End Sub
    End Class

    ''' <summary>
    ''' Answers one operation. operation is the request's wrapper element (the first child of the
    ''' SOAP body); result is the empty &lt;OperationResponse&gt; element, in the same namespace,
    ''' for the answer to be added to. Returns a short note for the log.
    ''' </summary>
    Public Delegate Function OperationHandler(ByVal operation As XmlElement, ByVal result As XmlElement) As String

    Public Module Soap

        Public Const EnvelopeNamespace As String = "http://schemas.xmlsoap.org/soap/envelope/"
        Public Const XsiNamespace As String = "http://www.w3.org/2001/XMLSchema-instance"

        ''' <summary>Reads the request, lets handler answer it and writes the response or fault.</summary>
        Public Function Serve(ByVal context As HttpListenerContext, ByVal handler As OperationHandler) As String
            Dim operationName As String = "?"
            Try
                Dim operation As XmlElement = ReadOperation(context.Request.InputStream)
                operationName = operation.LocalName
                Dim response As XmlDocument = NewEnvelope()
                Dim result As XmlElement = response.CreateElement(operation.LocalName & "Response", operation.NamespaceURI)
                response.DocumentElement.FirstChild.AppendChild(result)
                Dim note As String = handler(operation, result)
                WriteDocument(context.Response, 200, response)
                Return "200 " & operationName & If(String.IsNullOrEmpty(note), "", ": " & note)
            Catch ex As SoapFault
                WriteDocument(context.Response, 500, FaultEnvelope(ex.Code, ex.Message))
                Return "500 " & operationName & " fault: " & ex.Message
            Catch ex As XmlException
                WriteDocument(context.Response, 500, FaultEnvelope("Client", "The request is not well-formed XML: " & ex.Message))
                Return "500 fault: bad XML"
            Catch ex As Exception
                WriteDocument(context.Response, 500, FaultEnvelope("Server", ex.Message))
                Return "500 " & operationName & " fault: " & ex.ToString()
            End Try
        End Function

        Private Function ReadOperation(ByVal input As IO.Stream) As XmlElement
            Dim settings As New XmlReaderSettings()
            settings.DtdProcessing = DtdProcessing.Prohibit
            settings.XmlResolver = Nothing
            Dim request As New XmlDocument()
            Using reader As XmlReader = XmlReader.Create(input, settings)
                request.Load(reader)
            End Using
            Dim envelope As XmlElement = request.DocumentElement
            If envelope.LocalName <> "Envelope" OrElse envelope.NamespaceURI <> EnvelopeNamespace Then
                Throw New SoapFault("VersionMismatch", "Only SOAP 1.1 envelopes are understood.")
            End If
            Dim body As XmlElement = Child(envelope, "Body", EnvelopeNamespace)
            If body Is Nothing Then Throw New SoapFault("Client", "The envelope has no Body.")
            For Each node As XmlNode In body.ChildNodes
                If node.NodeType = XmlNodeType.Element Then Return CType(node, XmlElement)
            Next
            Throw New SoapFault("Client", "The Body holds no operation.")
        End Function

        Private Function NewEnvelope() As XmlDocument
            Dim doc As New XmlDocument()
            doc.AppendChild(doc.CreateXmlDeclaration("1.0", "utf-8", Nothing))
            Dim envelope As XmlElement = doc.CreateElement("soap", "Envelope", EnvelopeNamespace)
            envelope.SetAttribute("xmlns:xsi", XsiNamespace)
            envelope.SetAttribute("xmlns:xsd", "http://www.w3.org/2001/XMLSchema")
            doc.AppendChild(envelope)
            envelope.AppendChild(doc.CreateElement("soap", "Body", EnvelopeNamespace))
            Return doc
        End Function

        Private Function FaultEnvelope(ByVal code As String, ByVal message As String) As XmlDocument
            Dim doc As XmlDocument = NewEnvelope()
            Dim fault As XmlElement = doc.CreateElement("soap", "Fault", EnvelopeNamespace)
            doc.DocumentElement.FirstChild.AppendChild(fault)
            ' faultcode and faultstring are unqualified, as SOAP 1.1 has them.
            fault.AppendChild(doc.CreateElement("faultcode")).InnerText = "soap:" & code
            fault.AppendChild(doc.CreateElement("faultstring")).InnerText = message
            Return doc
        End Function

        Private Sub WriteDocument(ByVal response As HttpListenerResponse, ByVal status As Integer, ByVal doc As XmlDocument)
            Dim buffer As New IO.MemoryStream()
            Dim settings As New XmlWriterSettings()
            settings.Encoding = New System.Text.UTF8Encoding(False)
            Using writer As XmlWriter = XmlWriter.Create(buffer, settings)
                doc.Save(writer)
            End Using
            response.StatusCode = status
            response.ContentType = "text/xml; charset=utf-8"
            response.ContentLength64 = buffer.Length
            buffer.WriteTo(response.OutputStream)
        End Sub

        ''' <summary>The first child element with this local name and namespace, or Nothing.</summary>
        Public Function Child(ByVal parent As XmlElement, ByVal name As String, ByVal ns As String) As XmlElement
            For Each node As XmlNode In parent.ChildNodes
                If node.NodeType = XmlNodeType.Element AndAlso node.LocalName = name AndAlso node.NamespaceURI = ns Then
                    Return CType(node, XmlElement)
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' The text of a part of the operation, in the operation's namespace. Nothing when the part
        ''' is missing or xsi:nil, as the client's serializer sends a Nothing string.
        ''' </summary>
        Public Function Arg(ByVal parent As XmlElement, ByVal name As String) As String
            Dim element As XmlElement = Child(parent, name, parent.NamespaceURI)
            If element Is Nothing Then Return Nothing
            If element.GetAttribute("nil", XsiNamespace) = "true" Then Return Nothing
            Return element.InnerText
        End Function

        ''' <summary>Adds a child element in the parent's namespace, with text unless value is Nothing.</summary>
        Public Function Add(ByVal parent As XmlElement, ByVal name As String, Optional ByVal value As String = Nothing) As XmlElement
            Dim element As XmlElement = parent.OwnerDocument.CreateElement(name, parent.NamespaceURI)
            If value IsNot Nothing Then element.InnerText = value
            parent.AppendChild(element)
            Return element
        End Function

    End Module

End Namespace
