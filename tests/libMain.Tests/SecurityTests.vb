Imports System.Web
Imports Xunit
Imports libMain

' libSecurity's file log, back-door checks and error-page scripts.
Public Class SecurityTests

    <Fact>
    Sub WriteToFileLog_AppendsWhenDebugIsOn_AndWritesNothingWhenOff()
        ' The trailing slash is needed because the log file is expected at the setting followed
        ' directly by the log name and .txt.
        Dim strDir As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N")) & "/"
        IO.Directory.CreateDirectory(strDir)
        ' The settings come from the configuration file of the domain that Configured creates, not
        ' from this test's own.
        Dim app As Configured = Configured.Create("Debug", "True", "DebugFilePath", strDir)
        app.WriteToFileLog("first entry", "site")
        app.WriteToFileLog("second entry", "site")
        Dim strLog As String = IO.File.ReadAllText(strDir & "site.txt")
        Assert.Contains(" -- first entry" & vbCrLf, strLog)
        ' The second entry follows the first, so the file is appended to rather than replaced.
        Assert.True(strLog.IndexOf("first entry") < strLog.IndexOf(" -- second entry" & vbCrLf))
        Configured.Create("Debug", "False", "DebugFilePath", strDir).WriteToFileLog("hidden entry", "quiet")
        ' With Debug off the log file is never created.
        Assert.False(IO.File.Exists(strDir & "quiet.txt"))
    End Sub

    ' NoBackDoor and NoBackDoor2 as a page calls them, in an ASP.NET application domain of their own.
    <Theory, InlineData(False), InlineData(True)>
    Sub NoBackDoor_LetsAUserOn_AndRedirectsOthers(ByVal bClear As Boolean)
        Dim strWeb As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        ' ApplicationHost loads the hosted type from the web root's bin folder, so the test's
        ' assemblies are copied there.
        IO.Directory.CreateDirectory(IO.Path.Combine(strWeb, "bin"))
        For Each strFile As String In IO.Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.dll")
            IO.File.Copy(strFile, IO.Path.Combine(strWeb, "bin", IO.Path.GetFileName(strFile)))
        Next
        Dim page As WebPage = Hosting.ApplicationHost.CreateApplicationHost(GetType(WebPage), "/", strWeb)
        ' A session holding USER_ID 5 passes: status 200 and no redirect location, hence the
        ' trailing space.
        Assert.Equal("200 ", page.Request(5, bClear))
        ' With no USER_ID, and also with 0, the page is redirected: NoBackDoor2 sends it to
        ' ClearSession.aspx and NoBackDoor to UserError.aspx.
        Assert.Equal("302 /" & If(bClear, "ClearSession.aspx", "UserError.aspx"), page.Request(Nothing, bClear))
        Assert.Equal("302 /" & If(bClear, "ClearSession.aspx", "UserError.aspx"), page.Request(0, bClear))
    End Sub

    <Fact>
    Sub TopUR_AndUR_SendTheWindowToTheErrorPage()
        Dim strEnd As String = "UserError.aspx?Source=Search&File=find.aspx&ex="" + encodeURIComponent(""Can\u0027t \u0022find\u0022"");</script>"
        Assert.Equal("<script language=javascript>var strMessage = encodeURIComponent(""Can\u0027t \u0022find\u0022""); window.top.location.href=""" & strEnd, libSecurity.TopUR("Search", "find.aspx", "Can't ""find"""))
        ' UR differs from TopUR only in sending the current window rather than the top one.
        Assert.Equal("<script language=javascript>var strMessage = encodeURIComponent(""Can\u0027t \u0022find\u0022""); window.location.href=""" & strEnd, libSecurity.UR("Search", "find.aspx", "Can't ""find"""))
    End Sub
End Class

' A page request in the hosted domain: a session, holding USER_ID unless it is Nothing.
Public Class WebPage
    Inherits MarshalByRefObject

    Public Function Request(ByVal userId As Object, ByVal bClear As Boolean) As String
        ' The context is built by hand and made current, so the library finds the request,
        ' response and session as it would on a real page.
        Dim ctx As New HttpContext(New HttpRequest("page.aspx", "http://localhost/page.aspx", ""), New HttpResponse(New IO.StringWriter()))
        Dim items As New SessionState.SessionStateItemCollection()
        If userId IsNot Nothing Then items("USER_ID") = userId
        SessionState.SessionStateUtility.AddHttpSessionStateToContext(ctx, New SessionState.HttpSessionStateContainer("s1", items, New HttpStaticObjectsCollection(), 20, True, HttpCookieMode.UseCookies, SessionState.SessionStateMode.InProc, False))
        HttpContext.Current = ctx
        If bClear Then libSecurity.NoBackDoor2() Else libSecurity.NoBackDoor()
        ' The status and redirect location come back as one plain string, which crosses the domain
        ' boundary as a value.
        Return ctx.Response.StatusCode & " " & ctx.Response.RedirectLocation
    End Function
End Class
