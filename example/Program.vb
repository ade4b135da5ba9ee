Imports libMain
Imports libMain.libXMLFunctions

' A small caller of libMain: members kept in a SQLite file, read and written through XMLDB on the
' Jet connection (connType 2, the file as its DBPath), shown with a few of the text helpers.
Module Program
    Sub Main(ByVal args() As String)
        Dim strFile As String = IO.Path.GetFullPath(If(args.Length > 0, args(0), IO.Path.Combine(IO.Path.GetTempPath(), "libMain_example.db")))
        IO.File.Delete(strFile)
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & strFile)
            cn.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand("CREATE TABLE Members (MemberID INTEGER PRIMARY KEY, Name TEXT, City TEXT, State TEXT, Zip TEXT, Phone TEXT, Joined DATETIME);" &
                "INSERT INTO Members (Name, City, State, Zip, Phone, Joined) VALUES ('Ada Finch', 'Springfield', 'IL', '62701', '5551234567', '2001-04-05');", cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using

        ' A new member from XML, as a page builds it; AddRecord returns the new key.
        Dim strXml As String = puttxtinxml("", "Name", "Ben Ortiz")
        strXml = puttxtinxml(strXml, "City", "Dayton")
        strXml = puttxtinxml(strXml, "State", "OH")
        strXml = puttxtinxml(strXml, "Zip", "45402")
        strXml = puttxtinxml(strXml, "Phone", "5550001111")
        strXml = puttxtinxml(strXml, "Joined", "2003-09-10")
        Console.WriteLine("Added member " & XMLDB.AddRecord("Members", strXml, 2, "", True, strFile))

        ' The first member's phone changes.
        XMLDB.WriteToDB("Members", puttxtinxml("", "Phone", "5559876543"), "MemberID = 1", 2, strFile)

        Dim lCount As Long
        strXml = XMLDB.ReadfromDB("Members", "", "", "Name", False, lCount, "", "", "", 2, strFile)
        Console.WriteLine(lCount & " members:")
        For i As Integer = 1 To CInt(lCount)
            Dim strPhone As String = getTxtfromXML(strXml, "Phone", i)
            Console.WriteLine(Utilities.PadLeft(getTxtfromXML(strXml, "MemberID", i), 3, "0") & "  " & getTxtfromXML(strXml, "Name", i) & ", " &
                Utilities.FormatCSZ(getTxtfromXML(strXml, "City", i), getTxtfromXML(strXml, "State", i), getTxtfromXML(strXml, "Zip", i)).TrimEnd() & ", " &
                Utilities.FormatPhone(Left(strPhone, 3), Mid(strPhone, 4, 3), Mid(strPhone, 7)) & ", joined " & Utilities.formatCrtDate(getTxtfromXML(strXml, "Joined", i)))
        Next
    End Sub
End Module
