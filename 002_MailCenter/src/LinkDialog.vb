''' <summary>
''' A dialog that edits one HTML link. It starts from the text it is given: if that text is already
''' a whole "&lt;a ...&gt;...&lt;/a&gt;" element, Load copies the class, id, href, target and style
''' into the form fields and keeps the event and title attributes aside in otherAttr; otherwise it
''' just suggests a new id. _opentag is shared state: when Load has filled it, OK rebuilds only the
''' opening tag through SetTagProperty and splices it back into the original text, and when it is
''' empty OK wraps the text with MakeAnchor. The caller reads htmlAnchor after ShowDialog returns
''' OK.
''' </summary>
Public Class LinkDialog
    Private link_text As String
    Private otherAttr() As String
    Private _opentag As String = String.Empty
    Private _StyleString As String = String.Empty
    Private PropString As String = String.Empty
    Public Sub New(ByVal lnktxt As String)
        InitializeComponent()
        link_text = lnktxt
 
    End Sub


    Private Sub LinkDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim css() As String
        css = mailallclients.GetCssClass()
        ' The loop starts at index 1, so element 0 of the returned array is never added. Replace
        ' with a count of 1 removes only the first dot, so ".btn" becomes "btn".
        For i = 1 To UBound(css)
            tgclass.Items.Add(Replace(css(i), ".", "", 1, 1))
        Next

        ' And evaluates both tests. Text that fails either test is treated as plain link text,
        ' which leaves _opentag empty and sends OK down the MakeAnchor path.
        If link_text.StartsWith("<a") And link_text.EndsWith("</a>") Then
            Dim endname, stylePos, propStart As Integer
            Dim attributes As String()
            Dim pair As String()
            ' endname is the one-based position of the first ">", so Mid takes the tag up to and
            ' including it. For "<a href='x'>go</a>", IndexOf gives 11, endname is 12 and _opentag
            ' is "<a href='x'>".
            endname = link_text.IndexOf(">") + 1
            _opentag = Mid(link_text, 1, endname)

            stylePos = _opentag.IndexOf("style='")
            If stylePos > -1 Then
                ' stylePos is zero-based and "style='" is 7 characters, so the value starts at
                ' one-based stylePos + 8 and runs to the closing quote. For <a style='color:red'>,
                ' stylePos = 3 and the value is "color:red".
                _StyleString = Mid(_opentag, stylePos + 8, _opentag.IndexOf("'", stylePos + 7) - (stylePos + 7))
            Else
                ' The double-quoted form uses the same offsets because style=" is also 7
                ' characters long.
                stylePos = _opentag.IndexOf("style=""")
                If stylePos > -1 Then
                    _StyleString = Mid(_opentag, stylePos + 8, _opentag.IndexOf("""", stylePos + 7) - (stylePos + 7))
                End If
            End If

            ' A plain "<a>" has no space before ">", so no fields are filled and otherAttr stays
            ' Nothing.
            propStart = _opentag.IndexOf(" ")
            If propStart > 0 Then
                ' The one-based start propStart + 1 is the space itself, which Trim removes later.
                ' Every ">" is stripped, including any inside attribute values.
                PropString = Mid(_opentag, propStart + 1)
                PropString = PropString.Replace(">", "")
                ' The style value is blanked in the token string, and the style field is filled
                ' from _StyleString instead.
                PropString = PropString.Replace("style=""" & _StyleString & """", "style=""""").Replace("style='" & _StyleString & "'", "style=''")
                PropString = PropString.Trim(" ")
                ' Attributes are read as tokens split at spaces outside quotes; a token without "="
                ' has an empty value.
                attributes = mailallclients.SplitAttributes(PropString)


                For x As Integer = 0 To attributes.Length - 1

                    ' The split happens only at the first "=", so an href with a query string such
                    ' as "a.php?x=1" keeps its whole value.
                    pair = attributes(x).Split({"="c}, 2)
                    ' All single and double quotes are removed from the value, including any
                    ' inside it.
                    Dim av As String = If(pair.Length > 1, pair(1), "").Replace("'", "")
                    av = av.Replace("""", "")
                    ' Names are matched case-sensitively here, unlike GetOtherAttr, which
                    ' lower-cases them, so "HREF=..." fills no field.
                    Select Case Trim(pair(0))
                        Case "class"
                            tgclass.Text = av
                        Case "id"
                            aID.Text = av
                        Case "href"
                            hlinkUrl.Text = av.Trim(""""c)
                        Case "target"
                            aTarget.Text = av
                        Case "style"
                            tbStyle.Text = _StyleString

                    End Select
                Next
                otherAttr = GetOtherAttr(attributes)

            End If

        Else
            ' A new link gets a generated id with the "Hlink_" prefix.
            aID.Text = mailallclients.GetIdName("Hlink_")
        End If


    End Sub
    ''' <summary>
    ''' Keeps the original token text of each attribute whose lower-cased name is one of the six
    ''' listed names. It returns Nothing, not an empty array, when none match, and OK checks for
    ''' that. The name part is not trimmed, so " title=..." would not match.
    ''' </summary>
    Public Function GetOtherAttr(ByVal attr() As String) As String()
        Dim props(5) As String
        Dim kept() As String = Nothing

        Dim count As Integer = 0

        props(0) = "onclick"
        props(1) = "onmouseover"
        props(2) = "onmouseout"
        props(3) = "onmousedown"
        props(4) = "onmouseup"
        props(5) = "title"
        Dim x As Integer

        For x = 0 To attr.Length - 1
            Dim pair() As String = attr(x).Split("=")
            For i = 0 To UBound(props)
                If props(i) = LCase(pair(0)) Then
                    ' The array grows by one element for each match.
                    ReDim Preserve kept(count)
                    kept(count) = attr(x)
                    count += 1
                    Exit For
                End If
            Next
        Next

        Return kept


    End Function

    ''' <summary>
    ''' Replaces the first token whose name equals pname exactly with pname="nvalue", or appends one
    ''' if none does. Starting from {"class=""a"""}, a call with id and x gives {"class=""a""",
    ''' "id=""x"""}. ReDim allocates a new array, so callers must use the return value.
    ''' </summary>
    Public Function SetTagProperty(ByVal stp() As String, ByVal pname As String, ByVal nvalue As String) As String()
        Dim pFound As Boolean = False

        If stp(0) IsNot Nothing Then


            For i = 0 To UBound(stp)
                ' The split happens at every "=", but only the name part is compared.
                Dim pair As String() = stp(i).Split("=")
                If pair(0) = pname Then
                    stp(i) = pname & "=""" & nvalue & """"


                    pFound = True
                    Exit For
                End If
            Next

            If pFound = False Then
                ReDim Preserve stp(UBound(stp) + 1)
                stp.SetValue(pname & "=""" & nvalue & """", UBound(stp))

            End If

        Else
            ReDim stp(0)
            stp.SetValue(pname & "=""" & nvalue & """", UBound(stp))

        End If

        Return stp
    End Function

    ''' <summary>
    ''' Fields are written in the fixed order id, href, class, target and style, and empty ones are
    ''' left out. Each attribute leaves a trailing space, so an href of x with the text go gives
    ''' &lt;a href="x" &gt;go&lt;/a&gt;. Values are inserted as typed, without escaping.
    ''' </summary>
    Public Function MakeAnchor(ByVal atext As String) As String
        Dim anchor As String = "<a"


        If aID.Text.Length > 0 Then
            anchor = anchor & " id=""" & aID.Text & """ "
        End If
        If hlinkUrl.Text.Length > 0 Then
            anchor = anchor & " href=""" & hlinkUrl.Text & """ "
        End If
        If tgclass.Text.Length > 0 Then
            anchor = anchor & " class=""" & tgclass.Text & """ "
        End If
        If aTarget.Text.Length > 0 Then
            anchor = anchor & " target=""" & aTarget.Text & """ "
        End If
        If tbStyle.Text.Length > 0 Then
            anchor = anchor & " style=""" & tbStyle.Text & """ "
        End If
        anchor = anchor & ">" & atext & "</a>"
        Return anchor
    End Function

    Private _htmlanchor As String
    ''' <summary>
    ''' Set only by OK_Button_Click. Cancel leaves it unchanged.
    ''' </summary>
    Public Property htmlAnchor() As String
        Get
            Return _htmlanchor
        End Get
        Set(ByVal value As String)
            _htmlanchor = value
        End Set
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' This test is true only when Load recognised an existing anchor and captured its opening
        ' tag.
        If _opentag.StartsWith("<a") Then
            ' attrs starts as one Nothing element, so the first SetTagProperty call builds a new
            ' list.
            Dim attrs(0) As String
            If tgclass.Text.Length > 0 Then
                attrs = SetTagProperty(attrs, "class", tgclass.Text)
            End If
            If aID.Text.Length > 0 Then
                attrs = SetTagProperty(attrs, "id", aID.Text)
            End If
            If hlinkUrl.Text.Length > 0 Then
                attrs = SetTagProperty(attrs, "href", hlinkUrl.Text)
            End If
            If aTarget.Text.Length > 0 Then
                attrs = SetTagProperty(attrs, "target", aTarget.Text)
            End If
            If tbStyle.Text.Length > 0 Then
                attrs = SetTagProperty(attrs, "style", tbStyle.Text)
            End If
            Dim newTag As String = "<a"
            ' If every field is empty, attrs still holds its single Nothing element, which
            ' concatenates as empty text and gives "<a ".
            For i = 0 To UBound(attrs)
                newTag = newTag & " " & attrs(i)
            Next
            If otherAttr IsNot Nothing Then
                For i As Integer = 0 To UBound(otherAttr)
                    newTag = newTag & " " & otherAttr(i)
                Next
            End If
            newTag = newTag & ">"
            ' Only the first occurrence of the old opening tag is replaced, which keeps the link
            ' text and closing tag. Attributes not rebuilt from the fields or held in otherAttr are
            ' dropped.
            _htmlanchor = Replace(link_text, _opentag, newTag, 1, 1)
        Else
            _htmlanchor = MakeAnchor(link_text)
        End If


        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' The current style text seeds StyleDialog, and the field is updated only if that dialog
    ''' returns OK.
    ''' </summary>
    Private Sub Style_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Style.Click
        Dim dialog As StyleDialog = New StyleDialog()
        dialog.StyleString = tbStyle.Text
        If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbStyle.Text = dialog.StyleString
        End If

    End Sub

    Private Sub aType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aType.SelectedIndexChanged
        Dim murl As String = hlinkUrl.Text
        If aType.SelectedIndex > 0 Then
            If murl.Length > 0 Then

                If murl.Contains("//") Then
                    Dim strURL() As String = murl.Split({"//"}, 2, StringSplitOptions.None)
                    hlinkUrl.Text = aType.Text & "//"
                    If strURL.Length > 1 Then
                        hlinkUrl.Text = hlinkUrl.Text & strURL(1)
                    End If
                    If strURL.Length > 2 Then
                        hlinkUrl.Text = hlinkUrl.Text & strURL(2)
                    End If
                Else
                    hlinkUrl.Text = aType.Text & "//" & murl
                End If

            Else
                hlinkUrl.Text = aType.Text & "//"
            End If

        Else
            If murl.Length > 0 Then
                ' Choosing index 0 drops everything up to the first "//". A URL that has no "//"
                ' is left unchanged.
                Dim m1() As String = murl.Split({"//"}, 2, StringSplitOptions.None)
                If m1.Length > 1 Then
                    hlinkUrl.Text = m1(1)
                End If
                If m1.Length > 2 Then
                    hlinkUrl.Text = m1(2)
                End If
            Else
                hlinkUrl.Text = String.Empty
            End If

        End If

    End Sub

End Class
