Imports Xunit
Imports libMain

' The data-bound callers in libHTML, Utilities and libSecurity, on the default connection
' (SQL Server), here the test's file.
Public Class DataBoundCallerTests

    <Fact>
    Sub dbLookupVal_ReturnsTheFirstMatchingValue_OrEmpty()
        ' The returned path is not needed here; the call matters because the new file becomes the
        ' default connection that these callers read.
        Create()
        Assert.Equal("Green", Utilities.dbLookupVal("tblItems", "Name", "Code = 'G'"))
        Assert.Equal("", Utilities.dbLookupVal("tblItems", "Name", "Code = 'Q'"))
        ' With Deleted = 0 the rows are Red, Green and Blue; ordered by the fourth argument, Name,
        ' Blue comes first.
        Assert.Equal("Blue", Utilities.dbLookupVal("tblItems", "Name", "Deleted = 0", "Name"))
    End Sub

    <Fact>
    Sub getValue_ReturnsTheXmlWithItsSchema()
        Create()
        Dim x As String = Utilities.getValue("tblItems", "Code = 'B'", "Name")
        Assert.Contains("xs:schema", x)
        ' The returned XML carries an inline schema, and the field can still be found by name in
        ' it.
        Assert.Equal("Blue", libXMLFunctions.getTxtfromXML(x, "Name"))
    End Sub

    <Fact>
    Sub addDropDownList_ListsTheTableAfterNone()
        Create()
        Dim dd As Web.UI.WebControls.DropDownList = libHTML.addDropDownList("ddColor", "G", False, "(none)", "ItemID", "Name", "Code", "tblItems", "Type = 1")
        ' Of the Type 1 rows only Green and Red are expected, after the NONE entry and in name
        ' order; X is also Type 1 but is marked Deleted.
        Assert.Equal({"NONE", "G", "R"}, dd.Items.Cast(Of Web.UI.WebControls.ListItem).Select(Function(i) i.Value).ToArray())
        Assert.Equal("G", dd.SelectedValue)
        Dim s As String = Html(dd)
        Assert.Contains("<select name=""ddColor"" id=""ddColor"" class=""dropdown_mid"">", s)
        Assert.Contains("<option value=""NONE"">(none)</option>", s)
        Assert.Contains("<option selected=""selected"" value=""G"">Green</option>", s)
    End Sub

    <Fact>
    Sub addListBox_SelectsTheListedValues()
        Create()
        Dim lb As Web.UI.WebControls.ListBox = libHTML.addListBox("lbColor", "R|B", False, "(none)", "ItemID", "Name", "Code", "tblItems", "")
        ' With no filter the three undeleted rows follow NONE, and both codes in R|B end up
        ' selected, listed in item order.
        Assert.Equal({"NONE", "B", "G", "R"}, lb.Items.Cast(Of Web.UI.WebControls.ListItem).Select(Function(i) i.Value).ToArray())
        Assert.Equal({"Blue", "Red"}, lb.Items.Cast(Of Web.UI.WebControls.ListItem).Where(Function(i) i.Selected).Select(Function(i) i.Text).ToArray())
        Assert.Contains("<select name=""lbColor"" multiple=""multiple"" size=""4"" id=""lbColor"" class=""dropdown_mid"">", Html(lb))
    End Sub

    <Fact>
    Sub getQuestionXML_ReturnsTheQuestion_OrNothing()
        Create()
        Assert.Equal("<q>Years in practice?</q>", libHTML.getQuestionXML(7))
        ' A missing question gives Nothing, not an empty string.
        Assert.Null(libHTML.getQuestionXML(8))
    End Sub

    <Fact>
    Sub WriteToLog_AndLogErrorMessage_AddRowsToTblLog()
        Dim f As String = Create()
        libSecurity.WriteToLog(3, "Profile saved", "INFO", "SAVE", "Profile.aspx", 42, 9)
        Try
            Throw New InvalidOperationException("Search failed")
        Catch ex As Exception
            libSecurity.LogErrorMessage(ex, "Search.aspx", 42)
            libSecurity.LogErrorMessage(ex, "Search.aspx", 42, 0, "s1abc")
        End Try
        ' The sixth argument, 42, lands in UserID and the seventh, 9, in DocID.
        Assert.Equal("3|Profile saved|INFO|SAVE|Profile.aspx|9|42", Scalar(f, "SELECT ClientID || '|' || Message || '|' || Type || '|' || LogAction || '|' || Source || '|' || DocID || '|' || UserID FROM tblLog WHERE LogID = 1"))
        ' The exception's Source, which is the assembly it was thrown from, is logged as
        ' LogAction, with ClientID 0 and type ERROR.
        Assert.Equal("0|ERROR|libMain.Tests|Search.aspx|42", Scalar(f, "SELECT ClientID || '|' || Type || '|' || LogAction || '|' || Source || '|' || UserID FROM tblLog WHERE LogID = 2"))
        ' The message is logged first, followed by a line break and further text.
        Assert.StartsWith("Search failed" & vbCrLf, CStr(Scalar(f, "SELECT Message FROM tblLog WHERE LogID = 2")))
        ' Both LogErrorMessage calls add a row, so there are three rows in all.
        Assert.Equal(3L, Scalar(f, "SELECT count(*) FROM tblLog"))
        ' with no log table, the failure to log is dropped and the caller goes on
        Exec(f, "DROP TABLE tblLog")
        libSecurity.WriteToLog(3, "Profile saved", "INFO", "SAVE", "Profile.aspx", 42, 9)
    End Sub
End Class
