' Drives the page over HTTP as a browser does: one session cookie, and postbacks that carry the
' form's own fields (__VIEWSTATE, __EVENTVALIDATION, the boxes and the ticks).
Friend Class Browser
    Public Const Site As String = "http://127.0.0.1:8080"
    Public Const PagePath As String = "/IP/DischargeRelieveRequest.aspx"
    ''' <summary>
    ''' One container serves every request, so the session cookie set at sign-in travels with each
    ''' later request.
    ''' </summary>
    Private ReadOnly _cookies As New CookieContainer
    ''' <summary>
    ''' Html is the last full page received. Form reads its inputs, so every postback resends the
    ''' fields of that page.
    ''' </summary>
    Public Html As String
    ''' <summary>
    ''' Location is the Location header of the last response. It is only seen when follow is False,
    ''' because a followed redirect ends on the final page.
    ''' </summary>
    Public Location As String

    Public Function Open(path As String, Optional follow As Boolean = True) As String
        Return Send(path, Nothing, follow, False)
    End Function

    Public Sub SignIn(hoCode As String, Optional userCode As String = "U1")
        Open("/Login.aspx?HoCode=" & hoCode & "&UserCode=" & userCode)
    End Sub

    ' Posts the form back as it stands, with the given name/value pairs set on top.
    Public Function PostBack(ParamArray changes As String()) As String
        Return Send(PagePath, Form(changes), True, False)
    End Function

    ' The same as an UpdatePanel's partial postback, through the ScriptManager.
    Public Function PartialPostBack(button As String, ParamArray changes As String()) As String
        Dim fields As Dictionary(Of String, String) = Form(changes)
        ' The ScriptManager field names the panel and the control that caused the postback. The
        ' button's own name must be in the post for its click to be raised, and the value "x" is
        ' arbitrary.
        fields("ScriptManager1") = "UpdatePanel1|" & button
        fields("__ASYNCPOST") = "true"
        fields(button) = "x"
        Return Send(PagePath, fields, True, True)
    End Function

    ''' <summary>
    ''' Looking up an unticked box or a missing field throws KeyNotFoundException, because Form
    ''' leaves such fields out.
    ''' </summary>
    Public Function Field(name As String) As String
        Return Form({}).Item(name)
    End Function

    ' The grid's data rows as they are shown: the row's class, its cells' text and its tick box.
    Public Function Rows() As List(Of GridRow)
        Dim result As New List(Of GridRow)
        ' Data rows are the tr elements that carry a class. The pager row, with class pgr, is
        ' skipped. Singleline lets .*? match across line breaks.
        For Each row As Match In Regex.Matches(Html, "<tr class=""(\w+)"">(.*?)</tr>", RegexOptions.Singleline)
            If row.Groups(1).Value = "pgr" Then Continue For
            ' Markup inside a cell is stripped, so a cell that holds a link or an input gives only
            ' its text.
            Dim cells = Regex.Matches(row.Groups(2).Value, "<td[^>]*>(.*?)</td>", RegexOptions.Singleline).Cast(Of Match).
                Select(Function(c) Regex.Replace(c.Groups(1).Value, "<[^>]*>", "").Trim()).ToArray()
            ' When a row has no tick box, CheckName is "" and Checked is False.
            Dim check As Match = Regex.Match(row.Value, "<input[^>]*name=""([^""]*chkcheck)""[^>]*>")
            result.Add(New GridRow With {.CssClass = row.Groups(1).Value, .Cells = cells, .CheckName = check.Groups(1).Value,
                                         .Checked = check.Value.Contains("checked")})
        Next
        Return result
    End Function

    Public Function BillNumbers() As String()
        ' The bill number is the third cell, at index 2.
        Return Rows().Select(Function(r) r.Cells(2)).ToArray()
    End Function

    Private Function Form(changes As String()) As Dictionary(Of String, String)
        Dim fields As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim attributes = Regex.Matches(input.Value, "(\w+)=""([^""]*)""").Cast(Of Match).
                ToDictionary(Function(a) a.Groups(1).Value.ToLower(), Function(a) WebUtility.HtmlDecode(a.Groups(2).Value))
            Dim type As String = If(attributes.ContainsKey("type"), attributes("type"), "text")
            ' Submit and button inputs are left out, because a browser posts only the button that
            ' was clicked and the callers add that one through changes.
            If Not attributes.ContainsKey("name") OrElse type = "submit" OrElse type = "button" Then Continue For
            If type = "checkbox" Then
                ' A ticked box posts "on" and an unticked box posts nothing, as in a browser.
                If attributes.ContainsKey("checked") Then fields(attributes("name")) = "on"
            Else
                fields(attributes("name")) = If(attributes.ContainsKey("value"), attributes("value"), "")
            End If
        Next
        ' changes come as name/value pairs. For example, ("txtTo", "") empties a box and a Nothing
        ' value removes the field. An odd count throws IndexOutOfRangeException on the last name.
        For i As Integer = 0 To changes.Length - 1 Step 2
            If changes(i + 1) Is Nothing Then fields.Remove(changes(i)) Else fields(changes(i)) = changes(i + 1)
        Next
        Return fields
    End Function

    Private Function Send(path As String, fields As Dictionary(Of String, String), follow As Boolean, ajax As Boolean) As String
        Dim request As HttpWebRequest = WebRequest.CreateHttp(Site & path)
        request.CookieContainer = _cookies
        request.AllowAutoRedirect = follow
        If fields IsNot Nothing Then
            request.Method = "POST"
            request.ContentType = "application/x-www-form-urlencoded"
            If ajax Then request.Headers("X-MicrosoftAjax") = "Delta=true"
            ' Each key and value is percent-encoded and the pairs are joined with "&", giving the
            ' form-urlencoded body a browser sends.
            Dim body As Byte() = Text.Encoding.UTF8.GetBytes(String.Join("&", fields.Select(Function(f) Uri.EscapeDataString(f.Key) & "=" & Uri.EscapeDataString(f.Value))))
            Using stream As IO.Stream = request.GetRequestStream()
                stream.Write(body, 0, body.Length)
            End Using
        End If
        Dim response As HttpWebResponse
        Try
            response = CType(request.GetResponse(), HttpWebResponse)
        Catch ex As WebException When ex.Response IsNot Nothing
            ' An error status still carries a response, which is read like any other. A failure
            ' that produces no response propagates.
            response = CType(ex.Response, HttpWebResponse)
        End Try
        Using reader As New IO.StreamReader(response.GetResponseStream())
            Location = response.Headers("Location")
            Dim text As String = reader.ReadToEnd()
            ' The delta of a partial postback is returned but not stored, so Html and later
            ' postbacks keep the last full page.
            If Not ajax Then Html = text
            Return text
        End Using
    End Function
End Class

''' <summary>
''' One grid row as Rows reads it. CheckName is the posted name of the row's tick box.
''' </summary>
Friend Class GridRow
    Public CssClass As String
    Public Cells As String()
    Public CheckName As String
    Public Checked As Boolean
End Class
