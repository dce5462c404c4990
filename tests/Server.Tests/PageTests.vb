Imports System.Net
Imports System.Text.RegularExpressions

''' <summary>
''' The ASPNETKIT pages on the web host, driven as a browser drives them.
''' </summary>
<Collection("StandIns")> _
Public Class PageTests

    ''' <summary>
    ''' Each test gets a new instance, so this container keeps one session's cookies across all the
    ''' requests of a single test.
    ''' </summary>
    Private ReadOnly cookies As New CookieContainer
    ''' <summary>
    ''' This holds the body of the last response. Post, OrderIDs and StockOf all read it, so each
    ''' one works on whichever page was opened last.
    ''' </summary>
    Private page As String

    Private Function Open(ByVal path As String, Optional ByVal body As String = Nothing) As String
        ' Leading dots and slashes are trimmed so a form action such as "./OrderForm.aspx"
        ' resolves under the site root that StandIns.Url builds.
        Dim request As HttpWebRequest = CType(WebRequest.Create(StandIns.Url(path.TrimStart("."c, "/"c))), HttpWebRequest)
        request.CookieContainer = cookies
        If body IsNot Nothing Then
            request.Method = "POST"
            request.ContentType = "application/x-www-form-urlencoded"
            Using writer As New IO.StreamWriter(request.GetRequestStream())
                writer.Write(body)
            End Using
        End If
        ' The body is kept in page as well as being returned.
        Using response As WebResponse = request.GetResponse(), reader As New IO.StreamReader(response.GetResponseStream())
            page = reader.ReadToEnd()
        End Using
        Return page
    End Function

    ''' <summary>
    ''' Posts the page's form back with its hidden fields and the given name/value pairs.
    ''' </summary>
    Private Function Post(ByVal ParamArray fields() As String) As String
        Dim form As New Dictionary(Of String, String)
        ' The pattern needs the attributes in exactly the order type, name, id, value. A hidden
        ' field written in another order is not posted back.
        For Each hidden As Match In Regex.Matches(page, "<input type=""hidden"" name=""([^""]*)"" id=""[^""]*"" value=""([^""]*)""")
            ' Attribute values arrive HTML-encoded, so they are decoded before being escaped again
            ' for the post.
            form(hidden.Groups(1).Value) = WebUtility.HtmlDecode(hidden.Groups(2).Value)
        Next
        ' The fields come as alternating names and values, so the array must have an even length.
        For i As Integer = 0 To fields.Length - 1 Step 2
            ' A given pair overwrites a hidden field of the same name, which is how __EVENTTARGET
            ' and __EVENTARGUMENT are set.
            form(fields(i)) = fields(i + 1)
        Next
        ' The post goes to the first form's action, with each name and value percent-escaped.
        Return Open(Regex.Match(page, "<form[^>]*action=""([^""]*)""").Groups(1).Value, _
            String.Join("&", form.Select(Function(f) Uri.EscapeDataString(f.Key) & "=" & Uri.EscapeDataString(f.Value))))
    End Function

    ''' <summary>
    ''' Default.aspx is opened fresh, then the named button is pressed by posting a field with its
    ''' name.
    ''' </summary>
    Private Function Start(ByVal entry As String) As String
        Open("Default.aspx")
        Return Post(entry, "go")
    End Function

    Private Function OrderIDs() As List(Of String)
        Start("Shipping")
        ' Order IDs are the 36-character values in the cell that follows a link cell, in page
        ' order. A position in this list is the row number that Ship$ and Bill$ take.
        Return Regex.Matches(page, "</a></td><td>([0-9a-f-]{36})</td>").Cast(Of Match).Select(Function(m) m.Groups(1).Value).ToList()
    End Function

    Private Function StockOf(ByVal productID As Integer) As Integer
        ' Finds the row whose first cell is the product ID and reads its fourth cell as the stock.
        ' If no row matches, CInt of the empty match throws.
        Return CInt(Regex.Match(page, "<td>" & productID & "</td><td>[^<]*</td><td>[^<]*</td><td>(\d+)</td>").Groups(1).Value)
    End Function

    <Fact>
    Public Sub OrderIsListedShippedAndBilledWithItsLines()
        Dim before As List(Of String) = OrderIDs()
        Start("GoOrder")
        Dim stock As Integer = StockOf(1)
        ' Row ctl02 is treated as product 1, since the stock of product 1 is what must drop by 3.
        Post("CustomerList", "2", "EmployeeList", "3", "ProductGrid$ctl02$Quantity", "3", "ConfirmOrder", "go")
        Assert.Contains("action=""OrderForm.aspx""", page)
        Assert.Equal(stock - 3, StockOf(1))

        Dim after As List(Of String) = OrderIDs()
        ' Except removes the orders listed before, leaving only the one this test created.
        Dim order As String = after.Except(before).Single()
        ' "Ship$" followed by the order's row number raises the grid's Ship command for that row.
        Post("__EVENTTARGET", "OrderGrid", "__EVENTARGUMENT", "Ship$" & after.IndexOf(order))
        Assert.Contains(order, page)
        Assert.Matches("<td>1</td><td>[^<]*</td><td>3</td>", page)
        ' Three units of product 1 at 120.5 give 361.5.
        Assert.Contains("<td>TotalPrice</td><td>361.5", page)

        Start("Billing")
        Post("__EVENTTARGET", "OrderGrid", "__EVENTARGUMENT", "Bill$" & after.IndexOf(order))
        Assert.Contains("<td>TotalPrice</td><td>361.5", page)
        ' The billed order is still listed on the shipping page.
        Assert.Contains(order, Start("Shipping"))
    End Sub

    <Fact>
    Public Sub OrderMobileStaysOnItsPageWithTheNewStock()
        Start("GoOrder")
        Open("OrderMobile.aspx")
        Dim stock As Integer = StockOf(2)
        ' Row ctl03 is treated as product 2, whose stock must drop by 2.
        Post("CustomerList", "1", "EmployeeList", "1", "ProductGrid$ctl03$Quantity", "2", "ConfirmOrder", "go")
        ' Unlike OrderForm.aspx, this page posts back to itself after the order.
        Assert.Contains("action=""OrderMobile.aspx""", page)
        Assert.Equal(stock - 2, StockOf(2))
    End Sub

    <Fact>
    Public Sub StockAddAndSetChangeTheCount()
        Start("ManageStocks")
        Dim stock As Integer = StockOf(4)
        Post("ProductID", "4", "Count", "5", "StockAdd", "go")
        Assert.Equal(stock + 5, StockOf(4))
        ' StockSet replaces the count, while StockAdd adds to it.
        Post("ProductID", "4", "Count", "40", "StockSet", "go")
        Assert.Equal(40, StockOf(4))
    End Sub

End Class
