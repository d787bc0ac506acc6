' Stand-in for the maker's web server that MailCenter talks to: one HTTP listener on 127.0.0.1:8090
' playing the members sign-in service (mcmembers.asmx), the licence registration service
' (MailCenterRegService.asmx) and the image host (mcImageHost.asmx, its upload page and files).
' SOAP 1.1 requests are answered by operation name; what the services store lives in the data folder.
Imports System.Net

''' <summary>
''' Dispatch goes by the first element of the SOAP body and never reads the SOAPAction header,
''' whereas an ASP.NET .asmx service routes by that header by default.
''' </summary>
Module Server
    Public DataFolder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data")
    Public SampleFolder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "samples")
    Public Store As New DataSet("StubData")
    Public Const Prefix As String = "http://127.0.0.1:8090/"

    Sub Main(ByVal args() As String)
        If args.Length > 0 Then DataFolder = Path.GetFullPath(args(0))
        Directory.CreateDirectory(DataFolder)
        If File.Exists(StoreFile) Then Store.ReadXml(StoreFile, XmlReadMode.ReadSchema)
        AddTable("Members", "Name", "Password", "EmailAddress", "Member")
        AddTable("LogStatus", "MailID", "Sender Name", "Count", "EventName", "Date", "Time")
        AddTable("MailStatus", "Sender Name", "MailID", "EmailAddress", "IP", "Date", "Time")
        AddTable("Unsubscribe", "Sender Name", "MailID", "EmailAddress", "IP", "Date", "Time")
        Dim listener As New HttpListener
        listener.Prefixes.Add(Prefix)
        listener.Start()
        Console.WriteLine("MailCenter stand-in services on " & Prefix & ", data in " & DataFolder)
        Do
            Dim ctx = listener.GetContext()
            Try
                Answer(ctx)
            Catch ex As Exception
                Console.WriteLine(ctx.Request.Url.ToString() & ": " & ex.Message)
                ' A failed request gets a plain-text 500 carrying the exception message, where an
                ' ASP.NET .asmx service answers with a SOAP Fault envelope.
                Reply(ctx, 500, "text/plain", Text.Encoding.UTF8.GetBytes(ex.Message))
            End Try
        Loop
    End Sub

    ReadOnly Property StoreFile() As String
        Get
            Return Path.Combine(DataFolder, "stubdata.xml")
        End Get
    End Property

    Sub AddTable(ByVal name As String, ByVal ParamArray columns() As String)
        If Store.Tables.Contains(name) Then Return
        Dim t = Store.Tables.Add(name)
        For Each c In columns
            t.Columns.Add(c)
        Next
    End Sub

    Sub Save()
        Store.WriteXml(StoreFile, XmlWriteMode.WriteSchema)
    End Sub

    ''' <summary>Rows of a stored table that pass the filter, as a table of that name.</summary>
    Function Rows(ByVal table As String, ByVal filter As String) As DataTable
        Return New DataView(Store.Tables(table), filter, "", DataViewRowState.CurrentRows).ToTable(table)
    End Function

    Function Quote(ByVal value As String) As String
        Return "'" & If(value, "").Replace("'", "''") & "'"
    End Function

    Sub Answer(ByVal ctx As HttpListenerContext)
        Dim req = ctx.Request
        Dim page = req.Url.Segments(req.Url.Segments.Length - 1).ToLowerInvariant()
        Console.WriteLine(req.HttpMethod & " " & req.Url.PathAndQuery)
        Select Case page
            Case "mcmembers.asmx", "mailcenterregservice.asmx", "mcimagehost.asmx"
                Dim doc As New XmlDocument
                doc.Load(req.InputStream)
                Dim op = CType(doc.SelectSingleNode("/*[local-name()='Envelope']/*[local-name()='Body']/*"), XmlElement)
                Dim args As New Dictionary(Of String, XmlElement)
                For Each child As XmlNode In op.ChildNodes
                    If TypeOf child Is XmlElement Then args(child.LocalName) = CType(child, XmlElement)
                Next
                Dim result As Object
                If page = "mcmembers.asmx" Then
                    result = MembersService.Call(op.LocalName, args)
                ElseIf page = "mcimagehost.asmx" Then
                    result = ImageHostService.Call(op.LocalName, args)
                Else
                    result = LicenceService.Call(op.LocalName, args)
                End If
                Reply(ctx, 200, "text/xml; charset=utf-8", SoapReply(op, result))
            Case "upload.aspx"
                ImageHostService.Upload(req)
                Reply(ctx, 200, "text/plain", Text.Encoding.UTF8.GetBytes("ok"))
            Case "read.aspx", "unsubscribe.aspx"
                ImageHostService.Record(If(page = "read.aspx", "MailStatus", "Unsubscribe"), req)
                Reply(ctx, 200, "text/plain", Text.Encoding.UTF8.GetBytes("recorded"))
            Case Else
                ' Sample pictures and the files uploaded to a host folder are served as they are.
                Dim rel = Uri.UnescapeDataString(req.Url.AbsolutePath).TrimStart("/"c)
                Dim top = rel.Split("/"c)(0)
                Dim file = If(top = "samples", Path.Combine(SampleFolder, rel.Substring(top.Length).TrimStart("/"c)), Path.Combine(DataFolder, rel))
                If rel.Contains("..") OrElse Not (top = "samples" OrElse top = "host" OrElse top = "mchosttrial") OrElse Not IO.File.Exists(file) Then
                    Reply(ctx, 404, "text/plain", Text.Encoding.UTF8.GetBytes("not found"))
                Else
                    Reply(ctx, 200, "image/" & Path.GetExtension(file).TrimStart("."c).ToLowerInvariant(), IO.File.ReadAllBytes(file))
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The document/literal answer: opResponse in the request's namespace holding opResult, written
    ''' as text, a DataTable (schema and diffgram) or the child elements of a stored element.
    ''' </summary>
    Function SoapReply(ByVal op As XmlElement, ByVal result As Object) As Byte()
        Dim ms As New MemoryStream
        Using w = XmlWriter.Create(ms, New XmlWriterSettings With {.Encoding = New Text.UTF8Encoding(False)})
            w.WriteStartElement("s", "Envelope", "http://schemas.xmlsoap.org/soap/envelope/")
            w.WriteStartElement("s", "Body", "http://schemas.xmlsoap.org/soap/envelope/")
            w.WriteStartElement(op.LocalName & "Response", op.NamespaceURI)
            If result IsNot Nothing Then
                w.WriteStartElement(op.LocalName & "Result", op.NamespaceURI)
                If TypeOf result Is DataTable Then
                    CType(result, Serialization.IXmlSerializable).WriteXml(w)
                ElseIf TypeOf result Is XmlElement Then
                    For Each child As XmlNode In CType(result, XmlElement).ChildNodes
                        child.WriteTo(w)
                    Next
                ElseIf TypeOf result Is Boolean Then
                    w.WriteString(XmlConvert.ToString(CBool(result)))
                Else
                    w.WriteString(CStr(result))
                End If
                w.WriteEndElement()
            End If
            w.WriteEndDocument()
        End Using
        Return ms.ToArray()
    End Function

    Sub Reply(ByVal ctx As HttpListenerContext, ByVal status As Integer, ByVal contentType As String, ByVal body() As Byte)
        ctx.Response.StatusCode = status
        ctx.Response.ContentType = contentType
        ctx.Response.ContentLength64 = body.Length
        ctx.Response.OutputStream.Write(body, 0, body.Length)
        ctx.Response.Close()
    End Sub
End Module
