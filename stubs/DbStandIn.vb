' Stand-in: the common base of the System.Data.OleDb (Jet) and System.Data.SqlClient (SQL Server)
' stand-ins in OleDbStandIn.vb and SqlClientStandIn.vb, neither of which can run here. It hands the
' work on to the SQLite file named by the connection string's Data Source, through Mono.Data.Sqlite,
' and keeps the dialect the given SQL uses: TOP n, @@IDENTITY, #date#.
Namespace StandIn

    Public MustInherit Class StandInConnection
        Inherits Common.DbConnection
        Friend ReadOnly Inner As New Mono.Data.Sqlite.SqliteConnection()
        Private strConn As String

        Public Overrides Property ConnectionString As String
            Get
                Return strConn
            End Get
            Set(ByVal value As String)
                Dim strFile As String = ""
                strConn = value
                For Each strPart As String In Split(value, ";")
                    ' Only the Data Source key is kept, with backslashes turned into slashes; a
                    ' provider, catalog, user or password in the string has no effect here, where
                    ' the real providers use them.
                    If LCase(Trim(Split(strPart, "=")(0))) = "data source" Then strFile = Replace(Trim(Mid(strPart, InStr(strPart, "=") + 1)), "\", "/")
                Next
                ' GUIDs are kept as text, so a UID='...' comparison finds its row.
                Inner.ConnectionString = "Data Source=" & strFile & ";BinaryGUID=False"
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return Inner.Database
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return Inner.DataSource
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return Inner.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Overrides Sub Open()
            Inner.Open()
        End Sub

        Public Overrides Sub Close()
            Inner.Close()
        End Sub

        ' As the providers' connections do, disposing closes.
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Inner.ChangeDatabase(databaseName)
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As Common.DbTransaction
            Return Inner.BeginTransaction(isolationLevel)
        End Function
    End Class

    Public MustInherit Class StandInCommand
        Inherits Common.DbCommand
        Private ReadOnly Inner As New Mono.Data.Sqlite.SqliteCommand()
        Private cn As StandInConnection

        Public Overrides Property CommandText As String
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource
        ''' <summary>
        ''' The transaction set here is never handed to the SQLite command, so commands do not run
        ''' inside it as the providers' commands do.
        ''' </summary>
        Protected Overrides Property DbTransaction As Common.DbTransaction

        Public Overrides Property CommandTimeout As Integer
            Get
                Return Inner.CommandTimeout
            End Get
            Set(ByVal value As Integer)
                Inner.CommandTimeout = value
            End Set
        End Property

        Protected Overrides Property DbConnection As Common.DbConnection
            Get
                Return cn
            End Get
            Set(ByVal value As Common.DbConnection)
                cn = value
                Inner.Connection = If(cn Is Nothing, Nothing, cn.Inner)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As Common.DbParameterCollection
            Get
                Return Inner.Parameters
            End Get
        End Property

        Protected Overrides Function CreateDbParameter() As Common.DbParameter
            Return New Mono.Data.Sqlite.SqliteParameter()
        End Function

        Public Overrides Sub Cancel()
            Inner.Cancel()
        End Sub

        ''' <summary>
        ''' Prepare does nothing here, where the providers create a prepared version of the command
        ''' on the data source.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As Common.DbDataReader
            Return Translated().ExecuteReader(behavior)
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Return Translated().ExecuteNonQuery()
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Return Translated().ExecuteScalar()
        End Function

        ' The text outside quotes is read as Jet and SQL Server read it: SELECT [DISTINCT] TOP n
        ' becomes LIMIT n, @@IDENTITY the last row id, #date# a date text.
        Private Function Translated() As Mono.Data.Sqlite.SqliteCommand
            Dim parts() As String = Split(CommandText, "'")
            Dim strLimit As String = ""
            Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(parts(0), "^\s*select\s+(distinct\s+)?top\s+(\d+)\s", Text.RegularExpressions.RegexOptions.IgnoreCase)
            ' Only a TOP at the very start of the text becomes LIMIT; a TOP inside a subquery
            ' reaches SQLite unchanged, though Jet and SQL Server accept it there.
            If m.Success Then parts(0) = "SELECT " & m.Groups(1).Value & parts(0).Substring(m.Length) : strLimit = " LIMIT " & m.Groups(2).Value
            For i As Integer = 0 To UBound(parts) Step 2
                parts(i) = Text.RegularExpressions.Regex.Replace(parts(i), "@@IDENTITY", "last_insert_rowid()", Text.RegularExpressions.RegexOptions.IgnoreCase)
                parts(i) = Text.RegularExpressions.Regex.Replace(parts(i), "#([^#]+)#", Function(d) "'" & Date.Parse(d.Groups(1).Value, Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd HH:mm:ss") & "'")
            Next
            Inner.CommandText = Join(parts, "'") & strLimit
            Return Inner
        End Function
    End Class

    Public MustInherit Class StandInDataAdapter
        Inherits Common.DbDataAdapter
        Friend Updating As Action(Of Common.RowUpdatingEventArgs)

        Protected Overrides Sub OnRowUpdating(ByVal value As Common.RowUpdatingEventArgs)
            If Updating IsNot Nothing Then Updating(value)
        End Sub
    End Class

    ' Builds the insert, update and delete commands from the select's table and key, as the
    ' providers' command builders do; rows are found by their key alone.
    Public MustInherit Class StandInCommandBuilder
        Inherits Common.DbCommandBuilder

        Protected Sub New(ByVal da As StandInDataAdapter)
            QuotePrefix = "["
            QuoteSuffix = "]"
            ConflictOption = ConflictOption.OverwriteChanges
            DataAdapter = da
        End Sub

        Protected Overrides Sub ApplyParameterInfo(ByVal p As Common.DbParameter, ByVal row As DataRow, ByVal st As StatementType, ByVal whereClause As Boolean)
        End Sub

        Protected Overrides Function GetParameterName(ByVal i As Integer) As String
            Return "@p" & i
        End Function

        Protected Overrides Function GetParameterName(ByVal name As String) As String
            Return "@" & name
        End Function

        Protected Overrides Function GetParameterPlaceholder(ByVal i As Integer) As String
            Return "@p" & i
        End Function

        Protected Overrides Sub SetRowUpdatingHandler(ByVal adapter As Common.DbDataAdapter)
            If adapter Is DataAdapter Then
                CType(adapter, StandInDataAdapter).Updating = Nothing
            Else
                CType(adapter, StandInDataAdapter).Updating = AddressOf RowUpdatingHandler
            End If
        End Sub
    End Class

End Namespace
