''' <summary>
''' Lets the user edit the attributes of an existing HTML table's opening tag, or build a new
''' table's markup. On load, a complete "&lt;table…&lt;/table&gt;" in mTable is parsed into the
''' fields and the row/column panel is hidden; any other input shows that panel with a generated id
''' and a width of 100%. The load step sets opentag, _StyleString and tblAttr, and the OK handler
''' reads them. On OK it either rebuilds the opening tag and swaps it into mTable, or replaces
''' mTable with generated table markup. Callers read mTable after an OK result.
''' </summary>
Public Class TableDialog
    Private opentag As String = String.Empty
    Private TagProperty() As String
    Private PropString As String = String.Empty
    Private _StyleString As String
    Private tblAttr() As String
    Private _mTable As String = String.Empty
    Public Sub New(ByVal tagname As String)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _mTable = tagname
    End Sub

    Private Sub TableDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "<table> property"
        Dim classStyle As String()
        classStyle = mailallclients.GetCssClass
        Dim Iloop As Integer = 1
        ' Index 0 of the class list is skipped. Only the first "." is removed, so ".head" becomes
        ' "head".
        For Iloop = 1 To UBound(classStyle)
            tgclass.Items.Add(Replace(classStyle(Iloop), ".", "", 1, 1))
        Next
        If _mTable.StartsWith("<table") And _mTable.EndsWith("</table>") Then
            SplitContainer1.Panel1Collapsed = True
            Me.Height = 204
            Dim p As Integer

            ' p is one past the 0-based index of the first ">", and Mid is 1-based, so opentag
            ' runs through that ">". For "<table id='a'>x", ">" is at index 13, so p = 14 and Mid
            ' returns the 14-character opening tag.
            p = _mTable.IndexOf(">") + 1
            opentag = Mid(_mTable, 1, p)

            Dim stylepos As Integer = opentag.IndexOf("style='")
            If stylepos > -1 Then
                ' The value starts at 0-based stylepos + 7, which is 1-based stylepos + 8, and
                ' ends before the next quote. For "<table style='a:b'>", stylepos = 7, the closing
                ' quote is at 17 and the length is 3, so the value is "a:b".
                _StyleString = Mid(opentag, stylepos + 8, opentag.IndexOf("'", stylepos + 7) - (stylepos + 7))
            Else
                ' The double-quoted form is tried only when no single-quoted style was found.
                stylepos = opentag.IndexOf("style=""")
                If stylepos > -1 Then
                    _StyleString = Mid(opentag, stylepos + 8, opentag.IndexOf("""", stylepos + 7) - (stylepos + 7))
                End If
            End If
            Dim iPos As Integer
            iPos = opentag.IndexOf(" ")
            If iPos > 0 Then
                ' Mid starts at the first space itself, and the Trim below removes it.
                PropString = Mid(opentag, iPos + 1)
                PropString = PropString.Replace(">", "")
                ' The style value is blanked so that spaces inside it don't split tokens. The
                ' style field is filled from _StyleString instead.
                PropString = PropString.Replace("style=""" & _StyleString & """", "style=""""").Replace("style='" & _StyleString & "'", "style=''")
                PropString = PropString.Trim(" "c)
                Dim sObj As String()
                ' Tokens are split at spaces outside quotes; a token without an "=" has an empty
                ' value.
                sObj = mailallclients.SplitAttributes(PropString)
                Dim iObj As Integer
                For iObj = 0 To sObj.Length - 1
                    Dim pair As String()
                    ' Only the text between the first and second "=" is used as the value, so a
                    ' value that itself holds "=" is cut short.
                    pair = sObj(iObj).Split("="c)
                    Dim ObjValue As String = If(pair.Length > 1, pair(1), "").Replace("'", "")
                    ObjValue = ObjValue.Replace("""", "")
                    ' Names are matched case-sensitively after trimming. Unmatched names are
                    ' ignored here, though GetTblAttr may still keep them.
                    Select Case Trim(pair(0))
                        Case Is = "id"
                            FormID.Text = ObjValue
                        Case Is = "class"
                            ' The class is written into the combo box's edit text, so it need not
                            ' be one of the listed classes.
                            tgclass.SelectedText = ObjValue
                        Case Is = "cellpadding"
                            cellpad.Text = ObjValue
                        Case Is = "cellspacing"
                            cellspace.Text = ObjValue
                        Case Is = "width"
                            tbwidth.Text = ObjValue
                        Case Is = "height"
                            tbheight.Text = ObjValue
                        Case Is = "border"
                            tbborder.Text = ObjValue
                        Case Is = "bgcolor"
                            tgbgcolor.Text = ObjValue
                        Case Is = "style"
                            tbStyle.Text = _StyleString
                    End Select
                Next
                ' Event handlers and title are kept aside so that OK can append them unchanged.
                tblAttr = GetTblAttr(sObj)
            End If
        Else
            SplitContainer1.Panel1Collapsed = False
            Me.Height = 244
            FormID.Text = mailallclients.GetIdName("Table")
            tbwidth.Text = "100%"
        End If

    End Sub
    ''' <summary>
    ''' Keeps, in order, the tokens whose lower-cased name before the first "=" is one of the six
    ''' listed names. It returns Nothing when none match, which Button1_Click checks. Unlike the
    ''' load loop, the name is not trimmed here.
    ''' </summary>
    Public Function GetTblAttr(ByVal attr As String()) As String()
        Dim kept() As String = Nothing
        Dim names() As String = New String() {"onclick", "onmouseover", "onmouseout", "onmousedown", "onmouseup", "title"}
        Dim count As Integer
        count = 0
        Dim i As Integer
        For i = 0 To attr.Length - 1
            Dim pair As String()
            pair = attr(i).Split("="c)
            Dim j As Integer
            For j = 0 To UBound(names)
                If names(j) = LCase(pair(0)) Then
                    ReDim Preserve kept(count)
                    kept(count) = attr(i)
                    count += 1
                    Exit For
                End If
            Next
        Next
        Return kept
    End Function
    Public Property mTable As String
        Get
            Return _mTable
        End Get
        Set(ByVal value As String)
            _mTable = value
        End Set
    End Property
    ''' <summary>
    ''' If an entry named pname exists, it is rewritten with a leading space; otherwise a new entry
    ''' is appended without one. A Nothing first slot marks an empty list, which is reset to a
    ''' single element before the entry is stored.
    ''' </summary>
    Public Function SetTagProperty(ByVal stp As String(), ByVal pname As String, ByVal nvalue As String) As String()
        Dim bDidExist As Boolean = False
        If Not stp(0) Is Nothing Then
            Dim iAttr As Integer
            For iAttr = 0 To UBound(stp)
                Dim pair As String() = stp(iAttr).Split("="c)
                If pair(0) = pname Then
                    stp(iAttr) = " " & pname & "=""" & nvalue & """"
                    bDidExist = True
                    Exit For
                End If
            Next
            If bDidExist = False Then
                ReDim Preserve stp(UBound(stp) + 1)
                stp.SetValue(pname & "=""" & nvalue & """", UBound(stp))
            End If
        Else
            ReDim stp(0)
            stp.SetValue(pname & "=""" & nvalue & """", UBound(stp))
        End If
        Return stp
    End Function
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' opentag is non-empty only after load parsed an existing table, so this branch edits that
        ' table and the other builds a new one.
        If opentag.Length > 0 And opentag.StartsWith("<table") Then
            ' The single Nothing slot lets the first SetTagProperty call fill slot 0. If every
            ' field is empty, it stays Nothing and adds only a space to the tag.
            Dim sObj(0) As String
            If FormID.Text.Length > 0 Then
                sObj = SetTagProperty(sObj, "id", FormID.Text)

            End If
            If tgclass.Text.Length > 0 Then
                sObj = SetTagProperty(sObj, "class", tgclass.Text)
            End If
            If cellpad.Text.Length > 0 Then
                sObj = SetTagProperty(sObj, "cellpadding", cellpad.Text)
            End If
            If cellspace.Text.Length > 0 Then
                sObj = SetTagProperty(sObj, "cellspacing", cellspace.Text)
            End If
            If tbwidth.Text.Length > 0 Then
                sObj = SetTagProperty(sObj, "width", tbwidth.Text)
            End If
            If tbheight.Text.Length > 0 Then
                sObj = SetTagProperty(sObj, "height", tbheight.Text)
            End If
            If tbborder.Text.Length > 0 Then
                sObj = SetTagProperty(sObj, "border", tbborder.Text)
            End If
            If tgbgcolor.Text.Length > 0 Then
                sObj = SetTagProperty(sObj, "bgcolor", tgbgcolor.Text)
            End If
            If tbStyle.Text.Length > 0 Then
                sObj = SetTagProperty(sObj, "style", tbStyle.Text)
            End If

            Dim newTag As String = "<table"
            Dim Iloop As Integer
            For Iloop = 0 To UBound(sObj)
                newTag = newTag & " " & sObj(Iloop)
            Next
            If tblAttr IsNot Nothing Then
                Dim iAttr As Integer
                For iAttr = 0 To UBound(tblAttr)

                    newTag &= " " & tblAttr(iAttr)
                Next
            End If
            newTag &= ">"
            ' Only the first occurrence is replaced. That is the leading opening tag, because load
            ' only parses text that starts with "<table".
            _mTable = Replace(_mTable, opentag, newTag, 1, 1)
            TagProperty = sObj
        Else
            ' A new table replaces mTable entirely rather than being inserted into it.
            _mTable = MakeTable()
        End If
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Public Function MakeTable() As String
        Dim newTag As String = "<table"
        Dim insertStart As Integer
        Dim tdStart As Integer
        ' Each attribute gets a space before and after it, so the tag may hold double spaces,
        ' which are harmless in HTML.
        If FormID.Text.Length > 0 Then newTag = newTag & " id=""" & FormID.Text & """ "
        If tgclass.Text.Length > 0 Then newTag = newTag & " class=""" & tgclass.Text & """ "

        If cellpad.Text.Length > 0 Then newTag &= " cellpadding=""" & cellpad.Text & """ "
        If cellspace.Text.Length > 0 Then newTag &= " cellspacing=""" & cellspace.Text & """ "
        If tbborder.Text.Length > 0 Then newTag &= " border=""" & tbborder.Text & """ "

        If tbwidth.Text.Length > 0 Then newTag &= " width=""" & tbwidth.Text & """ "
        If tbheight.Text.Length > 0 Then newTag &= " height=""" & tbheight.Text & """ "
        If tgbgcolor.Text.Length > 0 Then newTag &= " bgcolor=""" & tgbgcolor.Text & """ "
        If tbStyle.Text.Length > 0 Then newTag &= " style=""" & tbStyle.Text & """ "
        newTag &= ">" & vbCrLf

        ' The counters are the numeric part of the generated ids. For example, "Insert3" gives
        ' insertStart = 3.
        Dim insertId As String = mailallclients.GetIdName("Insert")
        Dim tdId As String = mailallclients.GetIdName("Td_")
        insertStart = CInt(insertId.Replace("Insert", ""))
        tdStart = CInt(tdId.Replace("Td_", ""))
        Dim irow As Decimal

        ' The Td_ and Insert numbers rise together across all rows. With 2 rows, 2 columns and
        ' both counters starting at 5, the cells are Td_5 to Td_8 holding [Insert5] to [Insert8].
        ' Row lines end in vbCr, while the opening tag ends in vbCrLf.
        For irow = 1 To tbrows.Value
            newTag &= "    <tr>" & vbCr
            Dim icol As Integer
            For icol = 1 To CInt(tbcolomns.Text)
                newTag &= "        <td id=""Td_" & tdStart & """>[Insert" & insertStart & "]</td>" & vbCr
                insertStart += 1
                tdStart += 1
            Next
            newTag &= "    </tr>" & vbCr
        Next
        newTag &= "</table>"

        Return newTag
    End Function
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancel leaves mTable as it was passed in.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnbgcolor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbgcolor.Click
        ColorDialog1.AllowFullOpen = True
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            Dim _color As String
            If ColorDialog1.Color.IsNamedColor Then
                _color = ColorDialog1.Color.Name
            Else
                ' For an unnamed color, Name is eight hex digits with alpha first. Dropping the
                ' first two gives RGB, so "ff1a2b3c" becomes "#1a2b3c".
                _color = "#" & Mid(ColorDialog1.Color.Name, 3)
            End If
            tgbgcolor.Text = _color
        End If

    End Sub
    Private Sub Style_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Style.Click
        Dim dlStyle As New StyleDialog
        ' The style text goes through StyleDialog and comes back only on OK, so a cancelled edit
        ' keeps the previous style.
        dlStyle.StyleString = tbStyle.Text
        If dlStyle.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbStyle.Text = dlStyle.StyleString
        End If


    End Sub
End Class
