Imports Xunit
Imports libMain
Imports libMain.libXMLFunctions

' XMLDB's reads and writes on SQL Server (connType 1) and Jet (2), here on the test's file.
Public Class XMLDBTests

    ''' <summary>
    ''' Reads one row straight from the file as a single pipe-joined string, without going through
    ''' XMLDB: "ID,COMPANY" becomes SELECT (ID) || '|' || (COMPANY), and the brackets let
    ''' expressions such as COMPANY IS NULL join as their 0 or 1.
    ''' </summary>
    Private Shared Function Row(ByVal f As String, ByVal strFields As String, ByVal strWhere As String) As String
        Return CStr(Scalar(f, "SELECT (" & Replace(strFields, ",", ") || '|' || (") & ") FROM Comm_By_State WHERE " & strWhere))
    End Function

    ''' <summary>
    ''' Each case runs for connType 1 and for 2, with DbPath giving that connection's path to the
    ''' fresh file from Create.
    ''' </summary>
    <Theory, InlineData(1), InlineData(2)>
    Sub ReadfromDB_ReturnsTheRowsAndTheirCount(ByVal connType As Integer)
        Dim f As String = Create()
        Dim n As Long
        ' n is filled with the row count; only one row has BUSINESS = 1.
        Dim x As String = XMLDB.ReadfromDB("Comm_By_State", "ID, COMPANY", "BUSINESS = 1", "ID", False, n, "", "", "", connType, DbPath(f, connType))
        Assert.Equal(1, n)
        Assert.Equal("M100", getTxtfromXML(x, "ID"))
        Assert.Equal("Alder & Co", getTxtfromXML(x, "COMPANY"))
    End Sub

    <Fact>
    Sub ReadfromDB_ShortOverloads_ReadTheDefaultConnection()
        Create()
        Dim n As Long
        Assert.Contains("<Code>B</Code>", XMLDB.ReadfromDB("tblItems", "Code", "Type = 2", n))
        Assert.Equal(1, n)
        ' Grouping by Type with count(*) > 1 leaves one group, whose N is 3.
        Dim x As String = XMLDB.ReadfromDB("tblItems", "Type, count(*) AS N", "", "Type", False, "Type", "", "count(*) > 1")
        Assert.Equal(1, getNodeCount(x, "N"))
        Assert.Equal("3", getTxtfromXML(x, "N"))
        ' A missing table throws rather than returning empty XML.
        Assert.ThrowsAny(Of Exception)(Function() XMLDB.ReadfromDB("tblNone", "Code", "", n))
    End Sub

    <Fact>
    Sub ReadfromDBSchema_ReturnsTheSchemaAndTheRows()
        Create()
        Dim n As Integer
        Dim ds As New DataSet()
        ' The XML carries a schema, so ReadXml types Name as String; Deleted = 0 keeps three of
        ' the four items, and Blue sorts first.
        ds.ReadXml(New IO.StringReader(XMLDB.ReadfromDBSchema("tblItems", "Code, Name", "Deleted = 0", "Name", False, n)))
        Assert.Equal(3, n)
        Assert.Equal(GetType(String), ds.Tables("tblItems").Columns("Name").DataType)
        Assert.Equal("Blue", ds.Tables("tblItems").Rows(0)("Name"))
    End Sub

    <Fact>
    Sub ReadfromDBUnionSchema_ReturnsTheRowsOfEverySelect()
        Create()
        Dim n As Integer
        Dim ds As New DataSet()
        ' The arrays pair by position, one entry per SELECT; the rows land in UnionTable under the
        ' first SELECT's column name, Name, even for the COMPANY values.
        ds.ReadXml(New IO.StringReader(XMLDB.ReadfromDBUnionSchema({"tblItems", "Comm_By_State"}, {"Name", "COMPANY"}, {"Type = 2", "BUSINESS = 1"}, {"", ""}, n)))
        Assert.Equal(2, n)
        Assert.Equal({"Alder & Co", "Blue"}, ds.Tables("UnionTable").Select("", "Name").Select(Function(r) CStr(r(0))).ToArray())
        ' an order given for the first SELECT orders the whole UNION
        Dim x As String = XMLDB.ReadfromDBUnionSchema({"tblItems", "Comm_By_State"}, {"Name", "COMPANY"}, {"Type = 1", "BUSINESS = 1"}, {"Name DESC", ""}, n)
        ' Three Type 1 items plus one company, all sorted by Name DESC, put the company fourth and
        ' last.
        Assert.Equal("Alder & Co", getTxtfromXML(x, "Name", 4))
    End Sub

    <Fact>
    Sub GetXmlData_ReturnsTheTableAndItsCount()
        Create()
        Dim n As Long
        ' There is no filter, so the deleted item is included and is the fourth row.
        Dim x As String = XMLDB.GetXmlData("tblItems", n)
        Assert.Equal(4, n)
        Assert.Equal(4, getNodeCount(x, "Code"))
        Assert.Equal("Gone", getTxtfromXML(x, "Name", 4))
    End Sub

    ' As the directory program's online update calls it: a known UID is updated from the XML.
    <Theory, InlineData(1), InlineData(2)>
    Sub WriteToDB_UpdatesTheMatchingRow(ByVal connType As Integer)
        Dim f As String = Create()
        ' Each puttxtinxml call returns the XML with one more field, so the row is built up step
        ' by step.
        Dim x As String = puttxtinxml("", "UID", Uid1)
        x = puttxtinxml(x, "COMPANY", "Alder Partners")
        x = puttxtinxml(x, "LAST_UPDATED", "2006-07-08 09:10:11")
        x = puttxtinxml(x, "YRS_PRACT", "14")
        x = puttxtinxml(x, "BUSINESS", "0")
        ' Fields missing from the XML, such as ID, keep their values, and the row with Uid2 stays
        ' untouched.
        XMLDB.WriteToDB("Comm_By_State", x, "UID='" & Uid1 & "'", connType, DbPath(f, connType))
        Assert.Equal("M100|Alder Partners|2006-07-08 09:10:11|14|0", Row(f, "ID,COMPANY,LAST_UPDATED,YRS_PRACT,BUSINESS", "UID='" & Uid1 & "'"))
        Assert.Equal("Birch LLP", Row(f, "COMPANY", "UID='" & Uid2 & "'"))
    End Sub

    ' No row matches: the record is added through AddRecord.
    <Theory, InlineData(1), InlineData(2)>
    Sub WriteToDB_NoMatchingRow_AddsTheRecord(ByVal connType As Integer)
        Dim f As String = Create()
        ' No row has this UID, so the update matches nothing and an insert follows; the count of
        ' three shows that one row was added.
        Dim strUid As String = "3c1e2d4f-5a6b-4c7d-8e9f-0a1b2c3d4e5f"
        Dim x As String = puttxtinxml("", "UID", strUid)
        x = puttxtinxml(x, "ID", "M300")
        x = puttxtinxml(x, "COMPANY", "Cedar Group")
        x = puttxtinxml(x, "LAST_UPDATED", "2006-01-02 03:04:05")
        x = puttxtinxml(x, "Main_Rec", "1")
        XMLDB.WriteToDB("Comm_By_State", x, "UID='" & strUid & "'", connType, DbPath(f, connType))
        Assert.Equal("M300|Cedar Group|2006-01-02 03:04:05|1", Row(f, "ID,COMPANY,LAST_UPDATED,Main_Rec", "UID='" & strUid & "'"))
        ' The count is written as a Long so that it equals what Scalar returns.
        Assert.Equal(3L, Scalar(f, "SELECT count(*) FROM Comm_By_State"))
    End Sub

    ' The text NULL clears a field and a date that does not convert is stored as NULL; an empty
    ' text clears the field on Jet and is kept as text on SQL Server.
    ' A number that does not convert is stored as NULL too.
    <Theory, InlineData(1, "1|1|0|1"), InlineData(2, "1|1|1|1")>
    Sub WriteToDB_NullEmptyAndUnconvertibleTexts(ByVal connType As Integer, ByVal strNulls As String)
        ' strNulls lists the IS NULL results for COMPANY, PAID_THRU, ID and BUSINESS; only the
        ' empty ID differs between the connection types.
        Dim f As String = Create()
        Dim x As String = puttxtinxml("", "UID", Uid1)
        x = puttxtinxml(x, "COMPANY", "NULL")
        x = puttxtinxml(x, "PAID_THRU", "not a date")
        x = puttxtinxml(x, "ID", "")
        x = puttxtinxml(x, "Main_Rec", "2")
        ' many is not a number, so BUSINESS is NULL on both connections.
        x = puttxtinxml(x, "BUSINESS", "many")
        XMLDB.WriteToDB("Comm_By_State", x, "UID='" & Uid1 & "'", connType, DbPath(f, connType))
        Assert.Equal(strNulls, Row(f, "COMPANY IS NULL,PAID_THRU IS NULL,ID IS NULL,BUSINESS IS NULL", "UID='" & Uid1 & "'"))
    End Sub

    <Theory, InlineData(1), InlineData(2)>
    Sub AddRecord_InsertsAndReturnsTheNewKey(ByVal connType As Integer)
        Dim f As String = Create()
        Dim x As String = puttxtinxml("", "Code", "Y")
        x = puttxtinxml(x, "Name", "Yellow")
        x = puttxtinxml(x, "Type", "2")
        x = puttxtinxml(x, "Deleted", "False")
        ' The new key is 5 after the four seeded items.
        Assert.Equal(5, XMLDB.AddRecord("tblItems", x, connType, "", True, DbPath(f, connType)))
        ' Deleted was sent as False and reads back as 0.
        Assert.Equal("Y|Yellow|2|0", CStr(Scalar(f, "SELECT Code || '|' || Name || '|' || Type || '|' || Deleted FROM tblItems WHERE ItemID = 5")))
    End Sub

    ' A write that fails is reported to the caller.
    <Theory, InlineData(1), InlineData(2)>
    Sub WriteToDB_WriteToDBBatch_AndAddRecord_ThrowOnAnUnknownColumnOrATakenKey(ByVal connType As Integer)
        Dim f As String = Create()
        ' Colour is not a column of tblItems, so the first three writes fail; the last call fails
        ' on ItemID 1, a key already taken.
        Dim x As String = puttxtinxml("", "Colour", "Grey")
        Assert.ThrowsAny(Of Exception)(Function() XMLDB.WriteToDB("tblItems", x, "Code = 'R'", connType, DbPath(f, connType)))
        Assert.ThrowsAny(Of Exception)(Function() XMLDB.WriteToDBBatch("tblItems", x, "Type = 1", connType, DbPath(f, connType)))
        Assert.ThrowsAny(Of Exception)(Function() XMLDB.AddRecord("tblItems", x, connType, "", True, DbPath(f, connType)))
        Assert.ThrowsAny(Of Exception)(Function() XMLDB.AddRecord("tblItems", puttxtinxml("", "ItemID", "1"), connType, "", True, DbPath(f, connType)))
    End Sub

    <Theory, InlineData(1), InlineData(2)>
    Sub WriteToDBBatch_UpdatesEveryMatchingRow(ByVal connType As Integer)
        Dim f As String = Create()
        ' Only Name is sent, so the three Type 1 rows turn Grey and the Type 2 row keeps Blue.
        XMLDB.WriteToDBBatch("tblItems", puttxtinxml("", "Name", "Grey"), "Type = 1", connType, DbPath(f, connType))
        Assert.Equal("R,G,X", CStr(Scalar(f, "SELECT group_concat(Code) FROM tblItems WHERE Name = 'Grey'")))
        Assert.Equal("Blue", CStr(Scalar(f, "SELECT Name FROM tblItems WHERE Type = 2")))
    End Sub

    <Theory, InlineData(1), InlineData(2)>
    Sub UpdateDB_AndDeleteRecord_ChangeTheNamedRows(ByVal connType As Integer)
        Dim f As String = Create()
        ' UpdateDB takes raw SET text and returns two, the live Type 1 rows; DeleteRecord then
        ' removes those and the already deleted item, three in all, leaving only B.
        Assert.Equal(2, XMLDB.UpdateDB("tblItems", "Deleted = 1", "Type = 1 AND Deleted = 0", connType, DbPath(f, connType)))
        Assert.Equal(3, XMLDB.DeleteRecord("tblItems", "Deleted = 1", connType, DbPath(f, connType)))
        Assert.Equal("B", CStr(Scalar(f, "SELECT group_concat(Code) FROM tblItems")))
    End Sub

    <Theory, InlineData(1), InlineData(2)>
    Sub CloneRecord_ReturnsTheFirstRow(ByVal connType As Integer)
        Dim f As String = Create()
        ' With no filter, one row comes back, the first in the table.
        Dim x As String = XMLDB.CloneRecord("tblItems", connType, DbPath(f, connType))
        Assert.Equal(1, getNodeCount(x, "Code"))
        Assert.Equal("Red", getTxtfromXML(x, "Name"))
    End Sub
End Class
