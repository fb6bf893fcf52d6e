' The running site as a browser drives it: one session, the form's fields from the last page, async postbacks.
Class Site
    Public Const Prefix = "ctl00$ContentPlaceHolder1$"
    Private ReadOnly Client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer}) With {
        .BaseAddress = New Uri(ConfigurationManager.AppSettings("SiteUrl"))}
    Public Fields As Dictionary(Of String, String)

    Function Open(Optional Path As String = "/Dietary/DietaryHome.aspx") As String
        Dim html = Client.GetStringAsync(Path).Result
        Fields = New Dictionary(Of String, String)
        For Each tag As Match In Regex.Matches(html, "<input [^>]*>")
            Dim attr = Function(n As String) Regex.Match(tag.Value, " " & n & "=""([^""]*)""").Groups(1).Value
            If attr("name") <> "" AndAlso attr("type") <> "button" AndAlso (attr("type") <> "checkbox" OrElse tag.Value.Contains("checked")) Then
                Fields(attr("name")) = If(attr("type") = "checkbox", "on", WebUtility.HtmlDecode(attr("value")))
            End If
        Next
        Return html
    End Function

    ' The async postback of UpdatePanel1 that the control Target raises.
    Function Post(Target As String) As String
        Dim form As New Dictionary(Of String, String)(Fields)
        form("ctl00$ScriptManager1") = Prefix & "UpdatePanel1|" & Prefix & Target
        form("__EVENTTARGET") = Prefix & Target
        form("__ASYNCPOST") = "true"
        Dim request As New HttpRequestMessage(HttpMethod.Post, "/Dietary/DietaryHome.aspx") With {
            .Content = New StringContent(String.Join("&", form.Select(Function(f) WebUtility.UrlEncode(f.Key) & "=" & WebUtility.UrlEncode(f.Value))),
                                         Text.Encoding.UTF8, "application/x-www-form-urlencoded")}
        request.Headers.Add("X-MicrosoftAjax", "Delta=true")
        Return Client.SendAsync(request).Result.Content.ReadAsStringAsync().Result
    End Function

    ' A page method called as the page's script calls it; returns its answer "d".
    Function Method(Name As String, Json As String) As String
        Dim answer = Client.PostAsync("/Dietary/DietaryHome.aspx/" & Name, New StringContent(Json, Text.Encoding.UTF8, "application/json")).Result
        Return New Web.Script.Serialization.JavaScriptSerializer().Deserialize(Of Dictionary(Of String, String))(answer.Content.ReadAsStringAsync().Result)("d")
    End Function

    ' The db_slno of each listed row, with its repeater item's name (ctl01, ctl02, ...).
    Shared Function Rows(Html As String) As Dictionary(Of Integer, String)
        Return Regex.Matches(Html, "RptrDietApp\$(ctl\d+)\$hdndbslno""[^>]* value=""(\d+)""").Cast(Of Match)().ToDictionary(
            Function(m) CInt(m.Groups(2).Value), Function(m) m.Groups(1).Value)
    End Function
End Class
