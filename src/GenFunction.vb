' General functions that the pages share: the session check, browser scripts, the error log and
' date parsing.
Public Class GenFunction

    ' Without a signed-in hospital and user the browser goes to the sign-in page and the request
    ' ends here, so nothing after this call runs.
    Public Sub CheckSession()
        Dim context As HttpContext = HttpContext.Current
        If context.Session("HoCode") Is Nothing OrElse context.Session("UserCode") Is Nothing Then
            context.Response.Redirect("~/Login.aspx", True)
        End If
    End Sub

    ' The script runs in the browser after full and partial postbacks. Each call gets its own key
    ' and ends its own statement, since the scripts are written one after another.
    Public Sub RunScript(page As Page, script As String, hasScriptTags As Boolean)
        If Not hasScriptTags Then script = script.TrimEnd().TrimEnd(";"c) & ";"
        ScriptManager.RegisterStartupScript(page, page.GetType(), Guid.NewGuid().ToString(), script, Not hasScriptTags)
    End Sub

    ' Appends a dated entry to the log file that web.config's LogFile setting names (relative to
    ' the site's folder). The end of a request by CheckSession's redirect is no error.
    Public Sub AddToLogFile(message As String, ex As Exception, source As String, detail As String)
        If TypeOf ex Is Threading.ThreadAbortException Then Return
        Dim path As String = IO.Path.GetFullPath(IO.Path.Combine(HttpRuntime.AppDomainAppPath, System.Configuration.ConfigurationManager.AppSettings("LogFile")))
        Dim entry As String = Date.Now.ToString("dd/MM/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & " " & message & Environment.NewLine
        If source <> "" Then entry &= "Source : " & source & Environment.NewLine
        If detail <> "" Then entry &= "Detail : " & detail & Environment.NewLine
        If ex IsNot Nothing Then entry &= ex.ToString() & Environment.NewLine
        SyncLock GetType(GenFunction)
            IO.File.AppendAllText(path, entry & Environment.NewLine)
        End SyncLock
    End Sub

    Public Function ConvertToDate(text As String, ByRef result As Date, format As String) As Boolean
        Return Date.TryParseExact(text, format, System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, result)
    End Function
End Class
