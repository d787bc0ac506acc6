''' <summary>
''' A dialog that edits the attributes of the first HTML tag at the start of a piece of markup. Load
''' cuts out that opening tag, up to and including the first "&gt;", and fills the fields from its
''' attributes. It sets aside the style value and any attribute that has no field. OK rebuilds the
''' tag from the fields and the set-aside attributes, then swaps it into the text, which the caller
''' reads back through seltxt after an OK result. OK depends on opentag and tgAttr, so Load must run
''' before it.
''' </summary>
Public Class TagProperty
    ''' <summary>
    ''' Attributes the dialog has no field for, exactly as written, or Nothing when there are none;
    ''' Load sets it and OK appends it.
    ''' </summary>
    Private tgAttr() As String
    Dim _seltex As String = String.Empty
    ''' <summary>
    ''' Holds the text through the first "&gt;", including that character; it is empty when the text
    ''' has no "&gt;".
    ''' </summary>
    Private opentag As String '開始標籤
    ''' <summary>
    ''' The style value without its quotes; it stays Nothing when the tag has no style attribute.
    ''' </summary>
    Private _StyleString As String

    Public Sub New(ByVal txt As String)
        InitializeComponent()
        ' Trimming puts "<" at position 1, so the first space in opentag follows the tag name
        ' rather than coming before it.
        _seltex = Trim(txt)
    End Sub
    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        Dim np, ve, ve2 As Integer
        Dim newAttr() As String
        Dim pair() As String
        Dim txtstr, newtxt, modString As String
        ' A space after position 0 means the tag has attributes; Mid(opentag, 1, np) then gives
        ' the bare name, e.g. "<td" from "<td width='5'>".
        np = opentag.IndexOf(" ") '有無進階設定
        If np > 0 Then '進階1
            ' The single Nothing slot marks an empty list for SetTagProperty; if no field is
            ' filled it stays Nothing and the loop below skips it, so clearing a field drops that
            ' attribute.
            ReDim newAttr(0)
            If FormID.Text.Length > 0 Then
                newAttr = SetTagProperty(newAttr, "id", FormID.Text)
            End If
            If tgclass.Text.Length > 0 Then
                newAttr = SetTagProperty(newAttr, "class", tgclass.Text)
            End If
            If align.Text.Length > 0 Then
                newAttr = SetTagProperty(newAttr, "align", align.Text)
            End If
            If valign.Text.Length > 0 Then
                newAttr = SetTagProperty(newAttr, "valign", valign.Text)
            End If
            If tgwidth.Text.Length > 0 Then
                newAttr = SetTagProperty(newAttr, "width", tgwidth.Text)
            End If
            If tgheight.Text.Length > 0 Then
                newAttr = SetTagProperty(newAttr, "height", tgheight.Text)
            End If
            If tgbgcolor.Text.Length > 0 Then
                newAttr = SetTagProperty(newAttr, "bgcolor", tgbgcolor.Text)
            End If
            If tborder.Text.Length > 0 Then
                newAttr = SetTagProperty(newAttr, "border", tborder.Text)
            End If
            If tbStyle.Text.Length > 0 Then
                newAttr = SetTagProperty(newAttr, "style", tbStyle.Text)
            End If
            '原來的屬性外移
            txtstr = Mid(opentag, 1, np)
            ' E.g. "<td width='50' onclick='f()'>" with width 80 gives "<td", then ` width="80"`,
            ' then the kept ` onclick='f()'`, then ">".
            For ve = 0 To UBound(newAttr)
                If newAttr(ve) IsNot Nothing AndAlso newAttr(ve).IndexOf("=") > 0 Then
                    pair = newAttr(ve).Split("=")
                    If pair(1) <> "''" Or pair(1) <> """""" Then
                        txtstr = txtstr & " " & newAttr(ve)
                    End If
                End If
            Next
            '事件和自訂屬性
            If tgAttr IsNot Nothing Then
                For ve2 = 0 To UBound(tgAttr)
                    txtstr = txtstr & " " & tgAttr(ve2)
                Next
            End If
            newtxt = txtstr.Trim(" ") & ">"
            ' Count 1 replaces only the first occurrence, which is the opening tag, since opentag
            ' was cut from the start of this same text.
            _seltex = Replace(seltxt, opentag, newtxt, 1, 1)
        Else '無進階設定
            ' A tag with no attributes gets each filled field as a leading-space pair in double
            ' quotes, in this order.
            modString = String.Empty
            If FormID.Text.Length > 0 Then
                modString = modString & " id=""" & FormID.Text & """"
            End If
            If align.Text.Length > 0 Then
                modString = modString & " align=""" & align.Text & """"
            End If
            If valign.Text.Length > 0 Then
                modString = modString & " valign=""" & valign.Text & """"
            End If
            If tgwidth.Text.Length > 0 Then
                modString = modString & " width=""" & tgwidth.Text & """"
            End If
            If tgheight.Text.Length > 0 Then
                modString = modString & " height=""" & tgheight.Text & """"
            End If
            If tgclass.Text.Length > 0 Then
                modString = modString & " class=""" & tgclass.Text & """"
            End If
            If tgbgcolor.Text.Length > 0 Then
                modString = modString & " bgcolor=""" & tgbgcolor.Text & """"
            End If
            If tborder.Text.Length > 0 Then
                modString = modString & " border=""" & tborder.Text & """"
            End If
            If tbStyle.Text.Length > 0 Then
                modString = modString & " style=""" & tbStyle.Text & """"
            End If
            ' Inserts before the last character, the ">", e.g. "<td>" with width 50 becomes `<td
            ' width="50">`; opentag must not be empty here.
            newtxt = opentag.Insert(opentag.Length - 1, modString)
            _seltex = Replace(_seltex, opentag, newtxt, 1, 1)
        End If
        ' The caller reads seltxt only after OK; Cancel leaves the text unchanged.
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Public Function GetOtherAttr(ByVal attr() As String) As String()
        Dim ve, ve2 As Integer
        Dim resAttr() As String = Nothing
        Dim pair(), fieldNames() As String
        ' The names are those the dialog has fields for, matched as the Load reads them; every
        ' other attribute is kept as written. The function returns Nothing when none is left,
        ' which is why the caller tests tgAttr for Nothing.
        fieldNames = New String() {"id", "class", "align", "valign", "width", "height", "bgcolor", "border", "style"}
        ve2 = 0
        ' The match is case-sensitive and uses the text before the first "=", so "ID=x" is kept as
        ' another attribute and a bare name is compared whole.
        For ve = 0 To attr.Length() - 1
            pair = attr(ve).Split("=")
            If Array.IndexOf(fieldNames, Trim(pair(0))) < 0 Then
                ReDim Preserve resAttr(ve2)
                resAttr(ve2) = attr(ve)
                ve2 = ve2 + 1
            End If
        Next
        Return resAttr
    End Function
    Public Property seltxt() As String
        Get
            Return _seltex
        End Get
        Set(ByVal value As String)
            _seltex = value
        End Set
    End Property
    ''' <summary>
    ''' Stores a name/value pair as name="value", matching names exactly on the text before the
    ''' first "="; a replaced entry gains a leading space and a new one does not.
    ''' </summary>
    Public Function SetTagProperty(ByVal stp() As String, ByVal pname As String, ByVal nvalue As String) As String()
        Dim exist As Boolean = False
        Dim p2 As Integer
        Dim pair() As String
        ' A Nothing first slot means the list is empty, so it is rebuilt with one entry instead of
        ' being searched.
        If stp(0) IsNot Nothing Then
            For p2 = 0 To UBound(stp)
                pair = stp(p2).Split("=")
                If pair(0) = pname Then
                    stp(p2) = " " & pname & "=""" & nvalue & """"
                    exist = True
                    Exit For
                End If
            Next
            If exist = False Then
                ReDim Preserve stp(UBound(stp) + 1)
                stp.SetValue(pname & "=""" & nvalue & """", UBound(stp))
            End If
        Else
            ReDim stp(0)
            stp.SetValue(pname & "=""" & nvalue & """", UBound(stp))
        End If

        Return stp
    End Function
    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TagProperty_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim p1, ve, i As Integer
        Dim cssClasses(), attributes() As String
        Dim pair() As String
        Dim optstr As String
        Dim value As String

        cssClasses = mailallclients.GetCssClass() '取出工具列所使用的class
        ' Starts at index 1, so element 0 is never listed; only the first "." is removed, e.g.
        ' ".btn" becomes "btn".
        For p1 = 1 To UBound(cssClasses)
            tgclass.Items.Add(Replace(cssClasses(p1), ".", "", 1, 1))
        Next

        ' IndexOf returns -1 when there is no ">", which makes p1 zero and opentag empty.
        p1 = _seltex.IndexOf(">") + 1
        opentag = Mid(_seltex, 1, p1)
        'Get Style
        i = opentag.IndexOf("style='")
        If i > -1 Then
            ' Mid is 1-based, so i + 8 is the first character after the quote; for "<td
            ' style='color:red'>" i is 4 and the length is 20 - 11 = 9, giving "color:red".
            _StyleString = Mid(opentag, i + 8, opentag.IndexOf("'", i + 7) - (i + 7))
        Else
            i = opentag.IndexOf("style=" & """")
            If i > -1 Then
                _StyleString = Mid(opentag, i + 8, opentag.IndexOf("""", i + 7) - (i + 7))
            End If
        End If
        '取得表格屬性
        ve = opentag.IndexOf(" ")
        If ve > 0 Then
            ' E.g. "<td width='5'>" titles the dialog "<td> property".
            Me.Text = Mid(opentag, 1, ve) & "> property"
        Else
            Me.Text = opentag
        End If
        '選項分析
        If ve > 0 Then
            ' Mid is 1-based, so ve + 1 starts at the space itself.
            optstr = Mid(opentag, ve + 1)
            optstr = optstr.Replace(">", "")
            ' Removing the style value first keeps its spaces and "=" signs out of the split; what
            ' remains reads as style='', which is why the style case uses _StyleString.
            optstr = Replace(optstr, _StyleString, "")
            optstr = optstr.Trim(" ")
            ' Only spaces outside quotes separate the attributes, so class='a b' stays one.
            attributes = mailallclients.SplitAttributes(optstr)
            For ve = 0 To attributes.Length() - 1
                ' A bare attribute such as nowrap has no "=" and reads as its own name.
                pair = attributes(ve).Split("=".ToCharArray, 2)
                ' Taking the last element makes a bare name yield itself, and quotes of either
                ' kind are stripped.
                value = pair(UBound(pair)).Replace("'", "")
                value = value.Replace("""", "")
                Select Case Trim(pair(0))
                    Case "id"
                        Me.FormID.Text = value
                    Case "class"
                        Me.tgclass.SelectedText = value
                    Case "align"
                        Me.align.Text = value
                    Case "valign"
                        Me.valign.Text = value
                    Case "width"
                        Me.tgwidth.Text = value
                    Case "height"
                        Me.tgheight.Text = value
                    Case "bgcolor"
                        Me.tgbgcolor.Text = value
                    Case "border"
                        Me.tborder.Text = value
                    Case "style" 'Style Handler
                        Me.tbStyle.Text = _StyleString
                End Select
            Next
            ' The attributes the dialog has no field for are kept aside and carried into the
            ' rebuilt tag.
            tgAttr = GetOtherAttr(attributes) '分析事件和自訂屬性
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim clr As String
        Me.ColorDialog1.AllowFullOpen = True
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If ColorDialog1.Color.IsNamedColor = True Then
                clr = ColorDialog1.Color.Name
            Else
                ' An unnamed Color's Name is its ARGB hex, e.g. "ff336699", so dropping the first
                ' two characters gives "#336699".
                clr = "#" & Mid(ColorDialog1.Color.Name, 3)
            End If
            tgbgcolor.Text = clr
        End If
    End Sub

    Private Sub Style_Click(sender As System.Object, e As System.EventArgs) Handles Style.Click
        Dim sfrm As New StyleDialog()
        ' The current style text is passed in and replaced only on OK; Dispose is needed because a
        ' form shown with ShowDialog is not disposed when it closes.
        sfrm.StyleString = tbStyle.Text
        If sfrm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbStyle.Text = sfrm.StyleString
        End If
        sfrm.Dispose()
    End Sub
End Class
