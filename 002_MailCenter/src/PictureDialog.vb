''' <summary>
''' A dialog that edits an existing HTML img tag or builds a new one from form fields. The caller
''' sets Picture before the form loads; in that case Load cuts the opening tag into opentag, reads
''' style, alt and src with PropertyString, splits the rest with mailallclients.SplitAttributes,
''' fills the fields, and keeps event and title attributes in otherAttr through GetOtherAttr. On OK,
''' Button1 rebuilds imgTag: with SetTagProperty when opentag is set, or by plain concatenation when
''' it is not. Picture then returns the result, while Cancel leaves imgTag as it was.
''' </summary>
Public Class PictureDialog
    ''' <summary>
    ''' Set only by the Picture setter; Load reads it to choose between parsing a tag and starting a
    ''' new one.
    ''' </summary>
    Dim IsImgTag As Boolean = False
    Dim TagProperty As String()
    Dim PropString As String = String.Empty
    ''' <summary>
    ''' Holds the tag text up to and including the first "&gt;"; it stays empty for a new image,
    ''' which sends Button1 down its concatenation path.
    ''' </summary>
    Dim opentag As String = String.Empty
    Private _StyleString As String
    ''' <summary>
    ''' Raw name=value tokens from the original tag, appended again on OK; Nothing when none
    ''' matched.
    ''' </summary>
    Dim otherAttr As String()
    Dim imgTag As String

    Private Sub PictureDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets Cancel close the form even while the border box holds a non-numeric value.
        Button2.CausesValidation = False
        'Load the classes in combo
        Dim cls As String() = mailallclients.GetCssClass
        ' Starts at index 1, so element 0 of the returned array never reaches the combo. Replace
        ' with count 1 drops only the first dot, so ".big" becomes "big".
        For i = 1 To UBound(cls)
            imgclass.Items.Add(Replace(cls(i), ".", "", 1, 1))
        Next
        Dim AltText, ImgUrl As String
        AltText = String.Empty
        ImgUrl = String.Empty
        If (IsImgTag = True) Then
            ' A tag ending "/>" also ends with ">", so both closing forms pass.
            If (imgTag.StartsWith("<img") = True And (imgTag.EndsWith("/>") = True Or imgTag.EndsWith(">") = True)) Then
                ' IndexOf is 0-based and Mid takes a length here, so adding 1 keeps the ">". For
                ' "<img src='a'>", ">" is at 12 and et is 13.
                Dim et As Integer = imgTag.IndexOf(">") + 1
                opentag = Mid(imgTag, 1, et)
                ' These values are read before PropString is built because the Replace calls below
                ' need them to blank the matching attributes.
                _StyleString = PropertyString("style=")
                AltText = PropertyString("alt=")
                ImageAlt.Text = AltText
                ImgUrl = PropertyString("src=")
                ' Mid at the 1-based position sp + 1 starts on the space itself, which the Trim
                ' below removes.
                Dim sp As Integer = opentag.IndexOf(" ")
                If (sp > 0) Then
                    PropString = Mid(opentag, sp + 1)
                    PropString = PropString.Replace("/>", "")
                    PropString = PropString.Replace(">", "")
                    ' Removes the style, alt and src values from their own attributes before
                    ' splitting. Their names stay behind with empty quotes.
                    PropString = PropString.Replace("style=""" + _StyleString + """", "style=""""").Replace("style='" + _StyleString + "'", "style=''")
                    PropString = PropString.Replace("alt=""" + AltText + """", "alt=""""").Replace("alt='" + AltText + "'", "alt=''")
                    PropString = PropString.Replace("src=""" + ImgUrl + """", "src=""""").Replace("src='" + ImgUrl + "'", "src=''")
                    PropString = PropString.Trim(" "c)
                    Dim Properties() As String
                    ' Split at spaces outside quotes. Only tokens of the form name=value are read,
                    ' because PropArr(1) is read below.
                    Properties = mailallclients.SplitAttributes(PropString)
                    Dim PropArr() As String
                    Dim strpropval As String
                    For i = 0 To UBound(Properties)
                        ' Bare attributes without "=" are skipped here, so they neither fill a
                        ' field nor reach the PropArr(1) read.
                        If (Properties(i).Contains("=")) Then
                            ' Split cuts at every "=", so PropArr(1) is only the text between the
                            ' first and second "=". The src, alt and style cases use the values
                            ' read earlier instead.
                            PropArr = Properties(i).Split("="c)
                            strpropval = PropArr(1).Replace("'", "")
                            strpropval = strpropval.Replace("""", "")
                            ' Names are compared exactly as written, so an upper-case name such as
                            ' "ID" fills no field.
                            Select Case PropArr(0)
                                Case "id"
                                    ImageID.Text = strpropval
                                Case "name"
                                    iname.Text = strpropval
                                Case "src"
                                    ImageUrl.Text = ImgUrl
                                Case "alt"
                                    ImageAlt.Text = AltText
                                Case "width"
                                    imagewidth.Text = strpropval
                                Case "height"
                                    imageheight.Text = strpropval
                                Case "border"
                                    imageborder.Text = strpropval
                                Case "class"
                                    imgclass.Text = strpropval
                                Case "style"
                                    Style.Text = _StyleString
                            End Select

                        End If
                    Next
                    otherAttr = GetOtherAttr(Properties)
                    ' Shows a preview from the URL that the src case just filled.
                    PictureBox1.ImageLocation = ImageUrl.Text
                End If


            End If
        Else
            ' For a new image, the ID box is prefilled from mailallclients.GetIdName with "Image".
            ImageID.Text = mailallclients.GetIdName("Image")
        End If
    End Sub

    ''' <summary>
    ''' Finds the first occurrence of proptxt in opentag and returns the text between the quote that
    ''' follows it and the next matching quote. It returns an empty string when the name is absent
    ''' or the value is unquoted.
    ''' </summary>
    Public Function PropertyString(ByVal proptxt As String) As String
        Dim propvalue As String = String.Empty
        Dim ps As Integer = opentag.IndexOf(proptxt)
        If (ps > 0) Then
            ' Converts the 0-based IndexOf result to Mid's 1-based position of the first value
            ' character. For "<img alt='x'>", "alt=" is at 5, so valueStart = 11, position 10
            ' holds the quote and the value is "x".
            Dim valueStart As Integer = ps + proptxt.Length + 2
            Try
                If (Mid(opentag, valueStart - 1, 1) = "'") Then
                    ' The search starts at the first value character. For "<img alt='x'>", IndexOf
                    ' finds the closing quote at 11, so leng is 12 - 11 = 1 and the result is "x".
                    ' An empty value '' gives leng 0 and "".
                    Dim endind As Integer = opentag.IndexOf("'", valueStart - 1)
                    Dim leng As Integer = (endind + 1) - valueStart
                    propvalue = Mid(opentag, valueStart, leng)
                ElseIf (Mid(opentag, valueStart - 1, 1) = """") Then
                    ' A value with no closing double quote gives IndexOf -1. The length then
                    ' goes negative, Mid raises, and the Catch returns an empty string.
                    Dim endind As Integer = opentag.IndexOf("""", valueStart - 1)
                    Dim leng As Integer = (endind + 1) - valueStart
                    propvalue = Mid(opentag, valueStart, leng)
                End If

            Catch ex As Exception
                propvalue = ""
            End Try

        End If
        Return propvalue
    End Function

    ''' <summary>
    ''' Keeps each token whose lower-cased name is in listattrname, as the original text and in the
    ''' original order. It returns Nothing when nothing matches, which Button1 checks before
    ''' appending.
    ''' </summary>
    Function GetOtherAttr(ByVal attr As String()) As String()
        Dim listattr As String() = Nothing
        Dim listattrname As String() = {"onclick", "onmouseover", "onmouseout", "onmousedown", "onmouseup", "title"}
        Dim cnt As Integer = 0

        For j = 0 To attr.Length - 1
            Dim attrsplt As String() = attr(j).Split("="c)
            For i = 0 To UBound(listattrname)
                If (listattrname(i) = LCase(attrsplt(0))) Then
                    ' The array grows by one for each match.
                    ReDim Preserve listattr(cnt)
                    listattr(cnt) = attr(j)
                    cnt = cnt + 1
                    Exit For
                End If

            Next
        Next
        Return listattr
    End Function
    ''' <summary>
    ''' The setter ignores an empty value or one not starting "&lt;img", leaving edit mode off and
    ''' imgTag unchanged.
    ''' </summary>
    Public Property Picture() As String
        Get
            Return imgTag
        End Get
        Set(ByVal value As String)
            If (value.Length > 0 AndAlso value.StartsWith("<img")) Then
                imgTag = value
                IsImgTag = True
            End If
        End Set
    End Property
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Edit mode: rebuilds the tag from the fields plus otherAttr. Attributes with neither a
        ' field nor an entry in GetOtherAttr's list are dropped.
        If (opentag.Length > 0 And opentag.StartsWith("<img")) Then


            ' The single Nothing element tells SetTagProperty the list is still empty.
            Dim prop(0) As String
            If (ImageID.Text.Length > 0) Then
                prop = SetTagProperty(prop, "id", ImageID.Text)
            End If
            If (iname.Text.Length > 0) Then
                prop = SetTagProperty(prop, "name", iname.Text)
            End If
            ' Double quotes in src and alt become &quot; so they cannot close the attribute early;
            ' the other fields go in as typed.
            prop = SetTagProperty(prop, "src", ImageUrl.Text.Replace("""", "&quot;"))
            prop = SetTagProperty(prop, "alt", ImageAlt.Text.Replace("""", "&quot;"))
            If (imagewidth.Text.Length > 0) Then
                prop = SetTagProperty(prop, "width", imagewidth.Text)
            End If
            If (imageheight.Text.Length > 0) Then
                prop = SetTagProperty(prop, "height", imageheight.Text)
            End If
            If (imageborder.Text.Length > 0) Then
                prop = SetTagProperty(prop, "border", imageborder.Text)
            End If
            If (imgclass.Text.Length > 0) Then
                prop = SetTagProperty(prop, " class", imgclass.Text)
            End If
            If (Style.Text.Length > 0) Then
                prop = SetTagProperty(prop, " style", Style.Text)
            End If


            Dim currentstr As String = "<img"
            For j = 0 To UBound(prop)
                currentstr += " " + prop(j)
            Next
            If (Not otherAttr Is Nothing) Then
                For k = 0 To UBound(otherAttr)
                    currentstr += " " + otherAttr(k)
                Next
            End If
            ' The rebuilt tag is always self-closing.
            currentstr += "/>"
            imgTag = currentstr
        Else
            Dim strretval As String = "<img"
            If (ImageID.Text.Length > 0) Then
                strretval += " id=" + """" + ImageID.Text + """" + " "
            End If
            If (iname.Text.Length > 0) Then
                strretval += " name=" + """" + iname.Text + """" + " "
            End If
            strretval += " src=" + """" + ImageUrl.Text.Replace("""", "&quot;") + """"
            strretval += " alt=" + """" + ImageAlt.Text.Replace("""", "&quot;") + """"
            If (imagewidth.Text.Length > 0) Then
                strretval += " width=" + """" + imagewidth.Text + """"
            End If
            If (imageheight.Text.Length > 0) Then
                strretval += " height=" + """" + imageheight.Text + """"
            End If
            If (imageborder.Text.Length > 0) Then
                strretval += " border=" + """" + imageborder.Text + """"
            End If
            If (imgclass.Text.Length > 0) Then
                strretval += " class=" + """" + imgclass.Text + """" + " "
            End If
            If (Style.Text.Length > 0) Then
                strretval += " style=" + """" + Style.Text + """" + " "
            End If

            strretval += "/>"
            imgTag = strretval
        End If
        ' OK tells the caller to read the new tag through Picture.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Replaces the entry whose text before its first "=" equals pname, or appends a new one. It
    ''' returns the array, which ReDim may have reallocated, so callers must keep the return value.
    ''' Adding "src" and "b" to {id="a"} gives {id="a", src="b"}.
    ''' </summary>
    Public Function SetTagProperty(ByVal stp As String(), ByVal pname As String, ByVal nvalue As String) As String()
        Dim isexist As Boolean = False
        If (Not stp(0) Is Nothing) Then
            For k = 0 To UBound(stp)
                Dim pair As String() = stp(k).Split("="c)
                If (pair(0) = pname) Then
                    ' A replaced entry starts with a space; an appended one does not.
                    stp(k) = " " + pname + "=""" + nvalue + """"
                    isexist = True
                    Exit For
                End If
            Next
            If (isexist = False) Then
                ReDim Preserve stp(UBound(stp) + 1)
                stp.SetValue(pname + "=""" + nvalue + """", UBound(stp))
            End If
        Else
            ' Reached only while the list is empty, so the first pair becomes the only element.
            ReDim stp(0)
            stp.SetValue(pname + "=""" + nvalue + """", UBound(stp))
        End If
        Return stp
    End Function


    Private Sub imageborder_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles imageborder.Validating
        ' IsNumeric also accepts values such as "1.5" or "-2".
        If (imageborder.Text.Length > 0 AndAlso Not IsNumeric(imageborder.Text)) Then
            ' Keeps focus in the border box until it is empty or numeric; Cancel skips this check.
            e.Cancel = True
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' imgTag is left untouched, so Picture still returns the tag that was passed in.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' Only OK copies BannerHTML's SelectedImage into the URL box and refreshes the preview.
        If (BannerHTML.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ImageUrl.Text = BannerHTML.SelectedImage
            PictureBox1.ImageLocation = ImageUrl.Text
        End If
    End Sub

    Private Sub btnStyle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStyle.Click
        Dim sd As New StyleDialog
        ' The style dialog opens with the current style text, and only OK writes its result back.
        sd.StyleString = Style.Text
        If (sd.ShowDialog = Windows.Forms.DialogResult.OK) Then
            Style.Text = sd.StyleString
        End If
    End Sub

    Private Sub ImageUrl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImageUrl.LostFocus
        ' Refreshes the preview after the URL is typed by hand; ImageLocation accepts a file path
        ' or a URL.
        PictureBox1.ImageLocation = ImageUrl.Text
    End Sub
End Class
