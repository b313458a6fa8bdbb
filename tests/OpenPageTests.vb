Imports System.Net
Imports System.Net.Http
Imports Xunit

Public Class OpenPageTests
    <Fact>
    Public Sub ThePageSendsAStrangerToSignInAndListsOpenInsurancesAfterwards()
        Using rows As New TestRows(), site As New Site()
            Dim ins As TestInsurance = rows.AddInsurance("OPEN")
            Dim response As HttpResponseMessage = site.GetPage()
            Assert.Equal(HttpStatusCode.Found, response.StatusCode)
            ' The sign-in URL carries the page's raw path encoded by HttpUtility.UrlEncode, which
            ' writes slashes as lower-case %2f.
            Assert.Equal("/Login.aspx?ReturnUrl=%2fInsurance%2fInsuranceClosing.aspx", response.Headers.Location.OriginalString)

            site.SignIn("U1", "H1")
            ' After sign-in the page must render every search box, the button and the grid.
            For Each field As String In {"txtptno", "txtPatName", "txtInsName", "txtPolicyNo", "btnSearch", "grdBatch"}
                Assert.Contains("id=""" & field & """", site.Html)
            Next
            Dim row As GridRow = site.Row(ins)
            ' Cells 1, 2 and 5 hold the patient number, name and policy number.
            Assert.Equal({ins.PtNo, ins.Name, ins.PolicyNo}, {row.Cells(1), row.Cells(2), row.Cells(5)})
            ' An open insurance keeps its checkbox enabled so it can be ticked.
            Assert.DoesNotContain("disabled", row.CheckBox)
        End Using
    End Sub
End Class
