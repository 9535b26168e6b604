' The jobs of Resultdisplay.aspx, used over HTTP as a browser uses them, against the site that
' test.sh starts with the rows of testdata.sql.
Public Class ResultdisplayTests
    Private Const PageUrl As String = "http://localhost:8080/Resultdisplay.aspx"
    ''' <summary>
    ''' A single client serves all requests of one test instance, and Page always holds the last
    ''' HTML it received, so each test's calls run in order against that latest page.
    ''' </summary>
    Private ReadOnly Client As New HttpClient()
    Private Page As String

    Public Sub New()
        ' The constructor loads the page before any test step, so the first PostBack has hidden
        ' state fields to send back.
        Page = Client.GetStringAsync(PageUrl).Result
    End Sub

    ' Posts the form back with the last page's hidden fields and the given values.
    Private Function PostBack(ByVal Fields As Dictionary(Of String, String)) As String
        ' Copies each hidden input whose name begins with two underscores, such as the view state.
        ' The pattern expects the attributes in the order type, name, id, value, so an input
        ' rendered in another order is not carried over.
        For Each Hidden As Match In Regex.Matches(Page, "<input type=""hidden"" name=""(__\w+)"" id=""\w+"" value=""([^""]*)""")
            ' The values are HTML-decoded because the markup encodes them and the form post must
            ' send the raw text. The indexer overwrites, so a hidden field replaces any caller
            ' value with the same name.
            Fields(Hidden.Groups(1).Value) = WebUtility.HtmlDecode(Hidden.Groups(2).Value)
        Next
        ' Page is replaced by this response, so the next postback carries this page's state.
        Page = Client.PostAsync(PageUrl, New FormUrlEncodedContent(Fields)).Result.Content.ReadAsStringAsync().Result
        Return Page
    End Function

    Private Function Submit(ByVal Year As String, ByVal ClassCode As String, ByVal RollNo As String) As String
        ' Sending cmdsubmit with its caption makes the page handle the post as a click of that
        ' button.
        Return PostBack(New Dictionary(Of String, String) From {{"Drop01", Year}, {"Drop02", ClassCode}, {"TextBox1", RollNo}, {"cmdsubmit", "Submit"}})
    End Function

    ''' <summary>
    ''' A page with no result still shows the search panel, so the submit button is present and the
    ''' close button is absent.
    ''' </summary>
    Private Shared Sub AssertNoResult(ByVal Html As String)
        Assert.Contains("Sorry No result found!!!", Html)
        Assert.Contains("id=""cmdsubmit""", Html)
        Assert.DoesNotContain("id=""btnclose""", Html)
    End Sub

    <Fact>
    Public Sub PageOpensWithListsAndMenu()
        Assert.Contains("<option value=""1990"">1990</option>", Page)
        Assert.Contains("<option value=""2050"">2050</option>", Page)
        ' The current year is expected to be preselected in the year list.
        Assert.Contains("<option selected=""selected"" value=""" & Today.Year & """>", Page)
        Assert.Contains("<option value=""001"">Class - X</option>", Page)
        Assert.Contains("<option value=""002"">Class - XII</option>", Page)
        Assert.Contains("id=""TextBox1""", Page)
        Assert.Contains("id=""cmdsubmit""", Page)
        Assert.Contains("<a href='Resultdisplay.aspx'>Result</a>", Page)
        ' The menu must also appear on a postback, not only on the first load.
        Assert.Contains("<a href='Resultdisplay.aspx'>Result</a>", Submit("2019", "001", "9101"))
    End Sub

    <Fact>
    Public Sub OlderRollShowsSixSubjectsAndTotal()
        Dim Html As String = Submit("2019", "001", "9101")
        Assert.Contains("<span id=""lblName"">Asha Verma</span>", Html)
        Assert.Contains("<span id=""lblFName"">Ravi Verma</span>", Html)
        Assert.Contains("<span id=""lblSub1"">English</span>", Html)
        Assert.Contains("<span id=""lblSub6"">Computer</span>", Html)
        Assert.Contains("<span id=""lblThM3"">63</span>", Html)
        Assert.Contains("<span id=""lblPrM4"">14</span>", Html)
        Assert.Contains("<span id=""lblRes6"">82</span>", Html)
        Assert.Contains("<span id=""lblTot"">462</span>", Html)
        Assert.Contains("id=""btnclose""", Html)
        Assert.DoesNotContain("id=""cmdsubmit""", Html)
    End Sub

    <Fact>
    Public Sub NewerRollShowsSubjectRowsWithGrades()
        Dim Html As String = Submit("2024", "002", "9201")
        Assert.Contains("<span id=""lblMName"">Sita Rao</span>", Html)
        ' Without a Singleline option, . does not match newlines, so all cells of a subject row
        ' must be on one line. 70 plus 25 gives the 95 shown before the grade.
        Assert.Matches("Physics</td>.*>100</td>.*>70</td>.*>25</td>.*>95</td>.*>A1</td></tr>", Html)
        Assert.Matches("Chemistry</td>.*>75</td>.*>B2</td></tr>", Html)
        Assert.DoesNotContain("id=""lblSub1""", Html)
        Assert.Contains("id=""btnclose""", Html)
    End Sub

    <Fact>
    Public Sub UnknownOrEmptyRollShowsNoResult()
        AssertNoResult(Submit("2024", "002", "9999"))
        ' An empty roll number must behave like an unknown one.
        AssertNoResult(Submit("2024", "002", ""))
    End Sub

    <Fact>
    Public Sub CloseReturnsToSearchPanel()
        Submit("2019", "001", "9101")
        ' Only the close button is posted; PostBack adds the state of the result page shown
        ' before.
        Dim Html As String = PostBack(New Dictionary(Of String, String) From {{"btnclose", "Close"}})
        Assert.Contains("id=""cmdsubmit""", Html)
        Assert.DoesNotContain("id=""btnclose""", Html)
        Assert.DoesNotContain("id=""lblSub1""", Html)
    End Sub

    <Fact>
    Public Sub OlderLookupNeedsYearClassAndRoll()
        ' The same roll number under another class finds nothing, and under a different year it
        ' finds a different row.
        AssertNoResult(Submit("2019", "002", "9101"))
        Dim Html As String = Submit("2024", "001", "9101")
        Assert.Contains("<span id=""lblName"">Later Row</span>", Html)
    End Sub

    <Fact>
    Public Sub OlderRowWithUnknownSubjectFallsThroughToNewer()
        ' Expects the newer database's row for this year, class and roll.
        Dim Html As String = Submit("2023", "001", "9102")
        Assert.Contains("<span id=""lblName"">New Row</span>", Html)
        Assert.Matches("Physics</td>.*>B2</td></tr>", Html)
    End Sub

    <Fact>
    Public Sub NewerLookupNeedsYearClassAndRoll()
        ' Changing only the year or only the class must give no result.
        AssertNoResult(Submit("2023", "002", "9201"))
        AssertNoResult(Submit("2024", "001", "9201"))
    End Sub
End Class
