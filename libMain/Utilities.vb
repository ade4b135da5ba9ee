''' <summary>
''' Shared helpers for a web application. They read single values through XMLDB; format dates,
''' money, phone numbers and city/state/zip text; build script blocks that raise alerts or redirect
''' to an error page; disable page controls; and overwrite then delete files. The libSecurity class
''' below adds database and text-file logging and session checks. Database reads come back as XML
''' that libXMLFunctions parses, and log records are built as XML with puttxtinxml and stored in
''' tblLog through XMLDB.AddRecord. WriteToLog's handler calls LogErrorMessage, which calls
''' WriteToLog again with Source "WriteToLog", and that Source check stops the chain after one
''' round.
''' </summary>
Public Class Utilities
    ''' <summary>
    ''' Asks XMLDB for strField from strTable, filtered by strWhere and ordered by strOrderBy. It
    ''' returns the text of the first strField node, or an empty string when the returned XML holds
    ''' no such node.
    ''' </summary>
    Public Shared Function dbLookupVal(ByVal strTable As String, ByVal strField As String, ByVal strWhere As String, Optional ByVal strOrderBy As String = "") As String
        Dim intCount As Integer
        Dim strXML As String
        Dim strRet As String

        strXML = XMLDB.ReadfromDBSchema(strTable, strField, strWhere, strOrderBy, False, 1, "", "", "", 1, "")

        ' Counting nodes first means getTxtfromXML is asked for item 1 only when the query matched
        ' something.
        intCount = libXMLFunctions.getNodeCount(strXML, strField)

        If intCount > 0 Then

            strRet = libXMLFunctions.getTxtfromXML(strXML, strField, 1)
        Else
            strRet = ""
        End If
        Return strRet

    End Function

    ''' <summary>
    ''' Prepends strPad until the length reaches intWidth and leaves longer text untouched; "7" with
    ''' width 3 and pad "0" gives "007". A multi-character pad can overshoot: "7" with width 4 and
    ''' pad "ab" becomes "ab7" and then "abab7".
    ''' </summary>
    Public Shared Function PadLeft(ByVal strText As String, ByVal intWidth As Integer, Optional ByVal strPad As String = " ") As String
        Dim strRet As String

        strRet = strText

        Do Until Len(strRet) >= intWidth
            strRet = strPad & strRet
        Loop

        Return strRet
    End Function


    ''' <summary>
    ''' Walks the first Len(nowdate) characters of the random number's text joined to the date-time
    ''' text. It keeps digits, turns every other character into "A" and returns the first ten
    ''' characters; a random value of 0.7055475 starts the code as "0A7055475".
    ''' </summary>
    Public Shared Function qnum()
        Dim qnumNum As Object
        Dim RndNum As Object
        Dim strQNUM As Object
        Dim i As Object
        RndNum = Rnd()
        Dim nowdate As String = Now

        For i = 1 To Len(nowdate)
            qnumNum = Mid(RndNum & nowdate, i, 1)
            ' The comparison is between one-character strings, so only "0" through "9" survive
            ' unchanged.
            If qnumNum < "0" Or qnumNum > "9" Then qnumNum = "A"
            strQNUM = Replace(strQNUM + qnumNum, " ", "")
            strQNUM = Replace(strQNUM, ":", "")
            strQNUM = Replace(strQNUM, "/", "")
        Next i
        Return Left(strQNUM, 10)
    End Function
    Public Shared Function nz(ByVal lstr As String, ByVal retVal As String) As String
        If lstr Is DBNull.Value Then
            Return retVal
        Else
            Return lstr
        End If
    End Function
    ''' <summary>
    ''' This overload also substitutes for an empty string or Nothing, since VB treats Nothing as
    ''' equal to "". retVal then comes back as its string form, so nz("", 0) gives "0".
    ''' </summary>
    Public Shared Function nz(ByVal lstr As String, ByVal retVal As Long) As String
        If lstr Is DBNull.Value Or lstr = "" Then
            Return retVal
        Else
            Return lstr
        End If
    End Function
    ''' <summary>
    ''' Adds 0.5 and floors, so halves always round upward. 2.5 gives 3 and -2.5 gives -2, whereas
    ''' Math.Round's default to-even rounding would give 2 and -2.
    ''' </summary>
    Public Shared Function roundNum(ByVal intNumber As Single) As Integer
        Return Math.Floor(intNumber + 0.5)

    End Function
    ''' <summary>
    ''' Reformats any text IsDate accepts as month/day/year, with month and day unpadded and the
    ''' full year; unparsable or blank text gives an empty string.
    ''' </summary>
    Public Shared Function formatCrtDate(ByVal strVal As String) As String
        Dim strRet As String
        Dim intday As Integer
        Dim intmonth As Integer
        Dim intyear As Integer
        If IsDate(Trim(strVal)) = True And Trim(strVal) <> "" Then
            intyear = DatePart(DateInterval.Year, CType(strVal, Date))
            intmonth = DatePart(DateInterval.Month, CType(strVal, Date))
            intday = DatePart(DateInterval.Day, CType(strVal, Date))

            strRet = CStr(intmonth) & "/" & CStr(intday) & "/" & CStr(intyear)
        Else
            strRet = ""
        End If

        Return strRet
    End Function
    ''' <summary>
    ''' In mode 1, "$1,234.5" becomes "1234.5". In any other mode, numeric text is shown with two
    ''' decimals by FormatCurrency under the current culture's currency settings.
    ''' </summary>
    Public Shared Function formatCurr(ByVal strVal As String, ByVal intAction As Integer) As String
        Dim strRet

        If intAction = 1 Then 'Prepare for DB Insert
            If Trim(strVal) <> "" Then
                strRet = Trim(strVal)
                strRet = Replace(strRet, "$", "")
                strRet = Replace(strRet, ",", "")
            Else
                ' Blank input yields the text NULL, not an empty string. No numeric check is made
                ' on this path, so other text passes through with only "$" and "," removed.
                strRet = "NULL"
            End If
        Else 'Make money look pretty for the user
            If Trim(strVal) <> "" And IsNumeric(Trim(strVal)) = True Then
                strRet = FormatCurrency(CDec(strVal), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            Else
                ' The display path also returns the text NULL, for blank and for non-numeric input
                ' alike.
                strRet = "NULL"
            End If
        End If

        Return strRet
    End Function
    ''' <summary>
    ''' Unlike dbLookupVal, returns the raw XML from XMLDB rather than a node's text, so callers
    ''' must parse it themselves.
    ''' </summary>
    Public Shared Function getValue(ByVal strTables As String, ByVal strWhere As String, ByVal strReturnVal As String) As String
        Dim strRet As String

        strRet = XMLDB.ReadfromDBSchema(strTables, strReturnVal, strWhere, "", False, 1, "", "", "", 1, "")

        Return strRet

    End Function
    ''' <summary>
    ''' Returns a script block for writing into a page that shows message in a browser alert.
    ''' JsString escapes the message so quotes, backslashes, line breaks or a closing tag inside it
    ''' cannot end the string or the block early.
    ''' </summary>
    Public Shared Function Alert(ByVal message As String) As String

        Dim strAlerttext As String

        strAlerttext = "<script language='javascript'>" & _
      "alert('" & JsString(message) & "')" & "</script>"


        Return strAlerttext
    End Function

    Private Shared Function JsString(ByVal strText As String) As String
        Dim sb As New System.Text.StringBuilder
        Dim c As Char
        If strText Is Nothing Then Return ""
        For Each c In strText
            Dim intCode As Integer = AscW(c)
            If intCode < 32 OrElse c = "'"c OrElse c = """"c OrElse c = "\"c OrElse c = "<"c OrElse c = ">"c OrElse c = "&"c OrElse intCode = &H2028 OrElse intCode = &H2029 Then
                sb.Append("\u")
                sb.Append(intCode.ToString("x4"))
            Else
                sb.Append(c)
            End If
        Next
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Recurses into each control's children before checking the control itself, so controls nested
    ''' at any depth inside containers are disabled too. Matching is on TypeName, the exact class
    ''' name, so a subclass with a different name stays enabled.
    ''' </summary>
    Public Shared Sub DisablePageControls(ByVal oControls As System.Web.UI.ControlCollection)

        Dim sCtlType As String
        Dim oTextBox As System.Web.UI.WebControls.TextBox
        Dim oButton As System.Web.UI.WebControls.Button
        Dim oImageButton As System.Web.UI.WebControls.ImageButton
        Dim oLinkButton As System.Web.UI.WebControls.LinkButton
        Dim oImage As System.Web.UI.WebControls.Image
        Dim oCheckBox As System.Web.UI.WebControls.CheckBox
        Dim oDropDownList As System.Web.UI.WebControls.DropDownList
        Dim oListBox As System.Web.UI.WebControls.ListBox

        Dim oControl As System.Web.UI.Control

        For Each oControl In oControls
            DisablePageControls(oControl.Controls)
            sCtlType = TypeName(oControl)
            Select Case sCtlType
                Case "TextBox"
                    oTextBox = oControl
                    oTextBox.Enabled = False
                Case "Button"
                    oButton = oControl
                    oButton.Enabled = False
                Case "ImageButton"
                    oImageButton = oControl
                    oImageButton.Enabled = False
                Case "LinkButton"
                    oLinkButton = oControl
                    oLinkButton.Enabled = False
                Case "Image"
                    oImage = oControl
                    oImage.Enabled = False
                Case "CheckBox"
                    oCheckBox = oControl
                    oCheckBox.Enabled = False
                Case "DropDownList"
                    oDropDownList = oControl
                    oDropDownList.Enabled = False
                Case "ListBox"
                    oListBox = oControl
                    oListBox.Enabled = False
            End Select
        Next oControl


    End Sub
    ''' <summary>
    ''' Overwrites every byte of the file once per pass, flushing after each pass, then deletes it.
    ''' Returns True only when opening, every write and the delete all succeed; any exception yields
    ''' False.
    ''' </summary>
    Public Shared Function WipeFile(ByVal lfile As String, ByVal lNumWipes As Integer) As Boolean
        Dim fs As System.IO.FileStream
        Dim l As Long
        Dim l2 As Long
        Dim i As Integer
        Dim b() As Byte
        Dim wiped As Boolean = False
        l = 0
        i = 0

        ' Make sure we have a valid int for wipes
        If lNumWipes < 1 Then
            ' The pass count is clamped into 1 to 255, so every pass number fits in a byte.
            lNumWipes = 1
        End If
        If lNumWipes > Byte.MaxValue Then
            lNumWipes = Byte.MaxValue
        End If


        Try
            ' FileShare.None blocks other openers of the file while it is being overwritten.
            fs = New System.IO.FileStream(lfile, System.IO.FileMode.Open, System.IO.FileAccess.Write, System.IO.FileShare.None)

            ' ReDim sets the upper bound, so b holds lNumWipes + 1 entries; for lNumWipes = 3 the
            ' passes write 0, 1, 2 and 3 over the whole file.
            ReDim b(lNumWipes)

            For i = 0 To b.Length - 1
                b(i) = i
            Next

            ' The length is read once, so each pass rewrites exactly the original size starting
            ' from offset 0.
            l = fs.Length

            ' Run through the wipe process
            For i = 0 To b.Length - 1
                fs.Seek(0, IO.SeekOrigin.Begin)

                For l2 = 1 To l
                    fs.WriteByte(b(i))
                Next

                fs.Flush()
            Next

            fs.Flush()
            fs.Close()

            System.IO.File.Delete(lfile)
            wiped = True
        Catch ex As Exception
            ' fs is still Nothing when the open itself failed, hence the check before closing.
            If Not fs Is Nothing Then fs.Close()
            wiped = False
        End Try

        Return wiped
    End Function

    ''' <summary>
    ''' Joins the parts as "City, ST  zip" with two spaces before the zip and a trailing CrLf,
    ''' skipping blank parts; "A", "B", "C" gives "A, B  C" plus CrLf. With all three blank, the
    ''' result is just CrLf.
    ''' </summary>
    Public Shared Function FormatCSZ(ByVal City, ByVal state, ByVal zip) As String
        Dim result As String

        Dim formatted As String

        Try

            If Len(Trim(City)) > 0 Then
                formatted = City & ", "
            End If

            If Len(Trim(state)) > 0 Then
                formatted = formatted & state & "  "
            End If

            If Len(Trim(zip)) > 0 Then
                formatted = formatted & zip
            End If

            formatted = formatted & vbCrLf

            result = formatted

        Catch ex As System.Exception
            GoTo Error2
        End Try
Error2:
        Return result

    End Function

    ''' <summary>
    ''' Builds "(area) val1-val2", so "555", "123", "4567" gives "(555) 123-4567". Area is trimmed
    ''' before use but Val1 and Val2 go in as given, and all-blank input returns Nothing.
    ''' </summary>
    Public Shared Function FormatPhone(ByVal Area As String, ByVal Val1 As String, ByVal Val2 As String) As String
        Dim result As String
        Dim formatted As String

        Try

            If Trim(Area) <> "" Then
                formatted = "(" & Trim(Area) & ") "
            End If

            If Trim(Val1) <> "" Then
                formatted = formatted & Val1 & "-"
            End If

            If Trim(Val2) <> "" Then
                formatted = formatted & Val2
            End If

            result = formatted

        Catch ex As System.Exception
            GoTo Error2
        End Try
Error2:
        Return result

    End Function

    Public Shared Function popDropDown()

    End Function
End Class


#Region "Secure Stuff"

''' <summary>
''' Holds WriteToLog and LogErrorMessage, the database log path, and WriteToFileLog, the text-file
''' log gated by configuration. NoBackDoor, NoBackDoor2, TopUR and UR send users to the error or
''' clear-session pages.
''' </summary>
Public Class libSecurity

    ''' <summary>
    ''' Each puttxtinxml call takes the XML built so far and returns it with one more field added.
    ''' The finished record, which always includes DocID (0 by default), is inserted into tblLog.
    ''' </summary>
    Public Shared Sub WriteToLog(ByVal ClientID As Long, ByVal sMessage As String, ByVal Type As String, ByVal LogAction As String, ByVal Source As String, ByVal UserID As Long, Optional ByVal DocID As Long = 0)
        Dim currentLogXML As String


        Try
            currentLogXML = libXMLFunctions.puttxtinxml(currentLogXML, "ClientID", ClientID)
            currentLogXML = libXMLFunctions.puttxtinxml(currentLogXML, "Message", sMessage)
            currentLogXML = libXMLFunctions.puttxtinxml(currentLogXML, "Type", Type)
            currentLogXML = libXMLFunctions.puttxtinxml(currentLogXML, "LogAction", LogAction)
            currentLogXML = libXMLFunctions.puttxtinxml(currentLogXML, "Source", Source)
            currentLogXML = libXMLFunctions.puttxtinxml(currentLogXML, "DocID", DocID)


            currentLogXML = libXMLFunctions.puttxtinxml(currentLogXML, "UserID", UserID)


            XMLDB.AddRecord("tblLog", currentLogXML, 1, "", True, "")
        Catch ex As Exception
            ' a failure to log its own failure is not logged again, or the two would recurse
            If Source <> "WriteToLog" Then LogErrorMessage(ex, "WriteToLog", 2)

        End Try

    End Sub


    ''' <summary>
    ''' Only when the Debug app setting is true, appends a timestamped line to DebugFilePath plus
    ''' sLogName plus ".txt", or to sFilePath when one is given; otherwise it does nothing.
    ''' </summary>
    Public Shared Sub WriteToFileLog(ByVal sMessage As String, ByVal sLogName As String, Optional ByVal sFilePath As String = "")
        Dim sFile As String
        Dim sErrFile As String

        Dim dtStartTime As Date
        Dim dtCurrTime As Date
        Dim sTimeoutMsg As String

        Dim oStream As System.IO.FileStream
        Dim oTextWriter As System.IO.StreamWriter


        Dim bDebug As Boolean = System.Configuration.ConfigurationSettings.AppSettings("Debug")

        sTimeoutMsg = "File access timeout."

        If bDebug Then
            Try

                If sFilePath = "" Then
                    sFile = System.Configuration.ConfigurationSettings.AppSettings("DebugFilePath") & sLogName & ".txt"
                Else
                    sFile = sFilePath
                End If

                dtStartTime = Date.Now
                dtCurrTime = Date.Now

                'Try to open log file
                Do
                    Try
                        'Check for 10 second timeout
                        If Math.Floor((dtCurrTime.Ticks - dtStartTime.Ticks) / TimeSpan.TicksPerSecond) > 10 Then
                            Throw New Exception(sTimeoutMsg)
                        End If

                        oStream = System.IO.File.Open(sFile, System.IO.FileMode.Append, System.IO.FileAccess.Write)
                        Exit Do
                    Catch ex As Exception
                        'Write error log if cannot write to File Log
                        sErrFile = System.Configuration.ConfigurationSettings.AppSettings("DebugFilePath") & "WriteToFileLog_Function.txt"

                        oStream = System.IO.File.Open(sErrFile, System.IO.FileMode.Append, System.IO.FileAccess.Write)

                        oTextWriter = New System.IO.StreamWriter(oStream)


                        oTextWriter.BaseStream.Seek(0, IO.SeekOrigin.End)
                        oTextWriter.Write(Date.Now() & "Error: " & ex.Message & vbCrLf)
                        oTextWriter.Write(Date.Now() & "Source: " & ex.Source & vbCrLf)
                        oTextWriter.Write(Date.Now() & "Stack: " & ex.StackTrace & vbCrLf)


                        oTextWriter.Close()
                        oStream.Close()

                        If ex.Message = sTimeoutMsg Then
                            Exit Sub
                        End If
                    End Try

                    ' Refreshing the time at the end of each pass lets the next check at the top
                    ' see how long the failed attempts have taken.
                    dtCurrTime = Date.Now
                Loop

                oTextWriter = New System.IO.StreamWriter(oStream)

                oTextWriter.BaseStream.Seek(0, IO.SeekOrigin.End)
                oTextWriter.Write(Date.Now() & " -- " & sMessage & vbCrLf)

                oTextWriter.Close()
                oStream.Close()

            Catch ex As Exception
                ' Any other failure is written to the function's own error file. An exception
                ' raised while writing that file is not caught here and reaches the caller.
                sFile = System.Configuration.ConfigurationSettings.AppSettings("DebugFilePath") & "WriteToFileLog_Function.txt"

                oStream = System.IO.File.Open(sFile, System.IO.FileMode.Append, System.IO.FileAccess.Write)

                oTextWriter = New System.IO.StreamWriter(oStream)

                oTextWriter.BaseStream.Seek(0, IO.SeekOrigin.End)
                oTextWriter.Write(Date.Now() & "Error: " & ex.Message & vbCrLf)
                oTextWriter.Write(Date.Now() & "Source: " & ex.Source & vbCrLf)
                oTextWriter.Write(Date.Now() & "Stack: " & ex.StackTrace & vbCrLf)

                oTextWriter.Close()
                oStream.Close()

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Redirects to UserError.aspx when the session's USER_ID is missing, zero or not convertible
    ''' to Long; the Try turns a failed conversion into 0. Response.Redirect with one argument ends
    ''' the current request, so code after a call runs only for a signed-in user.
    ''' </summary>
    Public Shared Sub NoBackDoor()
        Dim lngUserID As Long
        Dim Session As System.Web.SessionState.HttpSessionState = System.Web.HttpContext.Current.Session

        Try
            lngUserID = Session("USER_ID")
        Catch ex As Exception
            lngUserID = 0
        End Try

        If lngUserID = 0 Then
            'User DOES NOT have a valid UserID
            'They are kicked to the Error page
            Dim Response As System.Web.HttpResponse = System.Web.HttpContext.Current.Response
            Response.Redirect("UserError.aspx")

        End If
    End Sub


    Public Shared Sub NoBackDoor2()
        'This no back door doesn't forward to the error page
        'it forwards to the clear session page so we don't end up with an infinite loop
        'between a page forwarding to the error page and the error page forwarding to that page
        Dim lngUserID As Long
        Dim Session As System.Web.SessionState.HttpSessionState = System.Web.HttpContext.Current.Session

        Try
            lngUserID = Session("USER_ID")
        Catch ex As Exception
            lngUserID = 0
        End Try

        If lngUserID = 0 Then
            'User DOES NOT have a valid UserID
            Dim Response As System.Web.HttpResponse = System.Web.HttpContext.Current.Response
            Response.Redirect("ClearSession.aspx")
        End If

    End Sub

    ''' <summary>
    ''' Returns a script that moves the topmost window, out of any frames, to UserError.aspx with
    ''' Source, File and ex in the query string. The message is escaped by JsString for the
    ''' JavaScript literal and then URL-encoded in the browser, while Source and File get only
    ''' JsString escaping.
    ''' </summary>
    Public Shared Function TopUR(ByVal strSource As String, ByVal strFile As String, ByVal strMessage As String)
        Dim result As String

        result = "<script language=javascript>"
        result = result & "var strMessage = encodeURIComponent(""" & JsString(strMessage) & """); "
        result = result & "window.top.location.href=""UserError.aspx?Source=" & JsString(strSource)
        result = result & "&File=" & JsString(strFile)
        result = result & "&ex="" + encodeURIComponent(""" & JsString(strMessage) & """);"
        result = result & "</script>"

        Return result

    End Function
    ''' <summary>
    ''' Same as TopUR, but changes only the current window or frame's location.
    ''' </summary>
    Public Shared Function UR(ByVal strSource As String, ByVal strFile As String, ByVal strMessage As String)
        Dim result As String

        result = "<script language=javascript>"
        result = result & "var strMessage = encodeURIComponent(""" & JsString(strMessage) & """); "
        result = result & "window.location.href=""UserError.aspx?Source=" & JsString(strSource)
        result = result & "&File=" & JsString(strFile)
        result = result & "&ex="" + encodeURIComponent(""" & JsString(strMessage) & """);"
        result = result & "</script>"

        Return result

    End Function

    ''' <summary>
    ''' Same escaping as Utilities.JsString; each class keeps its own private copy, so a change to
    ''' one must be made to the other to keep them matching.
    ''' </summary>
    Private Shared Function JsString(ByVal strText As String) As String
        Dim sb As New System.Text.StringBuilder
        Dim c As Char
        If strText Is Nothing Then Return ""
        For Each c In strText
            Dim intCode As Integer = AscW(c)
            If intCode < 32 OrElse c = "'"c OrElse c = """"c OrElse c = "\"c OrElse c = "<"c OrElse c = ">"c OrElse c = "&"c OrElse intCode = &H2028 OrElse intCode = &H2029 Then
                sb.Append("\u")
                sb.Append(intCode.ToString("x4"))
            Else
                sb.Append(c)
            End If
        Next
        Return sb.ToString()
    End Function
    ''' <summary>
    ''' Logs the exception message and stack trace as type ERROR, passing ex.Source as LogAction and
    ''' the caller's Source through. A numeric SessionID goes on as WriteToLog's DocID; anything
    ''' else leaves DocID at 0.
    ''' </summary>
    Public Shared Sub LogErrorMessage(ByVal ex As Exception, ByVal Source As String, ByVal UserID As Long, Optional ByVal ClientID As Long = 0, Optional ByVal SessionID As String = "")

        If SessionID = "" Or Not IsNumeric(SessionID) Then
            WriteToLog(ClientID, ex.Message & vbCrLf & ex.StackTrace, "ERROR", ex.Source, Source, UserID)
        Else
            WriteToLog(ClientID, ex.Message & vbCrLf & ex.StackTrace, "ERROR", ex.Source, Source, UserID, SessionID)
        End If

    End Sub

End Class

#End Region
