' Stand-in for the image host (mcImageHost.asmx and its upload.aspx page): host folders per user,
' picture lists of those folders and of the shipped samples, the campaign launch log, and the reads
' (read.aspx) and unsubscribes (unsubscribe.aspx) that recipients' mail requests with
' ?mailid=<mail id>&email=<address>. The user of a mail id is its part before "-".
Imports System.Net

Module ImageHostService
    Function [Call](ByVal op As String, ByVal args As Dictionary(Of String, XmlElement)) As Object
        Select Case op
            Case "CreateMCHost"
                Directory.CreateDirectory(HostFolder(Arg(args, "RegType"), Arg(args, "MCuName")))
                Return "ok"
            Case "LogMailStatus"
                Dim mailid = Arg(args, "mailid")
                Store.Tables("LogStatus").Rows.Add(mailid, mailid.Split("-"c)(0), Arg(args, "MailCount"), Arg(args, "evnt"), Now.ToString("yyyy-MM-dd"), Now.ToString("HH:mm:ss"))
                Save()
                Return "ok"
            Case "GetLogStatus"
                Return Rows("LogStatus", "[Sender Name] = " & Quote(Arg(args, "username")))
            Case "GetMailStatus"
                ' A mail id is asked for whole or without its "user-" part.
                Dim user = Arg(args, "username"), mailid = Arg(args, "mailID")
                Return Rows("MailStatus", "[Sender Name] = " & Quote(user) & " AND (MailID = " & Quote(mailid) & " OR MailID = " & Quote(user & "-" & mailid) & ")")
            Case "GetUnSubscribe"
                Return Rows("Unsubscribe", "[Sender Name] = " & Quote(Arg(args, "username")))
            Case "ImagesList"
                ' Registered copies keep their pictures under "host", trial copies under "mchosttrial".
                Dim regType = If(Arg(args, "type") = "registered", "host", "mchosttrial")
                Dim folder = regType & "/" & Arg(args, "name") & "/" & Arg(args, "folder").ToLowerInvariant()
                Return Images(Path.Combine(DataFolder, folder), folder)
            Case "GuestImagesList"
                Dim folder = Arg(args, "folder").ToLowerInvariant()
                Return Images(Path.Combine(SampleFolder, folder), "samples/" & folder)
        End Select
        Throw New NotSupportedException(op)
    End Function

    Function Arg(ByVal args As Dictionary(Of String, XmlElement), ByVal name As String) As String
        Return If(args.ContainsKey(name), args(name).InnerText, "")
    End Function

    Function HostFolder(ByVal regType As String, ByVal user As String) As String
        Return Path.Combine(DataFolder, regType, user)
    End Function

    ''' <summary>The pictures of a folder as rows of (name, picture URL).</summary>
    Function Images(ByVal folder As String, ByVal urlPath As String) As DataTable
        Dim t As New DataTable("ImagesList")
        t.Columns.Add("Name")
        t.Columns.Add("Url")
        If Directory.Exists(folder) Then
            For Each f In Directory.GetFiles(folder)
                t.Rows.Add(Path.GetFileName(f), Prefix & urlPath & "/" & Uri.EscapeDataString(Path.GetFileName(f)))
            Next
        End If
        Return t
    End Function

    ''' <summary>
    ''' upload.aspx under a host type (for example /mchosttrial/upload.aspx?uname=ann&amp;folder=Banner):
    ''' stores the posted file of a multipart form in that user's folder, if the user has a host.
    ''' </summary>
    Sub Upload(ByVal req As HttpListenerRequest)
        Dim host = HostFolder(req.Url.Segments(1).TrimEnd("/"c), req.QueryString("uname"))
        If Not Directory.Exists(host) Then Throw New InvalidOperationException("no host for " & req.QueryString("uname"))
        Dim body As New MemoryStream
        req.InputStream.CopyTo(body)
        Dim latin = Text.Encoding.GetEncoding(28591)
        Dim form = latin.GetString(body.ToArray())
        Dim boundary = req.ContentType.Substring(req.ContentType.IndexOf("boundary=") + 9).Trim(""""c)
        Dim start = form.IndexOf(vbCrLf & vbCrLf) + 4
        Dim name = Text.RegularExpressions.Regex.Match(form.Substring(0, start), "filename=""([^""]*)""").Groups(1).Value
        Dim content = form.Substring(start, form.IndexOf(vbCrLf & "--" & boundary, start) - start)
        Dim folder = Path.Combine(host, req.QueryString("folder").ToLowerInvariant())
        Directory.CreateDirectory(folder)
        File.WriteAllBytes(Path.Combine(folder, name.Substring(name.LastIndexOfAny({"\"c, "/"c}) + 1)), latin.GetBytes(content))
    End Sub

    ''' <summary>Records a read or an unsubscribe of a mail by an address, with the requester's IP.</summary>
    Sub Record(ByVal table As String, ByVal req As HttpListenerRequest)
        Dim mailid = req.QueryString("mailid")
        Store.Tables(table).Rows.Add(mailid.Split("-"c)(0), mailid, req.QueryString("email"), req.RemoteEndPoint.Address.ToString(), Now.ToString("yyyy-MM-dd"), Now.ToString("HH:mm:ss"))
        Save()
    End Sub
End Module
