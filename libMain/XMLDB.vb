Imports System.Xml
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data.OleDb

''' <summary>
''' Shared helpers that move data between database tables and DataSet XML strings, over SqlClient or
''' over Jet through OLE DB. In the methods that branch on connType, the value 2 picks OLE DB. The
''' connection string always comes from ConnectToDB.
''' </summary>
Public class XMLDB

    ''' <summary>
    ''' Shared by all callers and instances. ConnectToDB returns it whenever DBPath is empty, so it
    ''' must be set through the constructor before any method is called with the default path.
    ''' </summary>
    Public Shared strConnectionString As String

    ''' <summary>
    ''' Constructing an instance only stores the string in the shared field. The last instance
    ''' created therefore decides the default connection for every shared method in the process.
    ''' </summary>
    Public Sub New(ByVal ConnectionString As String)
        strConnectionString = ConnectionString
    End Sub

    ''' <summary>
    ''' Runs a SELECT built by BuildSQL and returns the rows as DataSet XML without a schema,
    ''' reporting the row count through lRecCount. connType 2 reads through OLE DB; every other
    ''' value reads through SqlClient. The XML root and each row element are named after the first
    ''' word of strTable.
    ''' </summary>
    Public Shared Function ReadfromDB(ByVal strTable As String, ByVal strFields As String, ByVal strWhere As String, ByVal strOrderBy As String, ByVal bDistinct As Boolean, ByRef lRecCount As Long, Optional ByVal strGroupBY As String = "", Optional ByVal strTableName As String = "" _
    , Optional ByVal strHaving As String = "", Optional ByVal connType As Integer = 1, Optional ByVal DBPath As String = "") As String
        Dim strSQL As String
        Dim rv As String

        ' lRecCount goes to BuildSQL's Integer ByRef parameter. It is overwritten below from the
        ' filled table in both branches.
        strSQL = BuildSQL(strTable, strFields, strWhere, strOrderBy, bDistinct, lRecCount, strGroupBY, strTableName, strHaving)

        If connType <> 2 Then
            Try
                Dim myConnection As SqlClient.SqlConnection = New SqlConnection(ConnectToDB(DBPath))
                Dim myDataAdapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(strSQL, myConnection)
                Dim tableName As String
                ' Strips an alias so the DataSet and its table get a plain name: "Orders o"
                ' becomes "Orders", and "Orders" is kept whole.
                tableName = Trim$(strTable)
                If (InStr(tableName, " ", CompareMethod.Binary) > 0) Then
                    tableName = Left(tableName, InStr(tableName, " ", CompareMethod.Binary) - 1)
                End If

                Dim ds As DataSet = New DataSet(tableName)
                ' Fill opens the connection itself when it is closed and closes it again
                ' afterwards, so no explicit Open is needed before this call.
                myDataAdapter.Fill(ds, tableName)

                ' Only one table was filled, so Tables(0) is the one named tableName.
                lRecCount = ds.Tables(0).Rows.Count
                rv = ds.GetXml()
                myConnection.Close()
                myConnection = Nothing
            Catch ex As Exception
                ' The message goes to the debug output, and the exception is rethrown unchanged to
                ' the caller.
                System.Diagnostics.Debug.WriteLine(ex.Message)
                Throw
            End Try

        Else
            Dim tableName As String
            tableName = Trim$(strTable)
            If (InStr(tableName, " ", CompareMethod.Binary) > 0) Then
                tableName = Left(tableName, InStr(tableName, " ", CompareMethod.Binary) - 1)
            End If

            ' The OLE DB path is used with file paths. For a path without "ODBC;",
            ' ConnectToDB(DBPath) yields a Jet provider string.
            If connType = 2 Then
                Dim myConnection As OleDbConnection = New OleDbConnection(ConnectToDB(DBPath))
                Dim myDataAdapter As OleDbDataAdapter = New OleDbDataAdapter(strSQL, myConnection)
                Dim ds As DataSet = New DataSet(tableName)
                myDataAdapter.Fill(ds, tableName)
                lRecCount = ds.Tables(0).Rows.Count
                rv = ds.GetXml()
            Else
                Dim myConnection As SqlConnection = New SqlConnection(ConnectToDB(DBPath))
                Dim myDataAdapter As SqlDataAdapter = New SqlDataAdapter(strSQL, myConnection)
                Dim ds As DataSet = New DataSet(tableName)
                myDataAdapter.Fill(ds, tableName)
                lRecCount = ds.Tables(0).Rows.Count
                rv = ds.GetXml()
            End If
        End If

        Return rv
    End Function

    ''' <summary>
    ''' Overload for callers that do not need the row count. The literal 0 fills the ByRef slot, so
    ''' the count is discarded.
    ''' </summary>
    Public Shared Function ReadfromDB(ByVal strTable As String, ByVal strFields As String, ByVal strWhere As String, ByVal strOrderBy As String, ByVal bDistinct As Boolean, _
                                    Optional ByVal strGroupBY As String = "", Optional ByVal strTableName As String = "", _
                                    Optional ByVal strHaving As String = "", Optional ByVal connType As Integer = 1, Optional ByVal DBPath As String = "") As String

        Return ReadfromDB(strTable, strFields, strWhere, strOrderBy, bDistinct, 0, strGroupBY, strTableName, strHaving,connType, DBPath)
    End Function

    ''' <summary>
    ''' Shortest overload: no ORDER BY, no DISTINCT, no grouping, SqlClient and the default
    ''' connection string.
    ''' </summary>
    Public Shared Function ReadfromDB(ByVal strTable As String, ByVal strFields As String, ByVal strWhere As String, ByRef lRecCount As Long) As String
        Return ReadfromDB(strTable, strFields, strWhere, "", False, lRecCount, "", "", "", 1, "")
    End Function

    ''' <summary>
    ''' Like ReadfromDB, but writes the XML with an inline XSD so a reader can rebuild column names
    ''' and types, and reads only through SqlClient. A strTableName that is not blank overrides
    ''' strTable as the name of the DataSet and its table.
    ''' </summary>
    Public Shared Function ReadfromDBSchema(ByVal strTable As String, ByVal strFields As String, ByVal strWhere As String, ByVal strOrderBy As String, ByVal bDistinct As Boolean, ByRef lcount As Integer, Optional ByVal strGroupBY As String = "", Optional ByVal strTableName As String = "", _
                                           Optional ByVal strHaving As String = "", Optional ByVal connType As Integer = 1, Optional ByVal DBPath As String = "") As String


        Dim sw = New StringWriter()
        Dim strSQL As String
        strSQL = BuildSQL(strTable, strFields, strWhere, strOrderBy, bDistinct, lcount, strGroupBY, strTableName, strHaving)

        Dim myConnection As SqlClient.SqlConnection
        myConnection = New SqlClient.SqlConnection(ConnectToDB(DBPath))
        Dim myDataAdapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(strSQL, myConnection)
        Dim tableName As String
        ' Example: strTable "Orders o" with strTableName "Recent x" names the table "Recent". With
        ' strTableName blank, it is "Orders".
        If Trim$(strTableName) = "" Then
            tableName = Trim$(strTable)
        Else
            tableName = Trim$(strTableName)
        End If

        If (InStr(tableName, " ", CompareMethod.Binary) > 0) Then
            tableName = Left(tableName, InStr(tableName, " ", CompareMethod.Binary) - 1)
        End If

        Dim ds As DataSet = New DataSet(tableName)
        myDataAdapter.Fill(ds, tableName)
        lcount = ds.Tables(0).Rows.Count

        ' WriteSchema puts the XSD before the rows, inside the same root element.
        ds.WriteXml(sw, XmlWriteMode.WriteSchema)
        Dim schemastr As String
        schemastr = sw.ToString()
        myConnection.Close()
        myConnection = Nothing

        Return schemastr
    End Function

    ''' <summary>
    ''' Joins one SELECT per entry of strTable with UNION and returns the result as XML with an
    ''' inline schema under the table name "UnionTable". The other three arrays are indexed in step
    ''' with strTable, so each must have at least as many elements. UNION drops duplicate rows and
    ''' needs the same number of compatible columns in every SELECT.
    ''' </summary>
    Public Shared Function ReadfromDBUnionSchema(ByVal strTable() As String, ByVal strFields() As String, ByVal strWhere() As String, ByVal strOrderBy() As String, ByRef lcount As Integer, Optional ByVal DBPAth As String = "") As String


        Dim strSQL As String = ""

        Dim sw = New StringWriter()
        Dim LngCounter As Long
        Dim strOrder As String = ""
        ' Works on copies so the caller's arrays keep their unprefixed clauses. A shallow array
        ' Clone is enough, because the elements are replaced rather than changed.
        strWhere = strWhere.Clone() : strFields = strFields.Clone() : strOrderBy = strOrderBy.Clone()

        For LngCounter = 0 To UBound(strTable)
            If Len(Trim(strWhere(LngCounter))) > 0 Then
                strWhere(LngCounter) = "WHERE " & strWhere(LngCounter)
            Else
                strWhere(LngCounter) = ""
            End If
            If Len(Trim(strFields(LngCounter))) = 0 Then
                strFields(LngCounter) = " * "
            Else
                strFields(LngCounter) = " " & strFields(LngCounter) & " "
            End If
            If Len(Trim(strOrderBy(LngCounter))) > 0 Then
                strOrderBy(LngCounter) = "Order by " & strOrderBy(LngCounter)
                ' Each non-blank sort clause overwrites strOrder, so only the last non-blank one
                ' reaches the statement.
                strOrder = strOrderBy(LngCounter)
            Else
                strOrderBy(LngCounter) = ""
            End If

            If LngCounter > 0 Then
                strSQL = strSQL & " UNION "
            End If

            ' Example: tables {"A","B"}, fields {"","id"} and where {"x=1",""} give "SELECT   *
            ' FROM A WHERE x=1 UNION SELECT   id  FROM B " before the order clause.
            strSQL = strSQL & "SELECT  " & strFields(LngCounter) & " FROM " & strTable(LngCounter) & " " & strWhere(LngCounter)

        Next
        ' a UNION takes one ORDER BY, after its last SELECT
        strSQL = strSQL & " " & strOrder

        Dim myConnection As SqlClient.SqlConnection
        myConnection = New SqlClient.SqlConnection(ConnectToDB(DBPAth))
        Dim myDataAdapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(strSQL, myConnection)

        Dim ds As DataSet = New DataSet("UnionTable")
        ' Filling without a table name creates a table with the adapter's default name. It is
        ' renamed on the next line before the XML is written.
        myDataAdapter.Fill(ds)
        ds.Tables(0).TableName = "UnionTable"
        lcount = ds.Tables(0).Rows.Count

        ds.WriteXml(sw, XmlWriteMode.WriteSchema)
        Dim schemastr As String
        schemastr = sw.ToString()
        myConnection.Close()
        myConnection = Nothing

        Return schemastr
    End Function

    ''' <summary>
    ''' Assembles one SELECT from clause fragments, adding each keyword only when its fragment is
    ''' not blank; fragments are inserted exactly as given. lcount and strTableName take no part in
    ''' the text. Example: ("Orders o", "id, qty", "o.qty&gt;1", "id", True) yields SELECT,
    ''' distinct, " id, qty ", FROM Orders o, WHERE o.qty&gt;1, Order by id, separated by runs of
    ''' spaces.
    ''' </summary>
    Public Shared Function BuildSQL(ByVal strTable As String, ByVal strFields As String, ByVal strWhere As String, ByVal strOrderBy As String, ByVal bDistinct As Boolean, ByRef lcount As Integer, Optional ByVal strGroupBY As String = "", Optional ByVal strTableName As String = "", Optional ByVal strHaving As String = "") As String

        Dim strSQL As String
        Dim strDistinct As Object = ""

        If Len(Trim(strWhere)) > 0 Then
            strWhere = "WHERE " & strWhere
        Else
            strWhere = ""
        End If
        ' A blank field list selects every column.
        If Len(Trim(strFields)) = 0 Then
            strFields = " * "
        Else
            strFields = " " & strFields & " "
        End If
        If Len(Trim(strOrderBy)) > 0 Then
            strOrderBy = "Order by " & strOrderBy
        Else
            strOrderBy = ""
        End If

        If (bDistinct = True) Then
            strDistinct = " distinct "

        End If
        If Len(Trim(strGroupBY)) > 0 Then
            strGroupBY = " GROUP BY " & strGroupBY
        Else
            strGroupBY = ""
        End If
        If Len(Trim(strHaving)) > 0 Then
            strHaving = " HAVING " & strHaving
        Else
            strHaving = ""
        End If
        ' The extra spaces between clauses are harmless to SQL, so blank clauses need no special
        ' joining.
        strSQL = "SELECT  " & strDistinct & strFields & " FROM " & strTable & " " & strWhere & " " & strGroupBY & " " & strHaving & " " & strOrderBy
        Return strSQL
    End Function
    ''' <summary>
    ''' Maps DBPath to a connection string. A blank path returns the shared default. A path
    ''' containing "ODBC;" is rewritten as a SqlClient string. Anything else becomes a Jet OLE DB
    ''' string with DBPath as the data source.
    ''' </summary>
    Public Shared Function ConnectToDB(Optional ByVal DBPath As String = "") As String
        Dim strConn As String
        Dim ODBCString() As String
        If DBPath = "" Then
            strConn = strConnectionString
        Else
            If InStr(DBPath, "ODBC;") > 0 Then
                ' Relies on fixed positions after splitting at ";". For
                ' "ODBC;DRIVER=d;SERVER=s;UID=u;DATABASE=db", item 2 is "SERVER=s" and item 4 is
                ' "DATABASE=db", giving data source s and initial catalog db. A different order
                ' picks other items, and fewer than five items throws.
                ODBCString = Split(DBPath, ";")
                strConn = "data source =" & Replace(ODBCString(2), "SERVER=", "") & ";"
                strConn = strConn & "initial catalog=" & Replace(ODBCString(4), "DATABASE=", "") & ";"
                ' A fixed user ID is appended; no password is added here.
                strConn = strConn & "User ID=db_reader;"
            Else
                strConn = "PROVIDER=MICROSOFT.JET.OLEDB.4.0;"
                strConn = strConn & "DATA SOURCE=" & DBPath & ";"
            End If
        End If

        Return strConn
    End Function

    ''' <summary>
    ''' Writes one XML record to a table. When the WHERE clause matches no row, the record is
    ''' inserted through AddRecord. Otherwise the first matched row is overwritten field by field
    ''' and saved through a command builder. Each element three levels deep in lxmlstr must be named
    ''' after a column. connType 1 uses SqlClient; any other value uses OLE DB.
    ''' </summary>
    Public Shared Function WriteToDB(ByVal strtable As String, ByVal lxmlstr As String, ByVal strwhere As String, Optional ByVal connType As Integer = 1, Optional ByVal DBPAth As String = "") As String

        Try
            Dim xml As XmlDocument = New XmlDocument
            If Len(Trim(strwhere)) > 0 Then
                strwhere = "WHERE " & strwhere
            Else
                strwhere = ""
            End If

            Dim strSQL As String
            ' The select must return the table's key columns, because the command builder derives
            ' its UPDATE statement from this query.
            strSQL = "SELECT * FROM " & strtable & " " & strwhere

            If (connType = 1) Then
                Using cn As SqlConnection = New SqlConnection()
                Dim ds As DataSet = New DataSet(strtable)
                Dim da As SqlDataAdapter = New SqlDataAdapter()
                cn.ConnectionString = ConnectToDB(DBPAth)
                da.SelectCommand = New SqlCommand(strSQL, cn)
                ' The builder attaches itself to the adapter and supplies the UPDATE command that
                ' Update uses below.
                Dim cb As SqlCommandBuilder = New SqlCommandBuilder(da)
                da.TableMappings.Add(strtable, strtable)
                cn.Open()
                ' The Using block closes the connection on every exit, including the early return
                ' just below.
                da.Fill(ds, strtable)

                If ds.Tables(0).Rows.Count = 0 Then

                    ' The key returned by AddRecord becomes the string result; on the update path
                    ' no result is assigned.
                    WriteToDB = AddRecord(strtable, lxmlstr, connType, "", True, DBPAth)
                    Exit Function
                End If

                xml.LoadXml(lxmlstr)
                Dim NL As XmlNodeList
                ' Selects grandchildren of the root. For example, in
                ' <NewDataSet><Orders><Qty>5</Qty><Name>a</Name></Orders></NewDataSet> it selects
                ' Qty and Name, the shape GetXml and CloneRecord produce.
                NL = xml.SelectNodes("/*/*/*")
                Dim count, i
                Dim ColumnName As String
                ' Only row 0 is edited, even when the WHERE clause matched several rows;
                ' WriteToDBBatch edits all of them.
                ds.Tables(0).Rows(0).BeginEdit()


                count = NL.Count
                ColumnName = ""
                Dim InnerText As String
                InnerText = ""
                Dim ColDataType, NewVal

                For i = 0 To count - 1
                    ColumnName = NL.Item(i).Name
                    InnerText = NL.Item(i).InnerText
                    ' An element name with no matching column makes Columns return Nothing.
                    ' Reading DataType then throws out of the method.
                    ColDataType = ds.Tables(0).Columns(ColumnName).DataType
                    Try
                        ' The literal text NULL clears the column. An empty element is still
                        ' passed to ChangeType in this branch, unlike the OLE DB branch.
                        If InnerText = "NULL" Then
                            NewVal = DBNull.Value
                        Else
                            NewVal = Convert.ChangeType(InnerText, ColDataType)
                        End If
                    Catch
                        If (ColDataType.FullName = System.Type.GetType("System.DateTime").FullName) Then
                            NewVal = DBNull.Value
                        ElseIf (ColDataType.FullName = System.Type.GetType("System.Guid").FullName) Then
                            NewVal = New Guid(InnerText)
                        ElseIf (ColDataType.FullName = System.Type.GetType("System.Double").FullName) Then
                            NewVal = DBNull.Value
                        ElseIf (ColDataType.FullName = System.Type.GetType("System.Decimal").FullName) Then
                            NewVal = DBNull.Value
                        Else
                            NewVal = DBNull.Value
                        End If
                    End Try


                    ds.Tables(0).Rows(0)(ColumnName) = NewVal
                Next

                ds.Tables(0).Rows(0).EndEdit()
                ' Update sends only rows whose state changed, so this issues at most one UPDATE.
                da.Update(ds, strtable)
                cn.Close()
                End Using
            Else
                Dim ds As DataSet = New DataSet(strtable)
                Dim da As OleDbDataAdapter = New OleDbDataAdapter()
                Using cn As OleDbConnection = New OleDbConnection()
                cn.ConnectionString = ConnectToDB(DBPAth)
                da.SelectCommand = New OleDbCommand(strSQL, cn)
                Dim cb As OleDbCommandBuilder = New OleDbCommandBuilder(da)
                da.TableMappings.Add(strtable, strtable)
                cn.Open()
                da.Fill(ds, strtable)

                If ds.Tables(0).Rows.Count = 0 Then

                    WriteToDB = AddRecord(strtable, lxmlstr, connType, "", True, DBPAth)
                    Exit Function
                End If

                xml.LoadXml(lxmlstr)
                Dim NL As XmlNodeList
                NL = xml.SelectNodes("/*/*/*")
                Dim count, i
                Dim ColumnName As String
                ds.Tables(0).Rows(0).BeginEdit()


                count = NL.Count
                ColumnName = ""
                Dim InnerText As String
                InnerText = ""
                Dim ColDataType, NewVal

                For i = 0 To count - 1
                    ColumnName = NL.Item(i).Name
                    InnerText = NL.Item(i).InnerText
                    ColDataType = ds.Tables(0).Columns(ColumnName).DataType
                    Try
                        ' Here both NULL and an empty element clear the column, so an empty number
                        ' or date never reaches ChangeType.
                        If InnerText = "NULL" Then
                            NewVal = DBNull.Value
                        ElseIf InnerText = "" Then
                            NewVal = DBNull.Value
                        Else
                            NewVal = Convert.ChangeType(InnerText, ColDataType)
                        End If
                    Catch
                        If (ColDataType.FullName = System.Type.GetType("System.DateTime").FullName) Then
                            NewVal = DBNull.Value
                        ElseIf (ColDataType.FullName = System.Type.GetType("System.Guid").FullName) Then
                            NewVal = New Guid(InnerText)
                        ElseIf (ColDataType.FullName = System.Type.GetType("System.Double").FullName) Then
                            NewVal = DBNull.Value
                        ElseIf (ColDataType.FullName = System.Type.GetType("System.Decimal").FullName) Then
                            NewVal = DBNull.Value
                        ElseIf (ColDataType.FullName = System.Type.GetType("System.Int32").FullName) Then
                            ' Reached only after ChangeType failed for an Int32 column. Example:
                            ' "2.6" fails in ChangeType, but CInt rounds it to 3. Text CInt cannot
                            ' read throws into the outer Catch.
                            NewVal = CInt(InnerText)
                        Else
                            NewVal = DBNull.Value
                        End If
                    End Try


                    ds.Tables(0).Rows(0)(ColumnName) = NewVal
                Next

                ds.Tables(0).Rows(0).EndEdit()
                da.Update(ds, strtable)
                cn.Close()
                End Using
            End If

        Catch exp As Exception
            Throw
        End Try


    End Function

    Public Shared Function AddRecord(ByVal strTableName As String, ByVal lxmlstr As String, Optional ByVal connType As Integer = 1, Optional ByVal XmlPath As String = "", Optional ByVal returnPK As Boolean = True, Optional ByVal DBPath As String = "") As Integer
        Dim newRow As DataRow
        Try
            Dim pkval As Integer
            Dim strSQL As String
            Dim ins_command As String
            Dim ins_values As String
            Dim i, count, ColDataType, NewVal
            Dim xml As XmlDocument = New XmlDocument
            Dim NL As XmlNodeList
            Dim ColumnName As String
            Dim InnerText As String

            ' The table name is wrapped in brackets, so a name containing spaces still forms one
            ' identifier.
            strSQL = "select Top 1  * from [" & strTableName & "]"
            xml.LoadXml(lxmlstr)
            If XmlPath = "" Then
                NL = xml.SelectNodes("/*/*/*")
            Else
                NL = xml.SelectNodes(XmlPath)

            End If

            count = NL.Count
            If (connType <> 2) Then

                Dim cn As New SqlConnection
                cn.ConnectionString = ConnectToDB(DBPath)
                Dim ds As New DataSet(strTableName)
                Dim da As New SqlDataAdapter(strSQL, cn)
                ' Filling before creating the builder gives the table its columns. The fetched row
                ' is not changed, so Update sends only the new row.
                da.Fill(ds, strTableName)
                Dim cb As SqlCommandBuilder = New SqlCommandBuilder(da)
                newRow = ds.Tables(0).NewRow()
                newRow.BeginEdit()


                For i = 0 To count - 1
                    ColumnName = NL.Item(i).Name
                    InnerText = NL.Item(i).InnerText
                    ColDataType = ds.Tables(0).Columns(ColumnName).DataType

                    Try
                        ' Each element is converted to its column's type. An element name that is
                        ' not a column throws when DataType is read on the line above.
                        NewVal = Convert.ChangeType(InnerText, ColDataType)
                    Catch
                        If ColDataType.FullName = System.Type.GetType("System.Guid").FullName Then
                            NewVal = New Guid(InnerText)
                        ElseIf ColDataType.FullName = System.Type.GetType("System.Boolean").FullName Then
                            ' A Boolean that cannot be converted is stored as the string "False",
                            ' which the DataRow turns into False when assigned.
                            NewVal = Boolean.FalseString
                        Else
                            NewVal = DBNull.Value
                        End If

                    End Try
                    newRow(ColumnName) = NewVal

                Next
                ds.Tables(0).Rows.Add(newRow)

                If returnPK Then
                    ' The handler writes @@IDENTITY into column 0 after the INSERT. It must be
                    ' attached before Update, and the identity column must be the table's first
                    ' column.
                    AddHandler da.RowUpdated, New SqlRowUpdatedEventHandler(AddressOf OnRowUpdated)
                End If
                da.Update(ds, strTableName)
                pkval = 0
                If returnPK Then
                    ' Delegates compare equal by target and method, so this new delegate removes
                    ' the one added above.
                    RemoveHandler da.RowUpdated, New SqlRowUpdatedEventHandler(AddressOf OnRowUpdated)
                    ' Val of "" & DBNull is 0, so a table whose first column received no identity
                    ' yields 0.
                    pkval = Val("" & newRow(0))  'Notice -- this requests column 0 from newRow!
                End If
                cn.Close()
                cn = Nothing

            Else
                If (connType = 2) Then
                    Dim cn As New OleDbConnection
                    cn.ConnectionString = ConnectToDB(DBPath)
                    Dim da As New OleDbDataAdapter(strSQL, cn)
                    Dim ds As New DataSet(strTableName)
                    da.Fill(ds, strTableName)
                    da.MissingSchemaAction = MissingSchemaAction.AddWithKey
                    Dim cb As OleDbCommandBuilder = New OleDbCommandBuilder(da)
                    newRow = ds.Tables(0).NewRow()
                    newRow.BeginEdit()

                    ' The literal INSERT is built alongside the DataRow, so the fallback below
                    ' carries the same values.
                    Dim sInsertSqlStatement As String = "INSERT INTO " & strTableName
                    For i = 0 To count - 1
                        ColumnName = NL.Item(i).Name

                        InnerText = NL.Item(i).InnerText
                        ColDataType = ds.Tables(0).Columns(ColumnName).DataType
                        ins_command = ins_command & "[" & ColumnName & "], "

                        Try

                            NewVal = Convert.ChangeType(InnerText, ColDataType)
                        Catch
                            If ColDataType.FullName = System.Type.GetType("System.Guid").FullName Then
                                NewVal = New Guid(InnerText)
                            ElseIf ColDataType.FullName = System.Type.GetType("System.Boolean").FullName Then
                                NewVal = Boolean.FalseString

                            Else
                                NewVal = DBNull.Value
                            End If

                        End Try
                        If ColDataType.FullName = System.Type.GetType("System.String").FullName Then
                            ' Strings are quoted with embedded quotes doubled: O'Neil becomes
                            ' 'O''Neil'.
                            ins_values = ins_values & "'" & Replace(InnerText, "'", "''") & "', "
                        ElseIf ColDataType.FullName = System.Type.GetType("System.Boolean").FullName Then
                            ' Numeric text is written as is; otherwise the converted Boolean is
                            ' concatenated as True or False. IIf evaluates both arms, so CBool
                            ' runs either way.
                            ins_values = ins_values & IIf(IsNumeric(InnerText), InnerText, CBool(NewVal)) & " , "
                        ElseIf ColDataType.FullName = System.Type.GetType("System.Char").FullName Then
                            ins_values = ins_values & "'" & Replace(InnerText, "'", "''") & "', "
                        ElseIf ColDataType.FullName = System.Type.GetType("System.DateTime").FullName Then
                            If IsDate(InnerText) Then
                                ' # delimiters are the Jet date literal form. Text that IsDate
                                ' rejects becomes Null.
                                ins_values = ins_values & "#" & InnerText & "#, "
                            Else
                                ins_values = ins_values & "Null, "
                            End If
                        ElseIf ColDataType.FullName = System.Type.GetType("System.Guid").FullName Then
                            ins_values = ins_values & "'" & Replace(InnerText, "'", "''") & "', "
                        Else
                            ' Any other type takes numeric text unquoted and anything else as
                            ' Null: "5" gives 5 and "" gives Null.
                            If IsNumeric(InnerText) Then
                                ins_values = ins_values & InnerText & "  , "
                            Else
                                ins_values = ins_values & "Null, "
                            End If
                        End If
                        newRow(ColumnName) = NewVal

                    Next
                    ' Left drops the trailing ", " of each list; with no selected elements the
                    ' length is negative and Left throws. Example: [Name] and [Qty] with 'a' and 5
                    ' give INSERT INTO T   ([Name], [Qty])  VALUES ('a', 5  ).
                    sInsertSqlStatement = sInsertSqlStatement & "   (" & Left(ins_command, Len(ins_command) - 2) & ")"
                    sInsertSqlStatement = sInsertSqlStatement & "  VALUES (" & Left(ins_values, Len(ins_values) - 2) & ")"
                    ds.Tables(0).Rows.Add(newRow)

                    If returnPK Then
                        AddHandler da.RowUpdated, New OleDbRowUpdatedEventHandler(AddressOf OnRowUpdatedAccess)
                    End If
                    pkval = 0

                    Try
                        ' When the builder's INSERT fails, the literal statement becomes the
                        ' InsertCommand and the same added row is sent again. A second failure
                        ' goes to the outer Catch.
                        da.Update(ds, strTableName)
                    Catch ex As Exception

                        Dim sqlInsertCmd As New OleDbCommand(sInsertSqlStatement, cn)
                        da.InsertCommand = sqlInsertCmd
                        da.Update(ds, strTableName)

                    End Try

                    If returnPK Then
                        RemoveHandler da.RowUpdated, New OleDbRowUpdatedEventHandler(AddressOf OnRowUpdatedAccess)
                        pkval = Val("" & newRow(0))  'Notice -- this requests column 0 from newRow!
                    End If
                    cn.Close()
                    cn = Nothing

                End If
            End If

            ' Closes the edit opened before the columns were set, after the insert has already
            ' been sent.
            newRow.EndEdit()

            Return pkval
        Catch ex As Exception
            ' When the condition below does not rethrow, the exception is dropped and the function
            ' returns 0.
            Debug.Write(ex.Message)
            ' a row that went in, whose key alone would not go back into its first column, is added
            If newRow Is Nothing OrElse newRow.RowState <> DataRowState.Added OrElse newRow.HasErrors Then Throw
        End Try

    End Function

    Public Shared Sub OnRowUpdatedAccess(ByVal sender As Object, ByVal args As OleDb.OleDbRowUpdatedEventArgs)

        Dim idcmd As OleDb.OleDbCommand
        Dim cn As OleDb.OleDbConnection = args.Command.Connection
        idcmd = New OleDb.OleDbCommand("Select @@IDENTITY", cn)

        If args.StatementType = StatementType.Insert Then
            args.Row.Item(0) = idcmd.ExecuteScalar()
        End If

    End Sub

    Public Shared Sub OnRowUpdated(ByVal sender As Object, ByVal args As SqlClient.SqlRowUpdatedEventArgs)

        Dim idcmd As SqlClient.SqlCommand
        Dim cn As SqlConnection = args.Command.Connection
        idcmd = New SqlClient.SqlCommand("Select @@IDENTITY", cn)

        If args.StatementType = StatementType.Insert Then
            args.Row.Item(0) = idcmd.ExecuteScalar()
        End If

    End Sub

    ''' <summary>
    ''' Deletes the rows matching strWhere and returns how many were removed; a blank strWhere
    ''' removes every row. SqlClient runs a single DELETE. OLE DB loads the rows and lets a command
    ''' builder delete each one.
    ''' </summary>
    Public Shared Function DeleteRecord(ByVal strTableName As String, ByVal strWhere As String, Optional ByVal connType As Integer = 1, Optional ByVal DBPAth As String = "") As Integer
        Dim rowsdeleted As Integer

        Dim strSQL As String
        ' "WHERE 0=0" lets the condition be appended with AND whether or not it is blank. This
        ' select is used only by the OLE DB branch; the SqlClient branch replaces strSQL.
        strSQL = "select  * from  " & strTableName & "  WHERE 0=0 "
        If Trim(strWhere) <> "" Then
            strSQL &= " AND " & Trim(strWhere)
        End If
        If (connType <> 2) Then

            Using cn As SqlConnection = New SqlConnection(ConnectToDB(DBPAth))
            cn.Open()
            strSQL = "Delete from " & strTableName
            If Trim(strWhere) <> "" Then
                strSQL &= " where " & Trim(strWhere)
            End If

            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(strSQL, cn)
            ' ExecuteNonQuery returns the number of rows the DELETE affected.
            rowsdeleted = cmd.ExecuteNonQuery()
            cn.Close()
            End Using

        Else

            Dim cn As OleDbConnection = New OleDbConnection(ConnectToDB(DBPAth))
            Dim tableData As New DataSet(strTableName)
            Dim da As New OleDbDataAdapter(strSQL, cn)
            da.Fill(tableData, strTableName)
            Dim cb As OleDbCommandBuilder = New OleDbCommandBuilder(da)


            ' Delete only marks each row. Nothing leaves the database until Update issues one
            ' DELETE per marked row and returns their count.
            For Each rowDel As DataRow In tableData.Tables(0).Rows : rowDel.Delete() : Next
            rowsdeleted = da.Update(tableData, strTableName)

        End If
        Return rowsdeleted
    End Function

    ''' <summary>
    ''' Returns XML holding the table's first row, or only an empty root when the table has no rows.
    ''' The second DataSet has the default name NewDataSet, so the result has the three-level shape
    ''' AddRecord and WriteToDB read.
    ''' </summary>
    Public Shared Function CloneRecord(ByVal strTableName As String, Optional ByVal connType As Integer = 1, Optional ByVal DBPAth As String = "") As String
        Dim strSQL As String
        Dim rtnStr As String
        strSQL = "select  top 1  * from [" & strTableName & "]"
        If (connType <> 2) Then

            Dim cn As New SqlConnection
            cn.ConnectionString = ConnectToDB(DBPAth)
            Dim tblNew As New DataTable
            Dim tableData As New DataSet(strTableName)
            Dim da As New SqlDataAdapter(strSQL, cn)
            Dim da1 As New SqlDataAdapter(strSQL, cn)
            Dim newds As New DataSet
            da.Fill(tableData, strTableName)
            ' Clone copies the columns and constraints but no rows. da1 then fills the same row
            ' into the copy under the table's name.
            tblNew = tableData.Tables(0).Clone
            newds.Tables.Add(tblNew)
            da1.Fill(newds, strTableName)
            rtnStr = newds.GetXml()
            cn.Close()
            cn = Nothing
        Else
            Dim cn As New OleDbConnection
            cn.ConnectionString = ConnectToDB(DBPAth)
            Dim tblNew As New DataTable
            Dim tableData As New DataSet(strTableName)
            Dim da As New OleDbDataAdapter(strSQL, cn)
            Dim da1 As New OleDbDataAdapter(strSQL, cn)
            Dim newds As New DataSet
            da.Fill(tableData, strTableName)
            tblNew = tableData.Tables(0).Clone
            newds.Tables.Add(tblNew)
            da1.Fill(newds, strTableName)
            rtnStr = newds.GetXml()
            cn.Close()
            cn = Nothing
        End If

        Return rtnStr
    End Function

    ''' <summary>
    ''' Like WriteToDB, but applies the same XML values to every row matched by strwhere, saving
    ''' after each row. With no match, it inserts through AddRecord and returns that key. Elements
    ''' must be three levels deep and named after columns.
    ''' </summary>
    Public Shared Function WriteToDBBatch(ByVal strtable As String, ByVal lxmlstr As String, _
                                          Optional ByVal strwhere As String = "", Optional ByVal connType As Integer = 1, _
                                          Optional ByVal DBPAth As String = "") As String

        Try
            Dim xml As XmlDocument = New XmlDocument
            If Len(Trim(strwhere)) > 0 Then
                strwhere = "WHERE " & strwhere
            Else
                strwhere = ""
            End If

            Dim strSQL As String
            strSQL = "SELECT * FROM " & strtable & " " & strwhere

            If (connType = 1) Then
                Using cn As SqlConnection = New SqlConnection()
                Dim ds As DataSet = New DataSet(strtable)
                Dim da As SqlDataAdapter = New SqlDataAdapter()
                cn.ConnectionString = ConnectToDB(DBPAth)
                da.SelectCommand = New SqlCommand(strSQL, cn)
                Dim cb As SqlCommandBuilder = New SqlCommandBuilder(da)
                da.TableMappings.Add(strtable, strtable)
                cn.Open()
                da.Fill(ds, strtable)

                If ds.Tables(0).Rows.Count = 0 Then

                    WriteToDBBatch = AddRecord(strtable, lxmlstr, connType, "", True, DBPAth)
                    Exit Function
                End If
                Dim i As Long
                For i = 0 To ds.Tables(0).Rows.Count - 1
                    ' The XML is parsed again on every pass; the values written are the same for
                    ' each row.
                    xml.LoadXml(lxmlstr)
                    Dim NL As XmlNodeList
                    NL = xml.SelectNodes("/*/*/*")
                    Dim count, j
                    Dim ColumnName As String
                    ds.Tables(0).Rows(i).BeginEdit()

                    count = NL.Count

                    ColumnName = ""
                    Dim InnerText As String
                    InnerText = ""
                    Dim ColDataType, NewVal

                    For j = 0 To count - 1
                        ColumnName = NL.Item(j).Name
                        InnerText = NL.Item(j).InnerText
                        ColDataType = ds.Tables(0).Columns(ColumnName).DataType
                        Try
                            If InnerText = "NULL" Then
                                NewVal = DBNull.Value
                            Else
                                NewVal = Convert.ChangeType(InnerText, ColDataType)
                            End If
                        Catch
                            If (ColDataType.FullName = System.Type.GetType("System.DateTime").FullName) Then
                                NewVal = DBNull.Value
                            ElseIf (ColDataType.FullName = System.Type.GetType("System.Guid").FullName) Then
                                NewVal = New Guid(InnerText)
                            ElseIf (ColDataType.FullName = System.Type.GetType("System.Double").FullName) Then
                                NewVal = DBNull.Value
                            ElseIf (ColDataType.FullName = System.Type.GetType("System.Decimal").FullName) Then
                                NewVal = DBNull.Value
                            Else
                                NewVal = DBNull.Value
                            End If
                        End Try


                        ds.Tables(0).Rows(i)(ColumnName) = NewVal
                    Next

                    ds.Tables(0).Rows(i).EndEdit()
                    ' Each Update sends only the row edited in this pass, since earlier rows are
                    ' already saved and unchanged.
                    da.Update(ds, strtable)
                    ' After this close, later Update calls open and close the connection
                    ' themselves, as an adapter does with a closed connection.
                    cn.Close()
                Next
                End Using

            Else
                Dim ds As DataSet = New DataSet(strtable)
                Dim da As OleDbDataAdapter = New OleDbDataAdapter()
                Using cn As OleDbConnection = New OleDbConnection()
                cn.ConnectionString = ConnectToDB(DBPAth)
                da.SelectCommand = New OleDbCommand(strSQL, cn)
                Dim cb As OleDbCommandBuilder = New OleDbCommandBuilder(da)
                da.TableMappings.Add(strtable, strtable)
                cn.Open()
                da.Fill(ds, strtable)

                If ds.Tables(0).Rows.Count = 0 Then

                    WriteToDBBatch = AddRecord(strtable, lxmlstr, connType, "", True, DBPAth)
                    Exit Function
                End If
                Dim i As Long
                For i = 0 To ds.Tables(0).Rows.Count - 1
                    xml.LoadXml(lxmlstr)
                    Dim NL As XmlNodeList
                    NL = xml.SelectNodes("/*/*/*")
                    Dim count, j
                    Dim ColumnName As String
                    ds.Tables(0).Rows(i).BeginEdit()

                    count = NL.Count

                    ColumnName = ""
                    Dim InnerText As String
                    InnerText = ""
                    Dim ColDataType, NewVal

                    For j = 0 To count - 1
                        ColumnName = NL.Item(j).Name
                        InnerText = NL.Item(j).InnerText
                        ColDataType = ds.Tables(0).Columns(ColumnName).DataType
                        Try
                            If InnerText = "NULL" Then
                                NewVal = DBNull.Value
                            Else
                                NewVal = Convert.ChangeType(InnerText, ColDataType)
                            End If
                        Catch
                            If (ColDataType.FullName = System.Type.GetType("System.DateTime").FullName) Then
                                NewVal = DBNull.Value
                            ElseIf (ColDataType.FullName = System.Type.GetType("System.Guid").FullName) Then
                                NewVal = New Guid(InnerText)
                            ElseIf (ColDataType.FullName = System.Type.GetType("System.Double").FullName) Then
                                NewVal = DBNull.Value
                            ElseIf (ColDataType.FullName = System.Type.GetType("System.Decimal").FullName) Then
                                NewVal = DBNull.Value
                            Else
                                NewVal = DBNull.Value
                            End If
                        End Try


                        ds.Tables(0).Rows(i)(ColumnName) = NewVal
                    Next

                    ds.Tables(0).Rows(i).EndEdit()
                    da.Update(ds, strtable)
                    cn.Close()
                Next
                End Using

            End If

        Catch exp As Exception
            Throw
        End Try


    End Function

    ''' <summary>
    ''' Runs "Update strTable set strFields where strWhere" and returns the affected row count.
    ''' strFields is a raw SET list such as "Qty=5, Name='a'". A blank strWhere updates every row,
    ''' and a blank strFields leaves the SET keyword out.
    ''' </summary>
    Public Shared Function UpdateDB(ByVal strTable As String, ByVal strFields As String, _
                                          ByVal strWhere As String, Optional ByVal connType As Integer = 1, _
                                          Optional ByVal DBPAth As String = "") As Integer


        Dim strSQL As String
        Dim rowsUpdated As Integer

        If (connType <> 2) Then
            Using cn As SqlConnection = New SqlConnection(ConnectToDB(DBPAth))
            cn.Open()

            strSQL = "Update " & strTable
            If Trim(strFields) <> "" Then
                strSQL &= " set " & Trim(strFields)
            End If
            If Trim(strWhere) <> "" Then
                strSQL &= " where " & Trim(strWhere)
            End If
            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(strSQL, cn)

            rowsUpdated = cmd.ExecuteNonQuery()
            cn.Close()
            End Using
        Else
            Using cn As OleDbConnection = New OleDbConnection(ConnectToDB(DBPAth))

            cn.Open()
            strSQL = "Update " & strTable
            If Trim(strFields) <> "" Then
                strSQL &= " set " & Trim(strFields)
            End If
            If Trim(strWhere) <> "" Then
                strSQL &= " where " & Trim(strWhere)
            End If
            Dim cmd As oledb.OleDbCommand = New OleDb.OleDbCommand(strSQL, cn)
            rowsUpdated = cmd.ExecuteNonQuery()
            cn.Close()
            End Using
        End If

        Return rowsUpdated
    End Function
    ''' <summary>
    ''' Reads every column and row of one table through SqlClient with the default connection
    ''' string. It returns XML without a schema and reports the row count through lRecCount.
    ''' </summary>
    Public Shared Function GetXmlData(ByVal sTableName As String, Optional ByRef lRecCount As Long = 0)
        Dim myDataSet As DataSet = New DataSet(sTableName)
        Dim sw = New StringWriter()
        ' The empty table is added first so Fill puts the rows into it by name.
        myDataSet.Tables.Add(sTableName)
        Dim myDataAdapter As SqlDataAdapter = New SqlDataAdapter("SELECT * FROM [" & sTableName & "]", New SqlConnection(ConnectToDB()))
        ' Fill returns the number of rows added, which becomes lRecCount.
        lRecCount = myDataAdapter.Fill(myDataSet, sTableName)
        myDataSet.WriteXml(sw)
        Return sw.ToString()
    End Function

End Class
