' Builds ASP.NET web controls in code for pages to add to their control trees: literals and labels
' carrying raw HTML, form inputs, table parts, and list controls filled from data. The list
' builders pass a table, field list and filter to XMLDB.ReadfromDB, load the returned XML, count
' rows by the key element and read each row's value and text through libXMLFunctions. Row helpers
' compose the smaller factories; addHR, for example, joins AddRow, AddCell and TEXT. Nothing is
' held between calls.
Imports System.Web
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports System.Xml

Public Class libHTML

    Public Shared Function LI() As Literal
        Dim myLiteral As New Literal()
        myLiteral.Text = "<LI>"
        Return myLiteral
    End Function

    ''' <summary>
    ''' Repeats "&lt;BR&gt;" lLength times, so 3 gives "&lt;BR&gt;&lt;BR&gt;&lt;BR&gt;"; zero or a
    ''' negative length leaves the loop unrun and the text empty.
    ''' </summary>
    Public Shared Function BR(Optional ByVal lLength As Long = 1) As Literal
        Dim myLiteral As New Literal()
        Dim i As Long
        For i = 1 To lLength
            myLiteral.Text = myLiteral.Text + "<BR>"
        Next
        Return myLiteral
    End Function

    ''' <summary>
    ''' Same pattern with "&amp;nbsp;": the default 1 yields one non-breaking space and 4 yields
    ''' four.
    ''' </summary>
    Public Shared Function SPACE(Optional ByVal lLength As Long = 1) As Literal
        Dim myLiteral As New Literal()
        Dim i As Long
        For i = 1 To lLength
            myLiteral.Text = myLiteral.Text + "&nbsp;"
        Next
        Return myLiteral
    End Function

    ''' <summary>
    ''' A Label writes its Text without encoding, so markup in sText renders as HTML; AddBlankCell
    ''' and addHR depend on this to emit "&amp;nbsp;" and an hr tag.
    ''' </summary>
    Public Shared Function TEXT(ByVal sText As String, Optional ByVal bBold As Boolean = False) As Label
        Dim myLabel As New Label()
        myLabel.Font.Bold = bBold
        myLabel.Text = sText

        Return myLabel
    End Function

    ''' <summary>
    ''' Checked is the posted form string: only "on", the value a browser posts for a ticked
    ''' checkbox, checks the box, and any other value, including an empty string, leaves it
    ''' unchecked.
    ''' </summary>
    Shared Function addCheckBox(ByVal ID As String, ByVal Text As String, ByVal Checked As String, Optional ByVal AutoPostBack As Boolean = False) As CheckBox
        Dim a As New CheckBox
        a.ID = ID

        If Checked = "on" Then
            a.Checked = True
        Else
            a.Checked = False
        End If

        a.Text = Text
        a.AutoPostBack = AutoPostBack

        Return a
    End Function

    ''' <summary>
    ''' QuestionID is appended as a number, so 42 gives the filter "QuestionID =42". When the result
    ''' holds a QuestionID element in any letter case, the first QuestionXML element's text is
    ''' returned; otherwise the return variable is never assigned and Nothing comes back.
    ''' </summary>
    Public Shared Function getQuestionXML(ByVal QuestionID As Long) As String
        Dim sXML As String = XMLDB.ReadfromDB("TblQuestions", "", "QuestionID =" & QuestionID, "", False, "", "", "", 1, "")
        If libXMLFunctions.getNodeCount(sXML, "QuestionID") > 0 Then
            getQuestionXML = libXMLFunctions.getTxtfromXML(sXML, "QuestionXML")
        End If
        Return getQuestionXML
    End Function

    Shared Function addLiteral(ByVal id As String, ByVal text As String) As Literal
        Dim l As New Literal
        l.ID = id
        l.Text = text
        Return l
    End Function

    ''' <summary>
    ''' Fields are joined as keyval, value and text, so "ID", "Code", "Name" gives "ID,Code, Name".
    ''' A non-empty Where gains " AND " before the deletion filter, and the enum concatenates as its
    ''' number: "Active=1" becomes "Active=1 AND  Deleted =0", and an empty Where becomes " Deleted
    ''' =0".
    ''' </summary>
    Public Shared Function addDropDownList(ByVal id As String, ByVal selectedValue As String, ByVal AutoPostBack As Boolean, ByVal firstRow As String, ByVal keyval As String, ByVal text As String, ByVal value As String, ByVal Table As String, ByVal Where As String) As DropDownList
        Dim myDropDownList As New DropDownList
        Dim sFields As String
        Dim oRow As XmlNode
        Dim xmlEdit As New XmlDocument
        Dim sText, sValue, xmlstr As String
        Dim i, iFound As Long
        Dim counter As Long
        Dim tmpstr(4) As String

        tmpstr(0) = keyval
        tmpstr(1) = ","
        tmpstr(2) = value
        tmpstr(3) = ", "
        tmpstr(4) = text
        sFields = Join(tmpstr, "")

        If Where <> "" Then
            Where = Where & " AND "
        End If
        Where = Where & " Deleted =" & libEnum.CMSBoolean.False
        xmlstr = XMLDB.ReadfromDB(Table, sFields, Where, text, False, iFound, "", "", "", 1, "")
        xmlEdit.LoadXml(xmlstr)

        myDropDownList.ID = id
        myDropDownList.Items.Clear()
        ' The firstRow caption always sits first, with the value "NONE", ahead of the data rows.
        myDropDownList.Items.Add(New ListItem(firstRow, "NONE"))
        myDropDownList.AutoPostBack = AutoPostBack
        ' The loop count is the number of keyval elements anywhere in the result, while each row
        ' is taken by position under the first node, so the result must hold one row element per
        ' key, each with one keyval child.
        counter = libXMLFunctions.getNodeCount(xmlstr, keyval)
        For i = 1 To counter
            oRow = libXMLFunctions.GetNodeFromXMLDoc(xmlEdit, i - 1)
            sValue = libXMLFunctions.GetTxtFromXMLNode(oRow, value)
            sText = libXMLFunctions.GetTxtFromXMLNode(oRow, text)
            myDropDownList.Items.Add(New ListItem(sText, sValue))
        Next

        myDropDownList.CssClass = "dropdown_mid"
        ' Matched against item values, so passing "NONE" selects the firstRow entry.
        myDropDownList.SelectedValue = selectedValue

        Return myDropDownList
    End Function

    ''' <summary>
    ''' Same query and layout as addDropDownList, but with multiple selection. selectedValues is
    ''' pipe-separated: "3|7" selects the rows whose value is exactly "3" or "7". The "NONE" entry
    ''' is added outside the loop, so it is never preselected.
    ''' </summary>
    Public Shared Function addListBox(ByVal id As String, ByVal selectedValues As String, ByVal AutoPostBack As Boolean, ByVal firstRow As String, ByVal keyval As String, ByVal text As String, ByVal value As String, ByVal Table As String, ByVal Where As String) As ListBox
        Dim myListBox As New ListBox
        Dim sFields As String
        Dim oRow As XmlNode
        Dim xmlEdit As New XmlDocument
        Dim sText, sValue, xmlstr As String
        Dim i, iFound As Long
        Dim counter As Long
        Dim tmpstr(4) As String
        Dim selectarr() As String

        tmpstr(0) = keyval
        tmpstr(1) = ","
        tmpstr(2) = value
        tmpstr(3) = ", "
        tmpstr(4) = text
        sFields = Join(tmpstr, "")

        If Where <> "" Then
            Where = Where & " AND "
        End If
        Where = Where & " Deleted =" & libEnum.CMSBoolean.False
        xmlstr = XMLDB.ReadfromDB(Table, sFields, Where, text, False, iFound, "", "", "", 1, "")
        xmlEdit.LoadXml(xmlstr)

        myListBox.ID = id
        myListBox.Items.Clear()
        myListBox.Items.Add(New ListItem(firstRow, "NONE"))
        myListBox.AutoPostBack = AutoPostBack
        myListBox.SelectionMode = ListSelectionMode.Multiple
        ' selectarr is assigned only for a non-empty string, which is why the loop repeats this
        ' check before Array.IndexOf; without it IndexOf would receive Nothing.
        If selectedValues <> "" Then
            selectarr = Split(selectedValues, "|")
        End If
        counter = libXMLFunctions.getNodeCount(xmlstr, keyval)
        For i = 1 To counter
            oRow = libXMLFunctions.GetNodeFromXMLDoc(xmlEdit, i - 1)
            sValue = libXMLFunctions.GetTxtFromXMLNode(oRow, value)
            sText = libXMLFunctions.GetTxtFromXMLNode(oRow, text)
            myListBox.Items.Add(New ListItem(sText, sValue))
            If selectedValues <> "" Then
                If Array.IndexOf(selectarr, sValue) > -1 Then
                    myListBox.Items(myListBox.Items.Count - 1).Selected = True
                End If
            End If

        Next

        myListBox.CssClass = "dropdown_mid"

        Return myListBox
    End Function


    Public Shared Function AddTable() As Table
        Dim t As New Table
        t.Width = Unit.Percentage(100)
        t.CellPadding = 1
        t.CellSpacing = 1

        Return t
    End Function

    Public Shared Function AddRow() As TableRow
        Return New TableRow()
    End Function

    ''' <summary>
    ''' A CssClass of "0" hides the box; the class is still set to "0" before Visible is cleared.
    ''' </summary>
    Shared Function AddTextBox(ByVal ID As String, ByVal Text As String, Optional ByVal CssClass As String = "formelementsmed") As TextBox
        Dim myTextBox As New TextBox()
        myTextBox.ID = ID
        myTextBox.Wrap = True
        myTextBox.CssClass = CssClass
        myTextBox.Text = Text

        If CssClass = "0" Then
            myTextBox.Visible = False
        End If

        Return myTextBox
    End Function

    ''' <summary>
    ''' strColor goes through Color.FromName and takes a known color name such as "Red". Bold adds
    ''' Font.Bold on top of strClass, which is set either way.
    ''' </summary>
    Shared Function AddLabel(ByVal ID As String, ByVal Text As String, ByVal strClass As String, ByVal blnBold As Boolean, Optional ByVal strColor As String = "Black") As Label
        Dim myColor As System.Drawing.Color = System.Drawing.Color.FromName(strColor)
        Dim myLabel = New Label
        myLabel.ID = ID
        myLabel.Text = Text
        myLabel.ForeColor = myColor

        If blnBold = True Then
            myLabel.CssClass = strClass
            myLabel.Font.Bold = True
        Else
            myLabel.CssClass = strClass
        End If

        Return myLabel
    End Function

    ''' <summary>
    ''' Bold is expressed through the class name, so strClass "nav" becomes "nav_bold" rather than
    ''' changing the font. A non-empty strImageURL makes the link render as that image, with Text as
    ''' its alternate text.
    ''' </summary>
    Shared Function AddHyperLink(ByVal ID As String, ByVal Text As String, ByVal blnBold As Boolean, ByVal strClass As String, ByVal strHref As String, Optional ByVal strLinkTarget As String = "_self", Optional ByVal strImageURL As String = "") As HyperLink
        Dim myHyperLink = New HyperLink

        myHyperLink.ID = ID
        myHyperLink.Text = Text
        myHyperLink.NavigateUrl = strHref
        myHyperLink.ImageUrl = strImageURL
        myHyperLink.Target = strLinkTarget

        If blnBold = True Then
            myHyperLink.CssClass = strClass & "_bold"
        Else
            myHyperLink.CssClass = strClass
        End If

        Return myHyperLink
    End Function

    ''' <summary>
    ''' Centered and borderless, holding a non-breaking space so the empty cell still renders.
    ''' </summary>
    Public Shared Function AddBlankCell() As TableCell
        Dim cell As New TableCell
        cell.HorizontalAlign = HorizontalAlign.Center
        cell.BorderStyle = BorderStyle.None

        cell.Controls.Add(libHTML.TEXT("&nbsp;"))

        Return cell
    End Function

    ' A blank row to insert between groups
    Public Shared Function addBlankRow() As TableRow
        ' Holds one cell with no column span, so in a wider table it covers only the first column.
        Dim row As TableRow = libHTML.AddRow()
        Dim cell As TableCell = libHTML.AddBlankCell()
        row.Controls.Add(cell)
        Return row
    End Function
    Public Shared Function addHR(ByVal Colspan As Long, Optional ByVal width As Long = 100, Optional ByVal size As Long = 10, Optional ByVal strCss As String = "") As TableRow
        ' Attribute values are unquoted, so the defaults with no class give "<hr width=100%
        ' size=10 class=>". TEXT places the tag so it renders as HTML inside a cell spanning
        ' Colspan columns.
        Dim sHr = "<hr width=" + CStr(width) + "% size=" + CStr(size) + " class=" + strCss + ">"
        Dim row As TableRow = libHTML.AddRow()
        Dim cell As TableCell = libHTML.AddCell(Colspan)
        cell.Controls.Add(libHTML.TEXT(sHr))
        row.Controls.Add(cell)
        Return row
    End Function

    'Row with only a text.
    Public Shared Function AddFullRow_Selvovik(ByVal Colspan As Long, ByVal strText As String, Optional ByVal width As Long = 100, Optional ByVal size As Long = 10) As TableRow

        ' strText goes through TEXT, so it may carry markup, and sits in one cell spanning Colspan
        ' columns.
        Dim row As TableRow = libHTML.AddRow()
        Dim cell As TableCell = libHTML.AddCell(Colspan)
        cell.Controls.Add(libHTML.TEXT(strText))
        row.Controls.Add(cell)

        Return row
    End Function

    ''' <summary>
    ''' oTable is ByRef, so a table created here is also assigned back to the caller's variable.
    ''' intBorder converts to a BorderStyle member, not a width: 4 gives Solid and 0 gives NotSet.
    ''' </summary>
    Public Shared Function AddTable_Selvovik(ByVal intBorder As Integer, Optional ByRef oTable As Table = Nothing) As Table
        If oTable Is Nothing Then oTable = New Table() ' If no table is specified, create a new table
        oTable.BorderStyle = intBorder
        oTable.Width = Unit.Percentage(100)
        oTable.CellPadding = 1
        oTable.CellSpacing = 1
        Return oTable
    End Function

    ''' <summary>
    ''' Left-aligned, borderless and non-wrapping; both spans default to one.
    ''' </summary>
    Public Shared Function AddHeaderCell(Optional ByVal Colspan As Integer = 1, Optional ByVal RowSpan As Integer = 1) As TableHeaderCell
        Dim oHeadercell As New TableHeaderCell()
        oHeadercell.HorizontalAlign = HorizontalAlign.Left
        oHeadercell.BorderStyle = BorderStyle.None
        oHeadercell.ColumnSpan = Colspan
        oHeadercell.RowSpan = RowSpan
        oHeadercell.Wrap = False
        Return oHeadercell
    End Function

    Public Shared Function AddCell(Optional ByVal Colspan As Integer = 1, Optional ByVal RowSpan As Integer = 1) As TableCell
        Dim cell As New TableCell
        cell.ColumnSpan = Colspan
        cell.RowSpan = RowSpan
        Return cell
    End Function

    ''' <summary>
    ''' onClickFunction is written verbatim as the client-side onclick attribute, so it runs in the
    ''' browser before the button posts back.
    ''' </summary>
    Shared Function AddImageButton(ByVal ID As String, ByVal AlternateText As String, ByVal ImageUrl As String, ByVal onClickFunction As String) As ImageButton
        Dim b As New ImageButton
        b.ID = ID
        b.ImageUrl = ImageUrl
        b.BorderStyle = BorderStyle.None
        b.Attributes.Add("OnClick", onClickFunction)
        b.AlternateText = AlternateText
        Return b
    End Function

    ''' <summary>
    ''' Uses the same "on" rule as addCheckBox. No GroupName is set, so buttons from separate calls
    ''' are not mutually exclusive.
    ''' </summary>
    Shared Function AddRadio(ByVal ID As String, ByVal Text As String, ByVal Checked As String) As RadioButton
        Dim a As New RadioButton
        a.ID = ID
        a.Text = Text

        If Checked = "on" Then
            a.Checked = True
        Else
            a.Checked = False
        End If

        Return a
    End Function

    ''' <summary>
    ''' Each item's text and value are the strings "True" and "False", and neither starts selected.
    ''' </summary>
    Shared Function AddTrueFalse(ByVal ID As String) As RadioButtonList
        Dim a As New RadioButtonList
        a.ID = ID
        a.CssClass = "general"
        a.Items.Add("True")
        a.Items.Add("False")
        Return a
    End Function

    Shared Function AddButton(ByVal ID As String, ByVal Text As String) As Button
        Dim a As New Button
        a.ID = ID
        a.Text = Text
        a.CssClass = "generalbutton"
        Return a
    End Function

End Class
