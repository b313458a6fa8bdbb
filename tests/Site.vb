Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports System.Xml.Linq
Imports Npgsql
Imports Xunit

''' <summary>The page as test.sh serves it, seen as a browser sees it: its cookies, its form, its grid.</summary>
Public Class Site
    Implements IDisposable

    Public Const PageUrl As String = "http://127.0.0.1:8080/Insurance/InsuranceClosing.aspx"
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer(), .AllowAutoRedirect = False})
    Public Html As String

    Public Function GetPage() As HttpResponseMessage
        Return Answer(client.GetAsync(PageUrl).Result)
    End Function

    ''' <summary>Signs in through the sign-in stand-in's form, then opens the page it sends the browser back to.</summary>
    Public Sub SignIn(ByVal userCode As String, ByVal hoCode As String)
        Dim fields As New Dictionary(Of String, String) From {{"UserCode", userCode}, {"HoCode", hoCode}, {"ReturnUrl", "/Insurance/InsuranceClosing.aspx"}}
        Dim response As HttpResponseMessage = client.PostAsync("http://127.0.0.1:8080/Login.aspx", New FormUrlEncodedContent(fields)).Result
        Assert.EndsWith("/Insurance/InsuranceClosing.aspx", response.Headers.Location.OriginalString)
        Assert.Equal(HttpStatusCode.OK, GetPage().StatusCode)
    End Sub

    ''' <summary>Posts the form back as a browser does when a button is pressed: its hidden and text fields
    ''' as the page left them, changed by <paramref name="fields"/>, the ticked boxes and the button.</summary>
    Public Sub Press(ByVal button As String, ByVal fields As Dictionary(Of String, String), ParamArray ticked() As GridRow)
        Dim form As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input[^>]*>")
            If {"hidden", "text"}.Contains(Attribute(input.Value, "type")) Then
                form(Attribute(input.Value, "name")) = WebUtility.HtmlDecode(Attribute(input.Value, "value"))
            End If
        Next
        For Each field In fields
            form(field.Key) = field.Value
        Next
        For Each box In ticked
            form(Attribute(box.CheckBox, "name")) = "on"
        Next
        form(button) = WebUtility.HtmlDecode(Attribute(Regex.Match(Html, "<input[^>]*name=""" & button & """[^>]*>").Value, "value"))
        Assert.Equal(HttpStatusCode.OK, Answer(client.PostAsync(PageUrl, New FormUrlEncodedContent(form)).Result).StatusCode)
    End Sub

    ''' <summary>The grid's rows: each cell's text, and the row's checkbox.</summary>
    Public Function Rows() As List(Of GridRow)
        Dim result As New List(Of GridRow)
        For Each row As Match In Regex.Matches(Html, "<tr[^>]*>((?:(?!</tr>).)*ChkStatusIns.*?)</tr>", RegexOptions.Singleline)
            result.Add(New GridRow With {
                .Cells = (From cell As Match In Regex.Matches(row.Groups(1).Value, "<td[^>]*>(.*?)</td>", RegexOptions.Singleline)
                          Select Regex.Replace(Regex.Replace(cell.Groups(1).Value, "<[^>]*>", " "), "\s+", " ").Trim()).ToList(),
                .CheckBox = Regex.Match(row.Value, "<input[^>]*ChkStatusIns[^>]*>").Value})
        Next
        Return result
    End Function

    ''' <summary>The serial numbers (INS_SLNO, the grid's last column) of the listed insurances, in order.</summary>
    Public Function Listed() As List(Of Integer)
        Return Rows().Select(Function(row) CInt(row.Cells(9))).ToList()
    End Function

    Public Function Row(ByVal ins As TestInsurance) As GridRow
        Return Rows().Single(Function(r) r.Cells(9) = CStr(ins.InsSlno))
    End Function

    Public Shared Function Attribute(ByVal tag As String, ByVal name As String) As String
        Return Regex.Match(tag, "\s" & name & "=""([^""]*)""").Groups(1).Value
    End Function

    Private Function Answer(ByVal response As HttpResponseMessage) As HttpResponseMessage
        Html = response.Content.ReadAsStringAsync().Result
        Return response
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        client.Dispose()
    End Sub
End Class

Public Class GridRow
    Public Cells As List(Of String)
    Public CheckBox As String
End Class

Public Class TestInsurance
    Public PtNo, Name, PolicyNo As String
    Public InsSlno As Integer
End Class

''' <summary>A test's own rows in the site's database: an insurer whose code no other test uses, and its
''' patients' insurances, each patient's name ending in a word of these rows alone. Disposing deletes them.</summary>
Public Class TestRows
    Implements IDisposable

    Private Shared ReadOnly Random As New Random()
    Private Shared ReadOnly ConnectionString As String =
        XDocument.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "src", "web.config")).
            Descendants("add").First(Function(add) add.@name = "CAS").@connectionString
    Public ReadOnly InsCode As String = "T" & Random.Next(100000000, 999999999)
    Public ReadOnly Tag As String = New String(Enumerable.Range(0, 10).Select(Function(i) ChrW(AscW("A"c) + Random.Next(26))).ToArray())

    Public Sub New()
        Sql("INSERT INTO insurer (ins_code, ins_desc) VALUES (@p0, @p1)", InsCode, "Insurer " & Tag)
    End Sub

    ''' <summary>Adds an insurance of a new patient; closedDaysAgo, when given, closes it that many days ago.</summary>
    Public Function AddInsurance(ByVal name As String, Optional ByVal closedDaysAgo As Integer = -1) As TestInsurance
        Dim ins As New TestInsurance With {.PtNo = "00" & Random.Next(100000, 999999), .Name = name & " " & Tag}
        ins.PolicyNo = "POL" & ins.PtNo
        Sql("INSERT INTO patient (pt_no, pt_name, pt_status) VALUES (@p0, @p1, 'AD')", ins.PtNo, ins.Name)
        ins.InsSlno = CInt(Sql("INSERT INTO patient_insurance (pt_no, ins_code, policy_no, ind_pfdate, ind_pto) " &
                               "VALUES (@p0, @p1, @p2, current_date - 10, current_date + 355) RETURNING ins_slno", ins.PtNo, InsCode, ins.PolicyNo))
        If closedDaysAgo >= 0 Then CloseAsAnotherUser(ins, closedDaysAgo)
        Return ins
    End Function

    ''' <summary>Closes the insurance as another hospital's user (H0, OTHER) did, that many days ago.</summary>
    Public Shared Sub CloseAsAnotherUser(ByVal ins As TestInsurance, ByVal daysAgo As Integer)
        Sql("INSERT INTO insurance_closing (ins_slno, pt_no, mh_code, us_code, valid_upto, closed_on) " &
            "VALUES (@p0, @p1, 'H0', 'OTHER', current_date, current_date - @p2)", ins.InsSlno, ins.PtNo, daysAgo)
    End Sub

    Public Shared Function Sql(ByVal text As String, ParamArray values() As Object) As Object
        Using connection As New NpgsqlConnection(ConnectionString), command As New NpgsqlCommand(text, connection)
            connection.Open()
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("p" & i, values(i))
            Next
            Return command.ExecuteScalar()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Sql("DELETE FROM insurance_closing WHERE ins_slno IN (SELECT ins_slno FROM patient_insurance WHERE ins_code = @p0)", InsCode)
        Sql("WITH gone AS (DELETE FROM patient_insurance WHERE ins_code = @p0 RETURNING pt_no) " &
            "DELETE FROM patient WHERE pt_no IN (SELECT pt_no FROM gone)", InsCode)
        Sql("DELETE FROM insurer WHERE ins_code = @p0", InsCode)
    End Sub
End Class
