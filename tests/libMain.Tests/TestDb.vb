Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The tests' own SQLite file, and the HTML a control renders.
Module TestDb
    ''' <summary>
    ''' These are the fixed keys of the two Comm_By_State rows, so tests can find each row by its
    ''' UID.
    ''' </summary>
    Public Const Uid1 As String = "6f9619ff-8b86-d011-b42d-00c04fc964ff"
    Public Const Uid2 As String = "0b7c5a3e-1d2f-4e5a-9b8c-7d6e5f4a3b2c"

    ' A fresh file with the tables the tests read and write; it is also the default connection.
    Function Create() As String
        ' A new name on every call keeps each test's rows apart from the others'.
        Dim f As String = IO.Path.Combine(IO.Path.GetTempPath(), "libMain_" & Guid.NewGuid().ToString("N") & ".db")
        ' The second member has no PAID_THRU, and item X is Type 1 but marked Deleted; tblLog
        ' starts empty, so its first rows get LogID 1 and 2.
        Exec(f, "CREATE TABLE Comm_By_State (UID GUID PRIMARY KEY, ID TEXT, COMPANY TEXT, LAST_UPDATED DATETIME, PAID_THRU DATETIME, BUSINESS SMALLINT, CONSUMER SMALLINT, CREDITOR SMALLINT, DEBTOR SMALLINT, Main_Rec INT, YRS_PRACT INT);" &
            "INSERT INTO Comm_By_State VALUES ('" & Uid1 & "', 'M100', 'Alder & Co', '2004-02-03 00:00:00', '2005-01-01 00:00:00', 1, 0, 0, 1, 1, 12);" &
            "INSERT INTO Comm_By_State VALUES ('" & Uid2 & "', 'M200', 'Birch LLP', '2004-03-04 00:00:00', NULL, 0, 1, 1, 0, 0, 3);" &
            "CREATE TABLE tblItems (ItemID INTEGER PRIMARY KEY, Code TEXT, Name TEXT, Type INT, Deleted BIT);" &
            "INSERT INTO tblItems (Code, Name, Type, Deleted) VALUES ('R', 'Red', 1, 0), ('G', 'Green', 1, 0), ('B', 'Blue', 2, 0), ('X', 'Gone', 1, 1);" &
            "CREATE TABLE TblQuestions (QuestionID INTEGER PRIMARY KEY, QuestionXML TEXT);" &
            "INSERT INTO TblQuestions VALUES (7, '<q>Years in practice?</q>');" &
            "CREATE TABLE tblLog (LogID INTEGER PRIMARY KEY, ClientID INT, Message TEXT, Type TEXT, LogAction TEXT, Source TEXT, DocID INT, UserID INT);")
        ' The string is in SQL Server form; of its keys only Data Source is used to reach the
        ' file, and the object itself is not kept.
        Dim db As New libMain.XMLDB("data source =" & f & ";initial catalog=abi;User ID=db_reader;")
        Return f
    End Function

    ' DBPath as the callers give it: none for the default connection (1), the file for Jet (2).
    Function DbPath(ByVal f As String, ByVal connType As Integer) As String
        ' For example, connType 2 and /tmp/a.db give \tmp\a.db followed by the Jet password key;
        ' any other connType gives the empty string.
        Return If(connType = 2, Replace(f, "/", "\") & ";Jet OLEDB:Database Password=<DB_PASSWORD>;", "")
    End Function

    Function Scalar(ByVal f As String, ByVal sql As String, Optional ByVal bScalar As Boolean = True) As Object
        ' This connection is opened directly on the file, so the checks do not go through the
        ' library under test.
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & f)
            cn.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(sql, cn)
                ' With bScalar False, the count of changed rows is returned instead of a value.
                Return If(bScalar, cmd.ExecuteScalar(), cmd.ExecuteNonQuery())
            End Using
        End Using
    End Function

    Sub Exec(ByVal f As String, ByVal sql As String)
        Scalar(f, sql, False)
    End Sub

    Function Html(ByVal c As Web.UI.Control) As String
        ' Rendering directly into a string writer gives the control's markup without a page.
        Dim sw As New IO.StringWriter()
        c.RenderControl(New Web.UI.HtmlTextWriter(sw))
        Return sw.ToString()
    End Function
End Module

' The library called under a configuration of the test's own: an application domain whose
' configuration file holds the given settings (key, value, key, value, ...).
Public Class Configured
    Inherits MarshalByRefObject

    Shared Function Create(ByVal ParamArray kv() As String) As Configured
        Dim f As String = IO.Path.GetTempFileName()
        ' Each key and value pair becomes an add element under appSettings.
        Dim cfg = <configuration><appSettings></appSettings></configuration>
        For i As Integer = 0 To UBound(kv) Step 2
            cfg.<appSettings>(0).Add(<add key=<%= kv(i) %> value=<%= kv(i + 1) %>/>)
        Next
        cfg.Save(f)
        Dim setup As New AppDomainSetup With {.ApplicationBase = AppDomain.CurrentDomain.BaseDirectory, .ConfigurationFile = f}
        ' The new domain shares this base directory, so it loads the same assemblies, but it reads
        ' its settings from the file just written; the returned object is a proxy whose calls run
        ' in that domain.
        Return AppDomain.CreateDomain(f, Nothing, setup).CreateInstanceAndUnwrap(GetType(Configured).Assembly.FullName, GetType(Configured).FullName)
    End Function

    Sub WriteToFileLog(ByVal sMessage As String, ByVal sLogName As String)
        libMain.libSecurity.WriteToFileLog(sMessage, sLogName)
    End Sub

    Function sendMessage(ByVal strFrom As String, ByVal strTo As String, ByVal strSubject As String, ByVal strBody As String) As Boolean
        Return libMain.libEmail.sendMessage(strFrom, strTo, strSubject, strBody)
    End Function
End Class
