Imports System.Net
Imports System.Text.RegularExpressions

''' <summary>The customers' pages, over HTTP from the web server that BackEnd prints its bills from.</summary>
Public Class WebTests

    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so every test starts from Reset's state: no
    ''' orders or bills, all tables 'ready' and both request flags 'nonew'.
    ''' </summary>
    Public Sub New()
        Db.Reset()
    End Sub

    Private Shared Function Url(ByVal page As String) As String
        Return New Uri(New Uri(Db.Setting("HoaDonUrl")), page).ToString()
    End Function

    Private Shared Function [Get](ByVal page As String) As String
        ' UTF-8 decoding is what lets the Vietnamese dish names compare equal later on.
        Using client As New WebClient() With {.Encoding = Text.Encoding.UTF8}
            Return client.DownloadString(Url(page))
        End Using
    End Function

    ''' <summary>Posts a page's form as a browser does when an image button of it is pressed.</summary>
    Private Shared Function Press(ByVal html As String, ByVal button As String, ByVal target As String, ByVal ParamArray fields() As String) As HttpWebResponse
        ' Hidden fields are found only when their attributes come in the order name, id, value.
        ' Each value is HTML-decoded and then URL-escaped before the caller's fields and the image
        ' button's .x/.y click point are added, which is how a browser reports an image-button
        ' press.
        Dim form = Regex.Matches(html, "<input type=""hidden"" name=""([^""]+)"" id=""[^""]+"" value=""([^""]*)""").Cast(Of Match)() _
            .Select(Function(m) m.Groups(1).Value & "=" & Uri.EscapeDataString(WebUtility.HtmlDecode(m.Groups(2).Value))) _
            .Concat(fields).Concat({button & ".x=4", button & ".y=4"})
        Dim request = CType(WebRequest.Create(Url(target)), HttpWebRequest)
        request.Method = "POST"
        ' A redirect is returned as it is, so a test can check its status and Location header.
        request.AllowAutoRedirect = False
        request.ContentType = "application/x-www-form-urlencoded"
        ' Disposing the writer closes the request stream, and the body must be complete before
        ' GetResponse sends it.
        Using body = New IO.StreamWriter(request.GetRequestStream())
            body.Write(String.Join("&", form))
        End Using
        Return CType(request.GetResponse(), HttpWebResponse)
    End Function

    Private Shared Function Cells(ByVal html As String) As String()
        ' Only cells holding plain text with no nested tags are picked up.
        Return Regex.Matches(html, "<td>([^<]*)</td>").Cast(Of Match)().Select(Function(m) WebUtility.HtmlDecode(m.Groups(1).Value)).ToArray()
    End Function

    <Fact>
    Public Sub InterludeShowsItsThreeButtonsAndTheBillButtonLeadsToTheTotals()
        Dim html = [Get]("Interlude.aspx")

        Assert.Equal({"ImageButton1", "ImageButton3", "ImageButton2"},
                     Regex.Matches(html, "<input type=""image"" name=""(\w+)""").Cast(Of Match)().Select(Function(m) m.Groups(1).Value))
        Assert.Matches("id=""ImageButton2""[^>]*TongTien\.aspx", html)
        Using page = Press(html, "ImageButton2", "TongTien.aspx")
            Assert.Equal(HttpStatusCode.OK, page.StatusCode)
            Assert.Contains("id=""ListBox1""", New IO.StreamReader(page.GetResponseStream()).ReadToEnd())
        End Using
    End Sub

    <Fact>
    Public Sub TongTienListsTablesAndTotalsAndLeadsToTheBillOfTheTablePicked()
        Db.Order(1, 2, "daxong")
        Db.Order(3, 2, "daxong")
        Db.Order(4, 3, "sansang")

        Dim html = [Get]("TongTien.aspx")

        Assert.Equal({"1", "2", "3", "4"}, Regex.Matches(html, "<option value=""(\d+)"">").Cast(Of Match)().Select(Function(m) m.Groups(1).Value))
        ' Table 2's dishes 1 and 3 are 'daxong' and cost 45000 and 20000, giving 65000. Table 3's
        ' only dish is 'sansang', so it has no row.
        Assert.Equal({"2", "65000"}, Cells(html))
        ' Table 3 is picked even though it has no finished dish, and it still leads to its bill
        ' page.
        Using page = Press(html, "ImageButton1", "TongTien.aspx", "ListBox1=3")
            Assert.Equal(HttpStatusCode.Found, page.StatusCode)
            Assert.EndsWith("HoaDon.aspx?banid=3", page.Headers("Location"))
        End Using
    End Sub

    <Fact>
    Public Sub HoaDonShowsTheTablesBillAndFlagsItsBillRequest()
        Db.Order(1, 2, "daxong")
        Db.Order(3, 2, "daxong")
        Db.Order(2, 1, "daxong")

        Dim html = [Get]("HoaDon.aspx?banid=2")

        Assert.Contains("<span id=""Label1"">2</span>", html)
        Assert.Equal({"Phở bò", "45000", "Cà phê sữa", "20000", "tong cong", "65000"}, Cells(html))
        Assert.Contains("id=""HyperLink1""", html)
        Assert.Equal("New", Db.Flag("BillReq"))
        ' Viewing the bill marks only the table asked for, so table 1 stays 'ready' despite its
        ' order.
        Assert.Equal("goiTT", Db.TableState(2))
        Assert.Equal("ready", Db.TableState(1))
    End Sub

    <Fact>
    Public Sub HoaDonShowsTheTableNumberHtmlEncoded()
        Dim html = [Get]("HoaDon.aspx?banid=" & Uri.EscapeDataString("2""&x"))

        Assert.Contains("<span id=""Label1"">2&quot;&amp;x</span>", html)
        ' The encoded table number matches no table, so table 2 keeps its 'ready' state.
        Assert.Equal("ready", Db.TableState(2))
    End Sub
End Class
