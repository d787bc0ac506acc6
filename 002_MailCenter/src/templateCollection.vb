''' <summary>
''' Builds HTML mail bodies by placing caller-supplied HTML inside one of three fixed page layouts
''' with a header image and navigation or tracking links. The constructor loads a footer once from a
''' file in the application's data folder, and SelectTemplate later inserts that footer into a
''' finished body. A separate class reads a purchase URL from the registry. It checks the machine
''' hive first and the current-user hive second.
''' </summary>
Public Class templateCollection
    ''' <summary>
    ''' The RichTextBox serves only as a holder for the footer text, which SelectTemplate reads
    ''' through its Text property.
    ''' </summary>
    Dim MailFooter As New RichTextBox
    Sub New()
        Dim footerfile As String = Application.StartupPath & "\data\footer.htm"
        ' The footer file is read as Unicode plain text. Any exception from LoadFile, such as a
        ' missing file, propagates out of the constructor.
        MailFooter.LoadFile(footerfile, RichTextBoxStreamType.UnicodePlainText)

    End Sub
    ''' <summary>
    ''' The banner file name and the body are inserted as-is, so mbdy must already be valid HTML.
    ''' The body lands in a bordered cell below the header and navigation row.
    ''' </summary>
    Function Citymailtemp(ByVal banner As String, ByVal mbdy As String) As String
        Dim temphtml As String = ("<html><head><title></title>" & _
        "<style type='text/css'>.style1{width: 650px;}" & _
        ".mstyle2{width: 490px;height:80px}.mstyle3{width: 100%;}" & _
        ".style4{width: 540px;}.style5{width: 100px;height: 30px;}" & _
        ".style6(){width: 120px;height: 30px;}" & _
        ".style7{width: 56px;height: 46px;}.style8{width: 66px;height: 42px;}" & _
        ".mybtn{border: medium outset #FFCC00;background-color: #FFCC00;font-size: 14px;font-weight: bold;" & _
        "font-family: verdana;color: #006600;}.style9{width: 81px;}.style10{width: 65px;height: 61px;}</style></head>")
        temphtml += "<body><table class='style1'><tr><td style='border: 1px solid #FF3300'><table class='mstyle3'><tr><td class='style4'>" & _
        "<img alt='Dralaria.com' class='mstyle2' src='http://dralaria.com/images/banner/" & banner & "' /></td><td>"
        temphtml += "<table class='mstyle3'><tr><td align='center'><a href='http://talberia.com'><img alt='Talberia.com' class='style5' " & _
        "src='http://dralaria.com/images/button/vybzebutton.gif' /></a></td></tr>" & _
        "<tr><td><table class='mstyle3'><tr><td align='center'>" & _
        "<a href='http://dralaria.com/cstv'><img alt='Talberia TV' border='0' class='style7' border='0' " & _
        "src='http://dralaria.com/images/logo/vybzetv.png' /></a></td><td align='center'>" & _
        "<a href='http://dralaria.com/cstv'><img alt='CSTV' class='style8' border='0' " & _
        "src='http://dralaria.com/images/logo/cstv.gif' /></a></td></tr></table>"
        temphtml += "</td></tr></table></td></tr></table></td></tr><tr>"
        temphtml += "<td bgcolor='#FF3300'><table cellpadding='2' cellspacing='5' class='mstyle3'><tr>"
        temphtml += "<td align='center' class='mybtn'><a href='http://dralaria.com/radio/default.aspx'>Live Radio</a></td><td align='center' class='mybtn'><a href='http://dralaria.com/cstv/default.aspx'>Live TV</a></td>" & _
        "<td align='center' class='mybtn'><a href='http://dralaria.com/video/default.aspx'>Video Center</a></td>" & _
        "<td align='center' class='mybtn'><a href='http://dralaria.com/servicepackages/default.aspx'>Our Services</a></td></tr></table></td></tr><tr>" & _
        "<td valign='top' style='border: 1px solid #FF0000; height:300px'>"
        temphtml += mbdy
        temphtml += "</td></tr></table></body></html>"
        Return temphtml
    End Function
    ''' <summary>
    ''' This is a narrower layout: a banner image, a green rule and then the body cell. It has no
    ''' navigation row.
    ''' </summary>
    Function CitySmall(ByVal banner As String, ByVal mbdy As String) As String
        Dim temphtml As String = ""
        temphtml += "<html xmlns='http://www.w3.org/1999/xhtml'><head><title>Dralaria.com Enterprise</title>"
        temphtml += "<style type='text/css'>.style1{width: 573px;}.style2{width: 573px;}.style3{width: 650px;}.style4{width: 650px;height: 433px;}</style></head>"
        temphtml += "<body><table class='style1'><tr><td class='style3'><img alt='Dralaria Enterprise' class='style2' " & _
        "src='http://dralaria.com/images/banner/" & banner & "' /></td></tr><tr><td class='style3'><hr style='color: Green' /></td></tr>"
        temphtml += "<tr><td class='style4' valign='top'>"
        temphtml += mbdy
        temphtml += "</td></tr></table></body></html>"
        Return temphtml
    End Function
    ''' <summary>
    ''' The header image points at a tracking page whose query carries the recipient address and
    ''' subject. Opening the image therefore reports which mail was viewed by whom.
    ''' </summary>
    Function CitySmalltrack(ByVal emailadd As String, ByVal mbdy As String, ByVal sbj As String) As String
        ' A value in the form name followed by an angle-bracketed address is cut at the first "<".
        ' Only the text after it is kept, with every ">" removed, so the name part is dropped.
        If InStr(emailadd, "<") > 0 Then
            Dim parts() As String = Split(emailadd, "<")
            emailadd = Replace(parts(1), ">", "")
        End If
        Dim temphtml As String = ""
        temphtml += "<html xmlns='http://www.w3.org/1999/xhtml'><head><title>Dralaria.com Enterprise</title>"
        temphtml += "<style type='text/css'>.style1{width: 573px;}.style2{width: 573px;height:65px;}.style3{width: 644px;}.style4{width: 644px;height: 433px;}</style></head>"
        ' The address and subject are escaped for the image query string, so characters such as
        ' "&", "'" or spaces stay part of their values.
        temphtml += "<body><table class='style1'><tr><td class='style3'><img alt='Dralaria Enterprise' " & _
        "class='style2' src='http://dralaria.com/csweb/csmail.aspx?mailuid=" & Uri.EscapeDataString(emailadd) & "&subject=" & Uri.EscapeDataString(sbj) & "' /></td></tr><tr>" & _
        "<td class='style3'><hr style='color: Green' /></td></tr>"
        temphtml += "<tr><td class='style4' valign='top'>"
        temphtml += mbdy
        temphtml += "</td></tr></table></body></html>"
        Return temphtml
    End Function
    ''' <summary>
    ''' The index argument plays no part in the result. The only effect is to add the footer to
    ''' mailbody.
    ''' </summary>
    Default ReadOnly Property SelectTemplate(ByVal index As Integer, ByVal mailbody As String) As String
        Get
            Dim bodyEnd As Integer = mailbody.LastIndexOf("</body>")
            ' For a body of "<html><body>hi</body></html>", "</body>" is found at index 14. The
            ' footer and a carriage return are inserted there, just inside the body. When the tag
            ' is not found, the footer is appended at the very end.
            If bodyEnd > 1 Then
                mailbody = mailbody.Insert(bodyEnd, MailFooter.Text & vbCr)
            Else
                mailbody &= MailFooter.Text
            End If
            Return mailbody
        End Get
    End Property
    Private _SelectTemplate As String

End Class
Public Class TrackAffiliate
    ''' <summary>
    ''' This returns the registry value BuyURL for the given publisher, application name and
    ''' version. It returns Nothing when neither hive has it.
    ''' </summary>
    Public Function regGetBuyURL(ByVal publisher As String, ByVal appName As String, _
         ByVal appVer As String) As String

        Dim strKeyPath As String
        Dim strBuyURL As String
        Dim FinalURL As String
        ' The key path begins with a backslash so that it joins directly onto the hive name in the
        ' GetValue calls.
        strKeyPath = "\SOFTWARE\Digital River\SoftwarePassport\" & _
                        publisher & "\" & appName & "\" & appVer
        'check HKEY_LOCAL_MACHINE 1st 
        strBuyURL = CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE" & _
        strKeyPath, "BuyURL", Nothing))
        'HKLM not found then try HKCU 
        If strBuyURL Is Nothing Then
            ' The current-user hive is read only when the machine hive produced Nothing, so a
            ' machine-wide value always takes precedence.
            strBuyURL = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER" & _
            strKeyPath, "BuyURL", Nothing))
        End If
        ' When both lookups fail, the result is Nothing, and callers must handle that case.
        FinalURL = strBuyURL
        Return FinalURL
    End Function
End Class
