' Drives the page served by run.sh over HTTP, as a browser does, against the sample data (db/data.sql).
Public Class DiscountVoucherSearchTests

    ''' <summary>
    ''' Requires the site from run.sh to be listening here with the sample data loaded.
    ''' </summary>
    Private Const PageUrl As String = "http://127.0.0.1:8080/IP/DiscountVoucherSearch.aspx"

    ''' <summary>
    ''' The cookie container keeps the ASP.NET session cookie, so the GET and the POST in Search
    ''' share one session and its HoCode. xUnit creates a new class instance per test, so each test
    ''' gets its own client and session.
    ''' </summary>
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})

    <Fact>
    Public Sub OpeningThePageShowsTheSearchForm()
        Dim page As String = client.GetStringAsync(PageUrl).Result

        Assert.Contains("<input type=""text"" name=""txtfrom"" id=""txtfrom"" readonly=""readonly""", page)
        Assert.Contains("<input type=""text"" name=""txtto"" id=""txtto"" readonly=""readonly""", page)
        Assert.Matches("<option value=""C"">Cash</option>\s*<option value=""R"">Credit</option>\s*<option value=""Q"">All</option>", page)
        Assert.Contains("id=""btnadvsearch""", page)
    End Sub

    <Fact>
    Public Sub SearchListsTheReceiptsAndRunsThePageScripts()
        Dim reply As String = Search("01/03/2026", "31/03/2026", "Q", "", "", "")

        ' Splitting on the row's opening text and dropping the first piece leaves one string per
        ' result row. Each string starts right after class="Selectedrow".
        Dim rows As String() = Regex.Split(reply, "<tr class=""Selectedrow""").Skip(1).ToArray()
        Assert.Equal(2, rows.Length)
        ' A plain row's style string is empty, so after the split the row begins with whitespace
        ' and ">".
        Assert.Matches("^\s*>\s*<td[^>]*>\s*IR/1001\s*</td>\s*<td[^>]*>\s*02/03/2026\s", rows(0))
        Assert.Matches(">\s*1500.00\s*<[\s\S]*>\s*250.50\s*<[\s\S]*>\s*Cash\s*<", rows(0))
        Assert.DoesNotContain("Cancelled", rows(0))
        ' A cancelled row begins with the style attribute that __DataBind__control15 writes for
        ' IRC_CANCEL "C".
        Assert.StartsWith(vbCrLf & "               style='color:Red;font-weight:bold;'", rows(1))
        Assert.Matches(">\s*31/03/2026\s[\s\S]*>\s*3200.75\s*<[\s\S]*>\s*400.00\s*<[\s\S]*>\s*Credit\s*<[\s\S]*Cancelled", rows(1))
        ' A delta reply lists startup scripts as pipe-separated fields. ScriptContentNoTags
        ' appears because GenFunction.RunScript passes True for adding script tags.
        Assert.Contains("|scriptStartupBlock|ScriptContentNoTags|dateload()|", reply)
        Assert.Contains("|scriptStartupBlock|ScriptContentNoTags|setPageNation()|", reply)
    End Sub

    ''' <summary>
    ''' Each case gives the six search inputs and the expected receipt numbers, space-separated in
    ''' page order. An empty string means no rows.
    ''' </summary>
    <Theory>
    <InlineData("01/03/2026", "31/03/2026", "Q", "", "", "", "IR/1001 IR/1002")>
    <InlineData("01/03/2026", "", "Q", "", "", "", "IR/1001 IR/1002 IR/1003")>
    <InlineData("", "", "Q", "1003", "", "", "IR/1003")>
    <InlineData("", "", "Q", "", "P1002", "", "IR/1002")>
    <InlineData("", "", "Q", "", "", "mary o'b", "IR/1002")>
    <InlineData("", "", "C", "", "", "", "IR/1001")>
    <InlineData("", "", "R", "", "", "", "IR/1002 IR/1003")>
    <InlineData("", "", "Q", "", "", "", "IR/1001 IR/1002 IR/1003")>
    <InlineData("", "", "Q", "", "", "nobody", "")>
    Public Sub FilterPicksTheSessionHospitalsMatchingReceipts(ByVal from As String, ByVal [to] As String, ByVal type As String,
                                                              ByVal receipt As String, ByVal patient As String, ByVal name As String,
                                                              ByVal expected As String)
        Dim reply As String = Search(from, [to], type, receipt, patient, name)

        ' Collects every cell text shaped like IR/ followed by digits, in the order it appears.
        Dim found = Regex.Matches(reply, ">\s*(IR/\d+)\s*<").Select(Function(m) m.Groups(1).Value)
        Assert.Equal(expected, String.Join(" ", found))
    End Sub

    ' Opens the page, then presses Search as the browser does: an async postback from updatepanel1.
    Private Function Search(ByVal from As String, ByVal [to] As String, ByVal type As String,
                            ByVal receipt As String, ByVal patient As String, ByVal name As String) As String
        Dim page As String = client.GetStringAsync(PageUrl).Result
        ' ScriptManager1 names the panel and the posting control. __ASYNCPOST, together with the
        ' X-MicrosoftAjax header, asks for a partial-update reply, and the button's name and
        ' caption mark it as the control clicked.
        Dim fields As New Dictionary(Of String, String) From {
            {"ScriptManager1", "updatepanel1|btnadvsearch"}, {"__ASYNCPOST", "true"},
            {"txtfrom", from}, {"txtto", [to]}, {"drplist", type}, {"txtreceipt", receipt},
            {"txtpatno", patient}, {"txtname", name}, {"btnadvsearch", "Search[ALT+R]"}}
        ' Copies every hidden field whose name starts with two underscores, such as view state and
        ' event validation, so the post matches the page just served.
        For Each hidden As Match In Regex.Matches(page, "<input type=""hidden"" name=""(__\w+)"" id=""\w+"" value=""([^""]*)""")
            fields(hidden.Groups(1).Value) = hidden.Groups(2).Value
        Next
        Dim request As New HttpRequestMessage(HttpMethod.Post, PageUrl) With {.Content = New FormUrlEncodedContent(fields)}
        request.Headers.Add("X-MicrosoftAjax", "Delta=true")
        Dim response As HttpResponseMessage = client.SendAsync(request).Result
        ' Throws on any non-success status before the body is read.
        response.EnsureSuccessStatusCode()
        Return response.Content.ReadAsStringAsync().Result
    End Function

End Class
