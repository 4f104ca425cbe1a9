' Talks over HTTP to the site that start.sh serves, on rows that each test inserts and removes.
Public Class PendingLCTests
    Implements IDisposable

    ''' <summary>
    ''' The port comes from the PORT environment variable and falls back to 8080 when it is unset.
    ''' </summary>
    Private Shared ReadOnly Url As String = "http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("PORT"), "8080") & "/PendingLC.aspx"
    Private ReadOnly http As New HttpClient()
    ''' <summary>
    ''' A fresh tag per test instance marks the rows that instance owns, so assertions and cleanup
    ''' ignore everything else in the tables.
    ''' </summary>
    Private ReadOnly tag As String = "T" & Guid.NewGuid().ToString("N")

    Public Sub New()
        ' The LC rows differ in status and import flag, so the assertions can tell which filters a
        ' grid applied.
        Sql("INSERT INTO LCApplication (Applicant, Currency, Amount, Status, IsImport) VALUES (@t || 'imp', 'USD', 1, 1, true), (@t || 'exp', 'USD', 1, 2, false), (@t || 'old', 'USD', 1, 4, true);" &
            "INSERT INTO SGApplication (Applicant, Currency, Amount, Status) VALUES (@t || 'sg', 'USD', 1, 2);" &
            "INSERT INTO BGApplication (Applicant, Currency, Amount, Status) VALUES (@t || 'bg', 'USD', 1, 3)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The prefix match also removes rows that a test adds later, such as the "new" LC row.
        Sql("DELETE FROM LCApplication WHERE Applicant LIKE @t || '%'; DELETE FROM SGApplication WHERE Applicant LIKE @t || '%'; DELETE FROM BGApplication WHERE Applicant LIKE @t || '%'")
    End Sub

    Private Sub Sql(ByVal text As String)
        Using cn As New NpgsqlConnection("Host=localhost;Database=tradefinance;Username=tradefinance;Password=tradefinance"), cmd As New NpgsqlCommand(text, cn)
            ' Every statement binds @t to this instance's tag.
            cmd.Parameters.AddWithValue("t", tag)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Function Open() As String
        Return http.GetStringAsync(Url).Result
    End Function

    ' Posts the form back as a click on the radio button whose value is radio does.
    Private Function PostBack(ByVal page As String, ByVal radio As String) As String
        ' The hidden fields, ViewState among them, carry the page's state back to the server.
        ' Values are HTML-decoded because the page renders them attribute-encoded.
        Dim form = Regex.Matches(page, "<input type=""hidden"" name=""([^""]+)"" id=""[^""]*"" value=""([^""]*)""").ToDictionary(Function(m) m.Groups(1).Value, Function(m) WebUtility.HtmlDecode(m.Groups(2).Value))
        ' Group 1 is the radio's name. Group 2 is the __doPostBack target, which ends before the
        ' backslash of the escaped quote.
        Dim button = Regex.Match(page, "name=""([^""]+)"" value=""" & radio & """[^>]*__doPostBack\(\\&#39;([^\\]+)")
        form(button.Groups(1).Value) = radio
        form("__EVENTTARGET") = button.Groups(2).Value
        ' A non-success status throws here and fails the test.
        Return http.PostAsync(Url, New FormUrlEncodedContent(form)).Result.EnsureSuccessStatusCode().Content.ReadAsStringAsync().Result
    End Function

    Private Sub AssertLists(ByVal page As String, ByVal listed As String, ParamArray notListed() As String)
        ' The trailing "<" means the name ends there, so "imp" cannot match inside a longer
        ' applicant name.
        Assert.Contains(tag & listed & "<", page)
        For Each name In notListed
            Assert.DoesNotContain(tag & name & "<", page)
        Next
    End Sub

    <Fact>
    Public Sub OpeningListsPendingImportLCs()
        Dim page = Open()
        Assert.Matches("value=""uxLC"" checked=""checked""", page)
        AssertLists(page, "imp", "exp", "old", "sg", "bg")
    End Sub

    <Fact>
    Public Sub SwitchingToSGListsPendingSGs()
        AssertLists(PostBack(Open(), "uxSG"), "sg", "imp", "bg")
    End Sub

    <Fact>
    Public Sub SwitchingToBGListsPendingBGs()
        AssertLists(PostBack(PostBack(Open(), "uxSG"), "uxBG"), "bg", "imp", "sg")
    End Sub

    <Fact>
    Public Sub SwitchingBackToLCKeepsTheFilters()
        Dim page = PostBack(Open(), "uxBG")
        ' This row is added while BG is shown, so it only appears if the LC grid queries again
        ' after switching back.
        Sql("INSERT INTO LCApplication (Applicant, Currency, Amount, Status, IsImport) VALUES (@t || 'new', 'USD', 1, 3, true)")
        page = PostBack(page, "uxLC")
        AssertLists(page, "imp", "exp", "old", "bg")
        AssertLists(page, "new")
    End Sub

    <Fact>
    Public Sub AFailingQueryIsShownInAnAlert()
        ' Renaming the table makes the grid's query fail, and Finally restores the table even when
        ' the assertion fails.
        Sql("ALTER TABLE LCApplication RENAME TO LCApplicationAway")
        Try
            Assert.Contains("alert(""42P01: relation \""lcapplication\"" does not exist"");", Open())
        Finally
            Sql("ALTER TABLE LCApplicationAway RENAME TO LCApplication")
        End Try
    End Sub

End Class
