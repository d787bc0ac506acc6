''' <summary>
''' Edits or creates an HTML form tag through a dialog. The constructor takes the markup. Load
''' splits an existing &lt;form ...&gt;...&lt;/form&gt; opening tag into the dialog fields, and OK
''' writes the fields back into FormTag. Load fills opentag, _StyleString and OtherProps, and
''' OK_Button_Click reads them, so OK depends on Load having run first. When the markup is not a
''' complete form, opentag stays empty and OK wraps the whole text in a new form built by MakeForm.
''' Callers read FormTag after the dialog returns OK; Cancel leaves it as it was passed in.
''' </summary>
Public Class FormTagProperty

    ' open FormTagProperty Dialog with <form ... settings
    Private opentag As String = String.Empty, TagProperty() As String
    ''' <summary>
    ''' OtherProps gathers every attribute that has no dialog field, each with a leading space, and
    ''' is appended unchanged after the rebuilt attributes. _StyleString holds the raw style value
    ''' and stays Nothing when the tag has none.
    ''' </summary>
    Dim PropString As String = String.Empty, _StyleString As String, OtherProps As String = String.Empty
    ' the defined form tag to be returned
    Private _Formtag As String = String.Empty

    Public Sub New(ByVal tagname As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me._Formtag = tagname
    End Sub
    
    Private Sub FormTagProperty_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim cssLines() As String
        ' The loop starts at index 1, so the first entry from GetCssClass is never offered. Only
        ' the first dot of each entry is removed, which turns ".box" into "box".
        cssLines = mailallclients.GetCssClass()
        For x As Integer = 1 To UBound(cssLines)
            tgclass.Items.Add(Replace(cssLines(x), ".", "", 1, 1))
        Next

        Me.Text = "<Form> Property"

        ' Markup is parsed only when it both opens with <form and closes with </form>. Otherwise
        ' the fields and opentag stay empty, which sends OK to MakeForm.
        If _Formtag.StartsWith("<form") And _Formtag.EndsWith("</form>") Then
            ' startTag is the 0-based index just past the first >, which is also the 1-based
            ' length Mid needs to keep the whole opening tag.
            Dim startTag As Integer = _Formtag.IndexOf(">") + 1,
                    StylePos = 0, PropStart = 0

            ' get rid of stuff after start form tag
            opentag = Mid(_Formtag, 1, startTag)

            ' are there any style tags?
            StylePos = opentag.IndexOf("style='")
            If StylePos > -1 Then
                ' Mid is 1-based, so StylePos + 8 is the first character after the quote, and the
                ' length runs up to the closing quote. For <form style='a:b'>, StylePos is 6, the
                ' value starts at 0-based 13, and the quote at 16 gives "a:b".
                _StyleString = Mid(opentag, StylePos + 8, opentag.IndexOf("'", StylePos + 7) - (StylePos + 7))

            Else
                ' The double-quoted form is tried only when no single-quoted style was found. The
                ' offsets are the same because both openers are seven characters long.
                StylePos = opentag.IndexOf("style=""")
                If StylePos > -1 Then
                    _StyleString = Mid(opentag, StylePos + 8, opentag.IndexOf("""", StylePos + 7) - (StylePos + 7))

                End If
            End If


            ' returns a<space>? otherwise start form tag will be stripped
            PropStart = opentag.IndexOf(" ")

            ' A tag with no space, such as <form>, has no attributes to parse.
            If PropStart > 0 Then
                PropString = Mid(opentag, PropStart + 1)
                ' The style value is cut out before splitting, so spaces or = inside it cannot
                ' break the attribute pairs. The style field is filled from _StyleString instead.
                PropString = PropString.Replace(">", "") : PropString = Replace(PropString, _StyleString, "")
                PropString = PropString.Trim(" "c)
                ' Only spaces outside quotes separate the pairs, so class='a b' stays one.
                Dim props() As String = mailallclients.SplitAttributes(PropString), propname As String, pvalue As String

                Dim propPair() As String
                For pup As Integer = 0 To props.Length - 1
                    propPair = props(pup).Split("=".ToCharArray, 2)
                    ' A bare attribute such as novalidate has no "=" and reads as its own name.
                    ' A value keeps any further "=", as in action='/f?a=1'.
                    pvalue = propPair(UBound(propPair)).Replace("'", "")
                    ' Quotes of both kinds are removed wherever they occur, not only around the
                    ' value.
                    pvalue = pvalue.Replace("""", "")
                    propname = Trim(propPair(0))
                    If propname = "class" Then

                        tgclass.Text = pvalue

                    ElseIf propname = "id" Then

                        FormID.Text = pvalue
                    ElseIf propname = "name" Then

                        iname.Text = pvalue
                    ElseIf propname = "method" Then

                        FormMethod.Text = pvalue
                    ElseIf propname = "action" Then

                        FormAction.Text = pvalue
                    ElseIf propname = "target" Then

                        FormTarget.Text = pvalue
                    ElseIf propname = "style" Then

                        ' The value here was emptied when _StyleString was removed, so the saved
                        ' style text is used.
                        tbStyle.Text = _StyleString
                    Else
                        ' Unrecognized attributes are kept exactly as written, quotes included, so
                        ' OK can put them back.
                        OtherProps = OtherProps & " " & props(pup)
                    End If
                Next
            End If
        End If
       
    End Sub

    Public Property FormTag() As String
        Get
            Return _Formtag
        End Get
        Set(ByVal value As String)
            _Formtag = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the list with pname set to a double-quoted nvalue. A Nothing first slot means an
    ''' empty list and becomes a one-element array. An entry whose text before its first = equals
    ''' pname is overwritten in place, and any other name is appended by growing the array by one.
    ''' For example, {class="a"} with ("id", "f1") gives {class="a", id="f1"}. Callers must use the
    ''' returned array, because the one passed in may be replaced.
    ''' </summary>
    Public Function SetTagProperty(ByVal stp() As String, ByVal pname As String, ByVal nvalue As String) As String()
        Dim ispresent As Boolean = False
        If Not stp(0) Is Nothing Then
            For v As Integer = 0 To UBound(stp)
                Dim pair() As String = stp(v).Split("=")
                If pair(0) = pname Then
                    ' An overwritten entry gets a leading space; an appended one does not.
                    stp(v) = " " & pname & "=" & Chr(34) & nvalue & Chr(34)
                    ispresent = True : Exit For
                End If
            Next
            If Not ispresent Then
                ReDim Preserve stp(UBound(stp) + 1)
                stp.SetValue(pname & "=" & Chr(34) & nvalue & Chr(34), UBound(stp))
            End If
        Else
            ReDim stp(0)
            stp.SetValue(pname & "=" & Chr(34) & nvalue & Chr(34), UBound(stp))
        End If
        Return stp
    End Function

    ''' <summary>
    ''' opentag is filled only when Load parsed an existing form, so this test chooses between
    ''' editing that tag and wrapping the text in a new form.
    ''' </summary>
    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        ' convert to form tag
        If opentag.StartsWith("<form") Then ' open existing form for editing

            ' This single Nothing slot marks an empty list for SetTagProperty. The tag is rebuilt
            ' from the dialog fields and then the old tag's attributes that have no field. If
            ' every field is empty and there are no others, the tag becomes "<form >".
            Dim tagProps(0) As String
            If tgclass.Text.Length > 0 Then
                tagProps = SetTagProperty(tagProps, "class", tgclass.Text)
            End If
            If FormID.Text.Length > 0 Then
                tagProps = SetTagProperty(tagProps, "id", FormID.Text)
            End If
            If iname.Text.Length > 0 Then
                tagProps = SetTagProperty(tagProps, "name", iname.Text)
            End If
            If FormMethod.Text.Length > 0 Then
                tagProps = SetTagProperty(tagProps, "method", FormMethod.Text)
            End If
            If FormAction.Text.Length > 0 Then
                tagProps = SetTagProperty(tagProps, "action", FormAction.Text)
            End If
            If FormTarget.Text.Length > 0 Then
                tagProps = SetTagProperty(tagProps, "target", FormTarget.Text)
            End If
            If tbStyle.Text.Length > 0 Then
                tagProps = SetTagProperty(tagProps, "style", tbStyle.Text)
            End If
            ' Fields were added in a fixed order, so the rebuilt tag lists class, id, name,
            ' method, action, target and style, then OtherProps.
            Dim formstart As String = "<form"
            For p As Integer = 0 To UBound(tagProps)
                formstart = formstart & " " & tagProps(p)
            Next

            ' OtherProps already begins each attribute with a space. With class box, id f1 and no
            ' others, this yields <form class="box" id="f1">.
            formstart = formstart & OtherProps & ">"
            ' now replace formstart in opentag
            _Formtag = Replace(_Formtag, opentag, formstart, 1, 1)
            ' set TagProperty;
            TagProperty = tagProps
        Else    ' generate new form from MakeForm
            ' Here _Formtag is the text passed to the constructor, which becomes the body of the
            ' new form.
            _Formtag = MakeForm(_Formtag)

        End If

        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' Each attribute is written with a space before and after it, so neighbouring attributes are
    ''' separated by two spaces. An id of f1 alone gives &lt;form id="f1" &gt;, then a carriage
    ''' return, the content, another carriage return and &lt;/form&gt;.
    ''' </summary>
    Function MakeForm(ByVal formtext As String) As String
        Dim formstart As String = "<form"
        If FormID.Text.Length > 0 Then
            formstart = formstart & " id=" & Chr(34) & FormID.Text & Chr(34) & " "
        End If
        If iname.Text.Length > 0 Then
            formstart = formstart & " name=" & Chr(34) & iname.Text & Chr(34) & " "
        End If

        If tgclass.Text.Length > 0 Then
            formstart = formstart & " class=" & Chr(34) & tgclass.Text & Chr(34) & " "
        End If


        If FormAction.Text.Length > 0 Then
            formstart = formstart & " action=" & Chr(34) & FormAction.Text & Chr(34) & " "
        End If

        If FormMethod.Text.Length > 0 Then
            formstart = formstart & " method=" & Chr(34) & FormMethod.Text & Chr(34) & " "
        End If

        If FormTarget.Text.Length > 0 Then
            formstart = formstart & " target=" & Chr(34) & FormTarget.Text & Chr(34) & " "
        End If
        If tbStyle.Text.Length > 0 Then
            formstart = formstart & " style=" & Chr(34) & tbStyle.Text & Chr(34) & " "
        End If

        formstart = formstart & ">" & ControlChars.Cr & formtext & ControlChars.Cr & "</form>"
        Return formstart
    End Function

    ''' <summary>
    ''' Closing with Cancel leaves FormTag as it was given.
    ''' </summary>
    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' The field changes only when StyleDialog returns OK, and the dialog is disposed in both
    ''' cases.
    ''' </summary>
    Private Sub Style_Click(sender As Object, e As EventArgs) Handles Style.Click
        Dim dlg As New StyleDialog

        dlg.StyleString = tbStyle.Text
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            tbStyle.Text = dlg.StyleString
        End If
        dlg.Dispose()

    End Sub
End Class
