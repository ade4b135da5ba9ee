Imports System.Xml
Imports Xunit
Imports libMain.libXMLFunctions

' libXMLFunctions' XML helpers.
Public Class XMLFunctionsTests

    <Fact>
    Sub puttxtinxml_AddsAnElement_ThenSetsItWhateverTheCase()
        ' Starting from empty text, two tbl levels wrap the field; a second call naming NAME in
        ' another case replaces the existing element's text and escapes the ampersand.
        Dim x As String = puttxtinxml("", "Name", "x")
        Assert.Equal("<tbl><tbl><Name>x</Name></tbl></tbl>", x)
        Assert.Equal("<tbl><tbl><Name>y &amp; z</Name></tbl></tbl>", puttxtinxml(x, "NAME", "y & z"))
    End Sub

    <Fact>
    Sub getNodeCount_AndGetTxtfromXML_FindElementsAtAnyDepth()
        Dim x As String = "<r><a><ID>1</ID></a><a><id>2</id></a></r>"
        ' The lower-case id counts too, so names match without regard to case, at any depth.
        Assert.Equal(2, getNodeCount(x, "Id"))
        ' Positions count from 1, with 0 also giving the first; a position past the last match
        ' gives empty text.
        Assert.Equal("2", getTxtfromXML(x, "ID", 2))
        Assert.Equal("1", getTxtfromXML(x, "ID", 0))
        Assert.Equal("", getTxtfromXML(x, "ID", 3))
    End Sub

    <Fact>
    Sub GetNodeFromXMLDoc_AndGetTxtFromXMLNode_ReadARow()
        Dim doc As New XmlDocument()
        doc.LoadXml("<t><row><Code>R</Code></row><row><Code>G</Code></row></t>")
        ' Rows count from 0 here, so 1 is the second row and 2 gives Nothing.
        Dim node As XmlNode = GetNodeFromXMLDoc(doc, 1)
        Assert.Equal("G", GetTxtFromXMLNode(node, "code"))
        Assert.Equal("", GetTxtFromXMLNode(node, "Name"))
        Assert.Null(GetNodeFromXMLDoc(doc, 2))
        Assert.Equal("", GetTxtFromXMLNode(Nothing, "Code"))
    End Sub

    <Fact>
    Sub InsertIntoXML_StringOverloads()
        ' Empty XML gets an xml root; plain text becomes the parent's text and markup becomes a
        ' child; a parent that is not found is created under the root.
        Assert.Equal("<xml><a /></xml>", InsertIntoXML("", "", "<a/>"))
        Assert.Equal("<r><p><Title>a &amp; b</Title></p></r>", InsertIntoXML("<r><p/></r>", "p", "Title", "a & b"))
        Assert.Equal("<r><p>text</p></r>", InsertIntoXML("<r><p/></r>", "p", "text"))
        Assert.Equal("<r><p /><q><b /></q></r>", InsertIntoXML("<r><p/></r>", "q", "<b/>"))
        Assert.Equal("<r><p><Title /></p></r>", InsertIntoXML("<r><p/></r>", "p", "Title", CStr(Nothing)))
    End Sub

    <Fact>
    Sub InsertIntoXML_DocumentOverloads_PickTheParentByPosition()
        Dim doc As New XmlDocument()
        doc.LoadXml("<r><p/><p/></r>")
        ' The position counts from 0; 5 is past both p elements and falls back to the first.
        InsertIntoXML(doc, "p", "c", "1", 1)
        InsertIntoXML(doc, "p", "d", "<e/>", 5)
        Assert.Equal("<r><p><d><e /></d></p><p><c>1</c></p></r>", doc.OuterXml)
        Dim empty As XmlDocument = Nothing
        Assert.Equal("<root><x>2</x></root>", InsertIntoXML(empty, "root", "<x>2</x>").OuterXml)
        Assert.Equal("<r><p /><p /></r>", InsertIntoXML(New XmlDocument() With {.InnerXml = "<r><p/><p/></r>"}, "p", "").OuterXml)
    End Sub

    <Fact>
    Sub WriteToFile_WritesTheDataAndALineBreak()
        Dim f As String = IO.Path.GetTempFileName()
        WriteToFile("old", f)
        ' The second write replaces the first rather than appending.
        WriteToFile("<a/>", f)
        Assert.Equal("<a/>" & Environment.NewLine, IO.File.ReadAllText(f))
    End Sub
End Class
