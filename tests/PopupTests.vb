Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Xunit

' Drives the example page served by start.sh, as a browser does: one client, and so one session, a test.
Public Class PopupTests
    ''' <summary>
    ''' xUnit creates a new class instance for each test, so each test gets its own client, cookie
    ''' store and session; the empty path resolves to this page.
    ''' </summary>
    Private ReadOnly client As New HttpClient With {.BaseAddress = New Uri("http://127.0.0.1:8080/Default.aspx")}

    Private Function Post(ByVal html As String, ByVal fields As Dictionary(Of String, String)) As String
        ' Carries over every hidden input, such as view state, from the last response; the pattern
        ' relies on the type, name, id, value attribute order.
        For Each m As Match In Regex.Matches(html, "type=""hidden"" name=""(\w+)"" id=""\w+"" value=""([^""]*)""")
            fields(m.Groups(1).Value) = m.Groups(2).Value
        Next
        ' Blocks on each task, so a failed request throws an AggregateException.
        Return client.PostAsync("", New FormUrlEncodedContent(fields)).Result.Content.ReadAsStringAsync().Result
    End Function

    Private Function ShowPopup() As String
        ' The first address holds & and < to prove the output is HTML-encoded; the second has an
        ' empty suite.
        Return Post(client.GetStringAsync("").Result, New Dictionary(Of String, String) From {
            {"txtAddressA", "1 Main & Co < 2"}, {"txtSuiteA", "Apt 2"}, {"txtCityA", "Springfield"}, {"txtStateA", "IL"}, {"txtZipA", "62701"},
            {"txtAddressB", "1 Main St"}, {"txtSuiteB", ""}, {"txtCityB", "Springfield"}, {"txtStateB", "IL"}, {"txtZipB", "62704"}, {"btnValidate", "Validate"}})
    End Function

    Private Function Choose(ParamArray names As String()) As String
        ' Posts twice in one session: once to open the popup, then the named popup buttons under
        ' the control's name prefix; an image button sends .x and .y.
        Return Post(ShowPopup(), names.ToDictionary(Function(n) "ucValidateAddress$" & n, Function(n) "1"))
    End Function

    <Fact>
    Public Sub ShowsBothAddressesEncoded()
        Dim html As String = ShowPopup()
        Assert.Contains("<div id=""ucValidateAddress_pnlAddrValidate"">", html)
        Assert.Contains(">1 Main &amp; Co &lt; 2<br />Apt 2<br />Springfield,&nbsp;IL&nbsp;62701<", html)
        Assert.Contains(">1 Main St<br />Springfield,&nbsp;IL&nbsp;62704<", html)
    End Sub

    <Fact>
    Public Sub SubmitTakesSuggested()
        Dim html As String = Choose("btnSubmit")
        Assert.Contains(">Chosen: 1 Main St , Springfield, IL 62704<br />useroverridden: False<", html)
        ' After a choice the panel stays in the page but is rendered hidden.
        Assert.Contains("pnlAddrValidate"" style=""display:none;", html)
    End Sub

    <Fact>
    Public Sub CancelKeepsEntered()
        Assert.Contains(">Chosen: 1 Main &amp; Co &lt; 2 Apt 2, Springfield, IL 62701<br />useroverridden: True<", Choose("btnCancel"))
    End Sub

    <Fact>
    Public Sub CloseChoosesNone()
        Dim html As String = Choose("btnCloseWindow.x", "btnCloseWindow.y")
        Assert.Contains(">No address chosen<br />useroverridden: True<", html)
        Assert.Contains("pnlAddrValidate"" style=""display:none;", html)
    End Sub
End Class
