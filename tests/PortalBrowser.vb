' A browser session on PP/Login.aspx: it posts the page's form back as the page's own script does, through the
' UpdatePanel (ScriptManager's partial postback), keeping the session cookie, the view state and event validation.
Public Class PortalBrowser
    ''' <summary>
    ''' PORTAL_URL replaces the default local address when it is set.
    ''' </summary>
    Public Shared ReadOnly Site As String = If(Environment.GetEnvironmentVariable("PORTAL_URL"), "http://127.0.0.1:8080")
    ''' <summary>
    ''' Redirects are not followed. The cookie container keeps the session cookie across every call
    ''' of this instance.
    ''' </summary>
    Private ReadOnly _client As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False, .CookieContainer = New CookieContainer()})
    ''' <summary>
    ''' Holds the "__" fields, such as view state and event validation. Open fills them and
    ''' hiddenField entries refresh them, because a partial Html does not carry them.
    ''' </summary>
    Private ReadOnly _hidden As New Dictionary(Of String, String)
    ' The page, or after a partial postback the refreshed UpdatePanel.
    Public Property Html As String = ""
    ''' <summary>
    ''' Holds the startup scripts of the last postback. After Open it holds the whole page, since
    ''' the inline scripts are part of it.
    ''' </summary>
    Public Property Scripts As String = ""
    ''' <summary>
    ''' Stays Nothing unless the last postback answered with a pageRedirect entry.
    ''' </summary>
    Public Property RedirectedTo As String

    ''' <summary>
    ''' The query is appended as given, for example "?Logout=1".
    ''' </summary>
    Public Function Open(Optional ByVal query As String = "") As PortalBrowser
        Html = _client.GetStringAsync(Site & "/PP/Login.aspx" & query).Result
        Scripts = Html
        ' Only fields whose names start with "__" are remembered. The other fields are read again
        ' from Html on each postback.
        For Each field In Fields(Html).Where(Function(f) f.Key.StartsWith("__"))
            _hidden(field.Key) = field.Value
        Next
        Return Me
    End Function

    ' Posts the form with the given control as the event target; a Nothing value leaves that field out (an unticked box).
    Public Function PostBack(ByVal target As String, ByVal ParamArray changes As String()) As PortalBrowser
        ' Starts from what the current Html would post, then overlays the stored hidden fields,
        ' which a refreshed panel lacks.
        Dim form = Fields(Html)
        For Each field In _hidden
            form(field.Key) = field.Value
        Next
        ' Changes come in name, value pairs, so "ddlinsurance", "AXA" sets one field.
        For i As Integer = 0 To changes.Length - 1 Step 2
            If changes(i + 1) Is Nothing Then form.Remove(changes(i)) Else form(changes(i)) = changes(i + 1)
        Next
        ' Names panel upd1 and the control that raised the postback, as ScriptManager does for an
        ' asynchronous request.
        form("scrptmgr") = "upd1|" & target
        form("__EVENTTARGET") = target
        form("__EVENTARGUMENT") = ""
        form("__ASYNCPOST") = "true"
        Dim request As New HttpRequestMessage(HttpMethod.Post, Site & "/PP/Login.aspx") With {.Content = New FormUrlEncodedContent(form)}
        ' Without this header the server answers with a full page, which the delta parser below
        ' cannot read.
        request.Headers.Add("X-MicrosoftAjax", "Delta=true")
        Dim delta As String = _client.Send(request).Content.ReadAsStringAsync().Result
        ' Both fields are reset so nothing from the previous postback survives into this one.
        Scripts = ""
        RedirectedTo = Nothing
        ' The answer is a run of length|type|id|content| entries.
        Dim pos As Integer = 0
        While pos < delta.Length
            ' Example: "5|updatePanel|upd1|hello|" gives bar1=1, bar2=13, bar3=18, length 5,
            ' content "hello", and pos=19+5+1=25. Because content is cut by length, bars inside it
            ' do no harm.
            Dim bar1 = delta.IndexOf("|"c, pos), bar2 = delta.IndexOf("|"c, bar1 + 1), bar3 = delta.IndexOf("|"c, bar2 + 1)
            Dim length = Integer.Parse(delta.Substring(pos, bar1 - pos))
            Dim type = delta.Substring(bar1 + 1, bar2 - bar1 - 1), id = delta.Substring(bar2 + 1, bar3 - bar2 - 1)
            Dim content = delta.Substring(bar3 + 1, length)
            Select Case type
                Case "updatePanel" : Html = content
                Case "hiddenField" : _hidden(id) = content
                Case "scriptStartupBlock" : Scripts &= content
                Case "pageRedirect" : RedirectedTo = content
                ' A server error surfaces as an exception, so the test fails instead of reading
                ' stale Html.
                Case "error" : Throw New Exception("the page failed: " & content)
            End Select
            pos = bar3 + 1 + length + 1
        End While
        Return Me
    End Function

    Public Function Text(ByVal id As String) As String
        ' Takes the first element with that id, up to the first "</div>" after it. The text is
        ' HTML-decoded and trimmed, and "" is returned when there is no match.
        Return WebUtility.HtmlDecode(Regex.Match(Html, "id=""" & id & """[^>]*>(.*?)</div>", RegexOptions.Singleline).Groups(1).Value).Trim()
    End Function

    Public Function IsChecked(ByVal id As String) As Boolean
        ' Matches only when id is the first attribute of the input tag.
        Return Regex.IsMatch(Html, "<input id=""" & id & """[^>]*checked=""checked""")
    End Function

    ' The fields a browser would send: inputs with their values, ticked boxes, each list's selected option.
    Private Shared Function Fields(ByVal html As String) As Dictionary(Of String, String)
        Dim form As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(html, "<input\b[^>]*>")
            ' A missing type gives "", so that input is posted with no value.
            Dim name = Attribute(input.Value, "name"), type = Attribute(input.Value, "type").ToLower()
            ' Unnamed and disabled inputs are skipped, as a browser skips them.
            If name = "" OrElse input.Value.Contains("disabled=") Then Continue For
            If type = "checkbox" Then
                ' An unticked box is left out, and a ticked box posts "on".
                If input.Value.Contains("checked=") Then form(name) = "on"
            ElseIf type = "hidden" OrElse type = "text" OrElse type = "password" Then
                form(name) = WebUtility.HtmlDecode(Attribute(input.Value, "value"))
            End If
        Next
        ' Matches only selects whose name attribute comes first.
        For Each list As Match In Regex.Matches(html, "<select name=""([^""]+)"".*?</select>", RegexOptions.Singleline)
            Dim selected = Regex.Match(list.Value, "<option selected=""selected"" value=""([^""]*)""")
            ' When no option is marked selected, the first option with a value is posted, as a
            ' browser does.
            If Not selected.Success Then selected = Regex.Match(list.Value, "<option[^>]* value=""([^""]*)""")
            If selected.Success Then form(list.Groups(1).Value) = WebUtility.HtmlDecode(selected.Groups(1).Value)
        Next
        Return form
    End Function

    Private Shared Function Attribute(ByVal tag As String, ByVal name As String) As String
        Return Regex.Match(tag, "\b" & name & "=""([^""]*)""").Groups(1).Value
    End Function
End Class
