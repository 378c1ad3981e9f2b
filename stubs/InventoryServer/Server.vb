' Stand-in for the inventory server (not available here): answers, on a loopback port, the SOAP
' operations and the /ChemInv/GUI/ pages that the add-in calls, over the data in Inventory.
Imports System.Net
Imports System.Web

Public Class Server
    Public Const MessageNamespace As String = "http://lanvetec.com/COWSWebservice/message/"

    Private ReadOnly mListener As New HttpListener
    Public ReadOnly Property Inventory As Inventory

    Public Sub New(ByVal port As Integer, ByVal dataFile As String)
        Inventory = New Inventory(dataFile)
        mListener.Prefixes.Add("http://127.0.0.1:" & port & "/")
    End Sub

    Public Sub Start()
        mListener.Start()
        Dim loop1 As New Threading.Thread(AddressOf Listen) With {.IsBackground = True}
        loop1.Start()
    End Sub

    Public Sub [Stop]()
        mListener.Close()
    End Sub

    Private Sub Listen()
        Do While mListener.IsListening
            Dim context As HttpListenerContext
            Try
                context = mListener.GetContext()
            Catch ex As Exception When TypeOf ex Is HttpListenerException OrElse TypeOf ex Is ObjectDisposedException
                Return ' closed by Stop
            End Try
            Threading.ThreadPool.QueueUserWorkItem(Sub() Answer(context))
        Loop
    End Sub

    Private Sub Answer(ByVal context As HttpListenerContext)
        Dim body As String
        Using reader As New IO.StreamReader(context.Request.InputStream, Text.Encoding.UTF8)
            body = reader.ReadToEnd()
        End Using
        Dim path As String = context.Request.Url.AbsolutePath
        Dim contentType As String = "text/html"
        Dim reply As String
        Try
            If path.EndsWith(".asmx", StringComparison.OrdinalIgnoreCase) Then
                contentType = "text/xml; charset=utf-8"
                reply = Soap(body)
            ElseIf path.Equals("/ChemInv/GUI/CreateSubstance3.asp", StringComparison.OrdinalIgnoreCase) Then
                reply = CreateSubstance(context.Request.Url.Query, HttpUtility.ParseQueryString(body))
            ElseIf path.Equals("/ChemInv/GUI/printlabel.asp", StringComparison.OrdinalIgnoreCase) Then
                reply = PrintLabel(HttpUtility.ParseQueryString(body))
            Else
                context.Response.StatusCode = 404
                reply = "<html><body>Not found: " & HttpUtility.HtmlEncode(path) & "</body></html>"
            End If
        Catch ex As Exception
            context.Response.StatusCode = 500
            reply = ex.Message
        End Try
        Dim bytes As Byte() = Text.Encoding.UTF8.GetBytes(reply)
        context.Response.ContentType = contentType
        context.Response.ContentLength64 = bytes.Length
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
        context.Response.Close()
    End Sub

    ''' <summary>An RPC call: the body's element names the operation and its children are the parameters.</summary>
    Private Function Soap(ByVal body As String) As String
        Dim request As New XmlDocument
        request.LoadXml(body)
        Dim call1 As XmlElement = CType(request.SelectSingleNode("/*[local-name()='Envelope']/*[local-name()='Body']/*"), XmlElement)
        Dim arg As Func(Of String, String) = Function(name) call1.SelectSingleNode("*[local-name()='" & name & "']")?.InnerText
        Dim operation As String = call1.LocalName
        Dim result As String
        Select Case operation
            Case "EchoString"
                result = arg("str")
            Case "CreateContainer", "CreateContainerSSO", "UpdateContainer", "UpdateContainerSSO"
                If Not Inventory.IsUser(arg("UserName"), arg("Password"), arg("Ticket")) Then
                    result = Inventory.BadUser
                ElseIf operation.StartsWith("Create") Then
                    result = Inventory.CreateContainer(arg("fieldValues"))
                Else
                    result = Inventory.UpdateContainer(arg("fieldValues"))
                End If
            Case "FetchContainerIDViaBarcode", "FetchContainerIDViaBarcodeSSO"
                result = If(Inventory.IsUser(arg("userName"), arg("password"), arg("Ticket")), Inventory.FetchContainerId(arg("barcode")), Inventory.BadUser)
            Case Else
                Throw New NotSupportedException("Operation not served by this stand-in: " & operation)
        End Select

        Dim text As New IO.StringWriter
        Using writer As XmlWriter = XmlWriter.Create(text, New XmlWriterSettings With {.OmitXmlDeclaration = True})
            Const Envelope As String = "http://schemas.xmlsoap.org/soap/envelope/"
            writer.WriteStartElement("soap", "Envelope", Envelope)
            writer.WriteAttributeString("xmlns", "xsi", Nothing, "http://www.w3.org/2001/XMLSchema-instance")
            writer.WriteAttributeString("xmlns", "xsd", Nothing, "http://www.w3.org/2001/XMLSchema")
            writer.WriteStartElement("Body", Envelope)
            writer.WriteAttributeString("encodingStyle", Envelope, "http://schemas.xmlsoap.org/soap/encoding/")
            writer.WriteStartElement("tns", operation & "Response", MessageNamespace)
            writer.WriteStartElement("Result")
            writer.WriteAttributeString("type", "http://www.w3.org/2001/XMLSchema-instance", "xsd:string")
            writer.WriteString(result)
            writer.WriteEndDocument()
        End Using
        Return text.ToString()
    End Function

    ''' <summary>
    ''' The duplicate search: one compound (found or added) answers its id twice after
    ''' "CompoundID:"; several answer a list, with the marker more than twice, that links each to a confirm page.
    ''' </summary>
    Private Function CreateSubstance(ByVal query As String, ByVal form As Specialized.NameValueCollection) As String
        If query.IndexOf("confirm", StringComparison.OrdinalIgnoreCase) >= 0 Then
            Dim id As String = HttpUtility.ParseQueryString(query)("CompoundID")
            Return "<html><body><p>Selected: You have selected compound id " & HttpUtility.HtmlEncode(id) & "</p></body></html>"
        End If
        If Not Inventory.IsUser(form("CSUserName"), form("CSUserID"), form("ticket")) Then
            Return "<html><body>" & Inventory.BadUser & "</body></html>"
        End If
        Dim found As List(Of Compound) = Inventory.SearchOrAddCompound(form("inv_compounds.Substance_Name"), form("inv_compounds.CAS"),
                                                                       form("inv_compounds.ACX_ID"), form("inv_compounds.Structure"))
        If found.Count = 1 Then Return "<html><body>CompoundID:" & found(0).Id & "<br>CompoundID:<b>" & found(0).Id & "&nbsp;</b></body></html>"
        Dim page As New Text.StringBuilder("<html><body><p>Several compounds match. Choose a CompoundID:</p><ul>")
        For Each c As Compound In found
            page.Append("<li>CompoundID:<a href=""/ChemInv/GUI/CreateSubstance3.asp?action=confirm&amp;CompoundID=" & c.Id & """>" & c.Id &
                        "</a> " & HttpUtility.HtmlEncode(c.SubstanceName) & " (CAS " & HttpUtility.HtmlEncode(c.Cas) & ")</li>")
        Next
        Return page.Append("</ul></body></html>").ToString()
    End Function

    Private Function PrintLabel(ByVal form As Specialized.NameValueCollection) As String
        If Not Inventory.IsUser(form("csusername"), form("csuserid"), form("ticket")) Then
            Return "<html><body>" & Inventory.BadUser & "</body></html>"
        End If
        Dim container As Container = Inventory.Containers.FirstOrDefault(Function(c) CStr(c.Id) = form("ContainerID"))
        If container Is Nothing Then Return "<html><body>Unknown container id: " & HttpUtility.HtmlEncode(form("ContainerID")) & "</body></html>"
        Dim compound As Compound = Inventory.Compounds.FirstOrDefault(Function(c) c.Id = container.CompoundId)
        Dim field As Func(Of String, String) = Function(name) If(container.Fields.ContainsKey(name), container.Fields(name), "")
        Dim name1 As String = If(compound Is Nothing, field("inv_containers.substance_name"), compound.SubstanceName)
        Return "<html><body><div class=""label""><h1>" & HttpUtility.HtmlEncode(container.Barcode) & "</h1>" &
               "<p>Substance: " & HttpUtility.HtmlEncode(name1) & "</p>" &
               "<p>Amount: " & HttpUtility.HtmlEncode(field("inv_containers.Qty_Initial")) & "</p>" &
               "<p>Location: " & HttpUtility.HtmlEncode(field("inv_containers.Location_ID_FK")) & "</p></div></body></html>"
    End Function
End Class
