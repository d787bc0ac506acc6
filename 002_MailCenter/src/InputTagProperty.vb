''' <summary>
''' A dialog that edits the attributes of one HTML input tag, passed in as text, and hands the
''' rewritten tag back through seltxt. On load it reads the tag and fills one field for each known
''' attribute. It sets the other attributes aside through GetOtherAttr and shows a preview built by
''' BuildInputTag in the embedded browser. The preview is rebuilt when the style dialog returns OK
''' or when certain fields lose focus. On OK the tag is rebuilt and stored back in _seltex, and the
''' dialog closes with OK: through SetTagProperty plus the set-aside tokens when Load parsed a tag
''' with attributes, otherwise from the fields alone.
''' </summary>
Public Class InputTagProperty
    ''' <summary>
    ''' The selected text up to and including its first "&gt;". It is left unset when the text is
    ''' not an input tag, which sends OK down the build-from-fields path.
    ''' </summary>
    Dim opentag As String
    ''' <summary>
    ''' Inner value of the style attribute, without its quotes.
    ''' </summary>
    Dim _StyleString As String
    ''' <summary>
    ''' Attribute tokens with no field on the form, or Nothing when there are none.
    ''' </summary>
    Dim InpAttr As String()
    ''' <summary>
    ''' Holds the tag text to edit on entry and the rebuilt tag after OK.
    ''' </summary>
    Dim _seltex As String = String.Empty

    ''' <summary>
    ''' The trim matters because Load requires the text to start with "&lt;input" and end with
    ''' "&gt;".
    ''' </summary>
    Public Sub New(ByVal txt As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _seltex = Trim(txt)
    End Sub

    Private Sub InputTagProperty_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim cssclass() As String = mailallclients.GetCssClass()

        ' The loop starts at index 1, so element 0 is skipped. Each class name loses only its
        ' first dot, so ".btn" becomes "btn".
        For p As Integer = 1 To UBound(cssclass)
            tgclass.Items.Add(Replace(cssclass(p), ".", "", 1, 1))
        Next
        'update properties
        If _seltex.StartsWith("<input") And (_seltex.EndsWith("/>") Or _seltex.EndsWith(">")) Then
            ' IndexOf is 0-based while Mid is 1-based and takes a length, so adding 1 makes the
            ' length cover the ">". For "<input id='a'>" the ">" is at 13, which gives a
            ' 14-character opentag.
            Dim eopent As Integer = _seltex.IndexOf(">") + 1
            opentag = Mid(_seltex, 1, eopent)
            'check style
            Dim st As Integer = opentag.IndexOf("style='")
            If st > -1 Then
                ' Mid start st + 8 is 0-based position st + 7, the first character after the
                ' seven-character style='. The length runs to the closing quote. For "<input
                ' style='color:red'>", st is 7, the value starts at 14 and the quote is at 23, so
                ' 9 characters give color:red.
                _StyleString = Mid(opentag, st + 8, opentag.IndexOf("'", st + 7) - (st + 7))
            Else
                ' Same extraction for a double-quoted style. When neither form is found,
                ' _StyleString stays unset.
                st = opentag.IndexOf("style=""")
                If st > -1 Then
                    _StyleString = Mid(opentag, st + 8, opentag.IndexOf("""", st + 7) - (st + 7))
                End If
            End If
            Dim eotag As Integer = opentag.IndexOf(" ")
            ' The caption takes the tag name up to the first space, slash or ">", so "<input
            ' id='a'>" gives "<input> property".
            Me.Text = Mid(opentag, 1, opentag.IndexOfAny(" />".ToCharArray)) & "> property"
            ' A tag with no space has no attributes. Nothing is parsed, no preview is drawn and
            ' InpAttr stays Nothing.
            If eotag > 0 Then
                ' Mid from eotag + 1 keeps the separating space, which the Trim below removes.
                Dim tgatr As String = Mid(opentag, eotag + 1)
                tgatr = tgatr.Replace("/>", "")
                tgatr = tgatr.Replace(">", "")
                ' Removing the style value leaves an empty style token, so the style case below
                ' takes its text from _StyleString rather than from the token.
                tgatr = Replace(tgatr, _StyleString, "")
                tgatr = tgatr.Trim(" ")
                ' Only spaces outside quotes separate the attributes. Each token is then read as
                ' name=value, a bare one such as checked as its own name.
                Dim attributes() As String = mailallclients.SplitAttributes(tgatr)
                Dim pair As String()
                Dim pvalue As String
                For t As Integer = 0 To attributes.Length - 1
                    pair = attributes(t).Split("=".ToCharArray, 2)
                    ' The value runs to the end of the token, so value="a=b" yields "a=b". Both
                    ' quote kinds are removed.
                    pvalue = pair(UBound(pair)).Replace("'", "")
                    pvalue = pvalue.Replace("""", "")
                    ' Names are matched case-sensitively, as GetOtherAttr matches them.
                    Select Case Trim(pair(0))
                        Case "id"
                            inptagID.Text = pvalue
                        Case "name"
                            iname.Text = pvalue
                        Case "type"
                            itype.Text = pvalue
                        Case "value"
                            iValue.Text = pvalue
                        Case "checked"
                            ichecked.Text = pvalue
                        Case "class"
                            tgclass.Text = pvalue
                        Case "align"
                            align.Text = pvalue
                        Case "style"
                            tbStyle.Text = _StyleString
                    End Select
                Next
                ' The attributes with no field on this form are kept aside and appended back on
                ' OK.
                InpAttr = GetOtherAttr(attributes)
                ' The preview shows only the attributes that have fields, not those in InpAttr.
                WebBrowser1.DocumentText = BuildInputTag()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This returns Nothing when every token has a field, so callers must check for it. The
    ''' other tokens are kept verbatim, in their original order.
    ''' </summary>
    Function GetOtherAttr(ByVal attr() As String) As String()
        Dim count As Integer = 0
        Dim others As String() = Nothing
        Dim fieldNames() As String = {"id", "name", "type", "value", "checked", "class", "align", "style"}
        For cod = 0 To attr.Length - 1
            ' Only the name before the first "=" is compared, so a split without a limit is enough
            ' here.
            Dim pair As String() = attr(cod).Split("=")
            If Array.IndexOf(fieldNames, Trim(pair(0))) < 0 Then
                ' The array grows by one slot for each kept token, so it stays Nothing until the
                ' first one.
                ReDim Preserve others(count)
                others(count) = attr(cod)
                count += 1
            End If
        Next
        Return others
    End Function

    ''' <summary>
    ''' Callers read this after the dialog closes with OK to get the rebuilt tag. Setting it before
    ''' Load changes the text Load parses, without the trim the constructor applies.
    ''' </summary>
    Public Property seltxt() As String
        Get
            Return _seltex
        End Get
        Set(ByVal value As String)
            _seltex = value
        End Set

    End Property

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        ' This branch rebuilds a tag parsed in Load. The Else branch builds a new one from the
        ' fields alone, also for a tag with no attributes.
        If Not String.IsNullOrEmpty(opentag) AndAlso opentag.StartsWith("<input") AndAlso opentag.IndexOf(" ") > 0 Then
            Dim eotag As Integer = opentag.IndexOf(" ")
            If eotag > 0 Then
                Dim tg As String()
                ' tg starts as one slot holding Nothing, which SetTagProperty replaces on the
                ' first filled field. If every field is empty, that slot stays Nothing and the tag
                ' begins "<input " followed by the kept tokens.
                ReDim tg(0)
                If inptagID.Text.Length > 0 Then tg = SetTagProperty(tg, "id", inptagID.Text)
                If iname.Text.Length > 0 Then tg = SetTagProperty(tg, "name", iname.Text)
                If itype.Text.Length > 0 Then tg = SetTagProperty(tg, "type", itype.Text)
                If iValue.Text.Length > 0 Then tg = SetTagProperty(tg, "value", iValue.Text)
                If ichecked.Text.Length > 0 Then tg = SetTagProperty(tg, "checked", ichecked.Text)
                If tgclass.Text.Length > 0 Then tg = SetTagProperty(tg, "class", tgclass.Text)
                If align.Text.Length > 0 Then tg = SetTagProperty(tg, "align", align.Text)
                If tbStyle.Text.Length > 0 Then tg = SetTagProperty(tg, "style", tbStyle.Text)

                Dim newetg As String = "<input"
                For t As Integer = 0 To UBound(tg)
                    newetg = newetg & " " & tg(t)
                Next
                ' Tokens with no field follow the rebuilt ones, as written and in their original
                ' order.
                If InpAttr IsNot Nothing Then
                    For f As Integer = 0 To UBound(InpAttr)
                        newetg = newetg & " " & InpAttr(f)
                    Next
                End If
                ' This branch closes with "/>" directly, while the Else branch writes " />".
                newetg = newetg & "/>"
                _seltex = newetg
            End If
        Else
            Dim newetg As String = "<input"
            If inptagID.Text.Length > 0 Then newetg = newetg & " id=""" & inptagID.Text & """"
            If iname.Text.Length > 0 Then newetg = newetg & " name=""" & iname.Text & """"
            If itype.Text.Length > 0 Then newetg = newetg & " type=""" & itype.Text & """"
            If iValue.Text.Length > 0 Then newetg = newetg & " value=""" & iValue.Text & """"
            If ichecked.Text.Length > 0 Then newetg = newetg & " checked=""" & ichecked.Text & """"
            If tgclass.Text.Length > 0 Then newetg = newetg & " class=""" & tgclass.Text & """"
            If align.Text.Length > 0 Then newetg = newetg & " align=""" & align.Text & """"
            If tbStyle.Text.Length > 0 Then newetg = newetg & " style=""" & tbStyle.Text & """"
            newetg = newetg & " />"
            _seltex = newetg
        End If
        ' The OK result tells the caller that seltxt now holds the new tag.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Public Function BuildInputTag() As String
        Dim newetg As String = "<input"
        If inptagID.Text.Length > 0 Then newetg = newetg & " id=""" & inptagID.Text & """"
        If iname.Text.Length > 0 Then newetg = newetg & " name=""" & iname.Text & """"
        If itype.Text.Length > 0 Then newetg = newetg & " type=""" & itype.Text & """"
        If iValue.Text.Length > 0 Then newetg = newetg & " value=""" & iValue.Text & """"
        If ichecked.Text.Length > 0 Then newetg = newetg & " checked=""" & ichecked.Text & """"
        If tgclass.Text.Length > 0 Then newetg = newetg & " class=""" & tgclass.Text & """"
        If align.Text.Length > 0 Then newetg = newetg & " align=""" & align.Text & """"
        If tbStyle.Text.Length > 0 Then newetg = newetg & " style=""" & tbStyle.Text & """"
        newetg = newetg & " />"
        ' The tag is wrapped in a one-cell table that fills the page, so the browser shows it
        ' centred on a grey background.
        Return "<html><body style='background-color:#D4D0C8;margin:0px'><table width='100%' height='100%'><tr><td align='center'>" & newetg & "</td></tr></table></html>"
    End Function

    ''' <summary>
    ''' Adds pname="nvalue" to the token array, or replaces the token whose name matches. Setting id
    ''' to a on {Nothing} gives {id="a"}. Setting name to b then compares "id" with "name", finds no
    ''' match and grows the array to two.
    ''' </summary>
    Function SetTagProperty(ByVal stp() As String, ByVal pname As String, ByVal nvalue As String) As String()
        Dim found As Boolean = False
        If stp(0) IsNot Nothing Then
            For b = 0 To UBound(stp)
                Dim pair As String() = stp(b).Split("=")
                If pair(0) = pname Then
                    ' A replaced token gains a leading space, unlike an appended one.
                    stp(b) = " " & pname & "=""" & nvalue & """"
                    found = True
                    Exit For
                End If
            Next
            If found = False Then
                ReDim Preserve stp(UBound(stp) + 1)
                stp.SetValue(pname & "=""" & nvalue & """", UBound(stp))
            End If
        Else
            ' A first slot of Nothing marks the fresh array from OK_Button_Click, so the array is
            ' reset to one slot holding the pair.
            ReDim stp(0)
            stp.SetValue(pname & "=""" & nvalue & """", UBound(stp))
        End If
        Return stp
    End Function

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Style_Click(sender As Object, e As EventArgs) Handles Style.Click
        ' The dialog starts from the current style text. On OK the field and the preview take its
        ' result, and the dialog is disposed either way.
        Dim sd As New StyleDialog
        sd.StyleString = tbStyle.Text
        If sd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tbStyle.Text = sd.StyleString
            WebBrowser1.DocumentText = BuildInputTag()
        End If
        sd.Dispose()
    End Sub

    ''' <summary>
    ''' Leaving this field redraws the preview from the current field values, as the handlers below
    ''' do for their fields.
    ''' </summary>
    Private Sub iValue_LostFocus(sender As Object, e As EventArgs) Handles iValue.LostFocus
        WebBrowser1.DocumentText = BuildInputTag()
    End Sub

    Private Sub align_LostFocus(sender As Object, e As EventArgs) Handles align.LostFocus
        WebBrowser1.DocumentText = BuildInputTag()
    End Sub

    Private Sub ichecked_LostFocus(sender As Object, e As EventArgs) Handles ichecked.LostFocus
        WebBrowser1.DocumentText = BuildInputTag()
    End Sub

    Private Sub tgclass_LostFocus(sender As Object, e As EventArgs)
        WebBrowser1.DocumentText = BuildInputTag()
    End Sub
End Class
