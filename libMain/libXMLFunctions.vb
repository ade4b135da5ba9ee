' Reads and edits XML held as strings or XmlDocuments. Reads match element names regardless of
' ASCII letter case, through XPath built by CreateXSLUpper (any depth) or CreateXSLUpperForNode
' (direct children), and each string helper reparses its input on every call. The InsertIntoXML
' overloads turn strings into a document and a child (an element, text or nothing) and then meet
' in the Object overload, which finds or creates the parent by exact name and attaches the child.
Imports System.Xml
Imports System.Xml.XPath

Public Class libXMLFunctions
    ''' <summary>
    ''' Sets the text of the first element named lelement at any depth, replacing its content. When
    ''' none exists, the element is created under the root's first element child, which must exist.
    ''' An empty input starts from "&lt;tbl&gt;&lt;tbl&gt;&lt;/tbl&gt;&lt;/tbl&gt;", so ("", "Name",
    ''' "x") returns "&lt;tbl&gt;&lt;tbl&gt;&lt;Name&gt;x&lt;/Name&gt;&lt;/tbl&gt;&lt;/tbl&gt;".
    ''' </summary>
    Public Shared Function puttxtinxml(ByVal lxmlstr As String, ByVal lelement As String, ByVal lcontents As String) As String
        Dim lxsl As String

        Dim xmlnodelist1 As XmlNodeList

        Dim xmldoc1 As New XmlDocument

        If Trim(lxmlstr) = "" Then
            lxmlstr = "<tbl><tbl></tbl></tbl>"
        End If

        lxsl = CreateXSLUpper(lelement)

        xmldoc1.LoadXml(lxmlstr)

        xmlnodelist1 = xmldoc1.SelectNodes(lxsl)

        If xmlnodelist1.Count = 0 Then
            xmlnodelist1 = xmldoc1.SelectNodes("/*/*")
            Dim xmlelement1 As XmlElement
            xmlelement1 = xmldoc1.CreateElement(lelement)
            xmlnodelist1.Item(0).AppendChild(xmlelement1)
            xmlnodelist1 = xmldoc1.SelectNodes(lxsl)

        End If

        xmlnodelist1.Item(0).InnerText = lcontents
        puttxtinxml = xmldoc1.OuterXml

    End Function

    ''' <summary>
    ''' Counts matching elements at every depth, so nested elements of the same name count too.
    ''' </summary>
    Shared Function getNodeCount(ByVal lxmlstr As String, ByVal lElement As String) As Integer

        Dim lxsl As String

        Dim xmlnodelist1 As XmlNodeList
        Dim xmldoc1 As New XmlDocument

        xmldoc1.LoadXml(lxmlstr)
        lxsl = CreateXSLUpper(lElement)

        xmlnodelist1 = xmldoc1.SelectNodes(lxsl)

        Return xmlnodelist1.Count

    End Function

    ''' <summary>
    ''' lnumber is one-based and 0 is read as 1: with two Name elements, 2 returns the second one's
    ''' text and 3 returns an empty string.
    ''' </summary>
    Shared Function getTxtfromXML(ByVal lxmlstr As String, ByVal lElement As String, Optional ByVal lnumber As Integer = 1) As String
        Dim lxsl As String
        Dim xmlnodelist1 As XmlNodeList

        Dim xmldoc1 As New XmlDocument

        xmldoc1.LoadXml(lxmlstr)

        If lnumber = 0 Then
            lnumber = 1
        End If

        lxsl = CreateXSLUpper(lElement)

        xmlnodelist1 = xmldoc1.SelectNodes(lxsl)
        If xmlnodelist1.Count > lnumber - 1 Then
            getTxtfromXML = xmlnodelist1.Item(lnumber - 1).InnerText
        Else
            getTxtfromXML = ""
        End If

    End Function

    ''' <summary>
    ''' Returns the zero-based I-th child of the document's first child node, which must be the root
    ''' element for rows to be found. An index past the end gives Nothing, which GetTxtFromXMLNode
    ''' turns into an empty string.
    ''' </summary>
    Shared Function GetNodeFromXMLDoc(ByVal myDoc As XmlDocument, ByVal I As Integer) As XmlNode
        GetNodeFromXMLDoc = myDoc.ChildNodes.Item(0).ChildNodes.Item(I)
    End Function


    ''' <summary>
    ''' Looks only at direct children. A missing child, or a Nothing node, raises
    ''' NullReferenceException, which is caught here to return an empty string.
    ''' </summary>
    Shared Function GetTxtFromXMLNode(ByVal xmlnode As XmlNode, ByVal iElement As String) As String
        Dim lxsl As String
        Try
            lxsl = CreateXSLUpperForNode(iElement)
            GetTxtFromXMLNode = xmlnode.SelectSingleNode(lxsl).InnerText
        Catch ex As System.NullReferenceException
            GetTxtFromXMLNode = ""
        End Try
    End Function

    Shared Function CreateXSLUpper(ByVal lElement As String) As String
        Dim lxsl As String

        ' Both the element name and lElement are uppercased, with only a to z folded, so
        ' "questionid" becomes an expression ending in ='QUESTIONID' and matches QuestionID.
        ' name() includes any namespace prefix.
        lxsl = "//*[translate(name(),'abcdefghijklmnopqrstuvwxyz','ABCDEFGHIJKLMNOPQRSTUVWXYZ')='" + UCase(lElement) + "']"
        CreateXSLUpper = lxsl
    End Function
    Shared Function CreateXSLUpperForNode(ByVal lElement As String) As String
        Dim lxsl As String

        lxsl = "./*[translate(name(),'abcdefghijklmnopqrstuvwxyz','ABCDEFGHIJKLMNOPQRSTUVWXYZ')='" + UCase(lElement) + "']"
        CreateXSLUpperForNode = lxsl
    End Function

    ''' <summary>
    ''' If sXML does not parse, the document stays empty and the core overload creates a root named
    ''' sParentElement, or "xml" when that is empty. sXML itself is not changed; the new XML is
    ''' returned.
    ''' </summary>
    Public Shared Function InsertIntoXML(ByRef sXML As String, ByVal sParentElement As String, ByVal sValue As String, Optional ByVal lParentPosition As Long = 0) As String
        Dim oDOM As New XmlDocument
        Try
            oDOM.LoadXml(sXML)
        Catch ex As XmlException
        Catch ex As Exception
        End Try
        oDOM = InsertIntoXML(oDOM, sParentElement, sValue, lParentPosition)
        Return oDOM.OuterXml
    End Function

    Public Shared Function InsertIntoXML(ByRef sXML As String, ByVal sParentElement As String, ByVal sName As String, ByVal sValue As String, Optional ByVal lParentPosition As Long = 0) As String
        Dim oDOM As New XmlDocument
        Try
            oDOM.LoadXml(sXML)
        Catch ex As XmlException
        End Try
        oDOM = InsertIntoXML(oDOM, sParentElement, sName, sValue, lParentPosition)
        Return oDOM.OuterXml
    End Function

    ''' <summary>
    ''' sValue chooses the child. Well-formed XML gives a clone of its root element, so
    ''' "&lt;a&gt;1&lt;/a&gt;" appends an element. Other non-empty text stays a string that will
    ''' replace the parent's content, so "hello" becomes the parent's text. An empty string or
    ''' Nothing adds nothing, but the parent is still found or created.
    ''' </summary>
    Public Shared Function InsertIntoXML(ByRef oDOM As XmlDocument, ByVal sParentElement As String, ByVal sValue As String, Optional ByVal lParentPosition As Long = 0) As XmlDocument
        Dim vChild As Object
        If sValue Is Nothing Then
            vChild = Nothing
        Else
            Try
                Dim oDOMchild = New XmlDocument

                oDOMchild.LoadXml(sValue)

                ' Clone the child
                vChild = oDOMchild.DocumentElement.Clone

            Catch ex As XmlException

                If sValue <> "" Then
                    vChild = sValue
                Else
                    vChild = Nothing
                End If

            Catch ex As Exception
                If sValue Is Nothing Then
                    vChild = Nothing
                End If

            End Try
        End If
        Return InsertIntoXML(oDOM, sParentElement, vChild, lParentPosition)
    End Function

    Public Shared Function InsertIntoXML(ByRef oDOM As XmlDocument, ByVal sParentElement As String, ByVal sName As String, ByVal sValue As String, Optional ByVal lParentPosition As Long = 0) As XmlDocument
        Dim oResult As XmlDocument
        ' Trim turns Nothing into an empty string, so a missing name also takes the unnamed path.
        If Trim(sName) = "" Or sName Is Nothing Then
            oResult = InsertIntoXML(oDOM, sParentElement, sValue, lParentPosition)
        Else
            Dim oChild = oDOM.CreateElement((System.Xml.XmlConvert.EncodeName(sName)))

            If Not sValue Is Nothing Then

                Try

                    Dim oChildDOM = New XmlDocument

                    oChildDOM.LoadXml(sValue)

                    ' XML values nest inside the new element: sName "Item" with "<v>1</v>" yields
                    ' <Item><v>1</v></Item>.
                    oChild.AppendChild(oDOM.ImportNode(oChildDOM.DocumentElement, True))

                Catch ex As XmlException

                    ' Text that is not XML becomes the element's text, so sName "Title" with "a &
                    ' b" gives "<Title>a &amp; b</Title>".
                    If sValue <> "" Then
                        oChild.InnerText = sValue
                    End If

                Catch ex As Exception
                End Try

            End If
            ' a Nothing value adds the element empty
            oResult = InsertIntoXML(oDOM, sParentElement, oChild, lParentPosition)
        End If
        Return oResult

    End Function

    ''' <summary>
    ''' A Nothing document is created and, being ByRef, handed back to the caller. In an empty
    ''' document, a root named sParentElement, or "xml", becomes the parent. Otherwise an empty name
    ''' means the root. A named parent is the zero-based lParentPosition-th element with that
    ''' encoded name; an out-of-range position falls back to the first, and when none exists a new
    ''' one is appended to the root.
    ''' </summary>
    Public Shared Function InsertIntoXML(ByRef oDOM As XmlDocument, ByVal sParentElement As String, ByVal oChild As Object, Optional ByVal lParentPosition As Long = 0) As XmlDocument
        If oDOM Is Nothing Then
            oDOM = New XmlDocument
        End If

        Dim oNL As XmlNodeList
        Dim oParent As XmlNode

        If oDOM.DocumentElement Is Nothing Then
            If sParentElement = "" Then
                sParentElement = "xml"
            End If
            oParent = oDOM.CreateElement(System.Xml.XmlConvert.EncodeName(sParentElement))
            oDOM.AppendChild(oParent)
        Else
            If sParentElement = "" Then
                oParent = oDOM.DocumentElement
            Else
                oNL = oDOM.GetElementsByTagName(System.Xml.XmlConvert.EncodeName(sParentElement))
                If oNL.Count > 0 Then
                    If lParentPosition >= 0 And lParentPosition < (oNL.Count) Then
                        oParent = oNL.Item(lParentPosition)
                    Else
                        oParent = oNL.Item(0)
                    End If
                Else
                    oParent = oDOM.CreateElement(System.Xml.XmlConvert.EncodeName(sParentElement))
                    oDOM.DocumentElement.AppendChild(oParent)
                End If
            End If
        End If

        If oChild Is Nothing Then
            'do nothing.
        Else
            ' The type is compared by name: a string replaces all of the parent's content with
            ' text, an XmlElement is deep-imported and appended, and any other object is ignored.
            If oChild.GetType().ToString = "System.String" Then
                oParent.InnerText = CStr(oChild)
            ElseIf oChild.GetType().ToString = "System.Xml.XmlElement" Then
                ' ImportNode copies the element into oDOM, which is required when it was built in
                ' another document, as the clones from the unnamed overload are.
                oParent.AppendChild(oDOM.ImportNode(oChild, True))
            End If
        End If

        Return oDOM

    End Function

    ''' <summary>
    ''' Creates or overwrites strPath with strData plus a line break, and returns True; an error
    ''' returns False. The writer is closed only if it was opened.
    ''' </summary>
    Shared Function WriteToFile(ByVal strData As String, ByVal strPath As String)

        Dim objWriter As System.IO.StreamWriter

        Try
            objWriter = System.IO.File.CreateText(strPath)
            objWriter.WriteLine(strData)
            WriteToFile = True
        Catch exp As Exception
            WriteToFile = False
        End Try

        If Not objWriter Is Nothing Then
            objWriter.Close()
        End If
    End Function

End Class
