Imports System.Text.RegularExpressions
Imports Xunit

Public Class SaveTests
    ''' <summary>
    ''' Returns one text, "mh_code us_code X Y", where X and Y are PostgreSQL booleans written as
    ''' true or false. It returns Nothing when the insurance has no closing row, because
    ''' ExecuteScalar gives Nothing for an empty result.
    ''' </summary>
    Private Shared Function ClosingOf(ByVal ins As TestInsurance) As Object
        Return TestRows.Sql("SELECT c.mh_code || ' ' || c.us_code || ' ' || (c.valid_upto = i.ind_pto) || ' ' || (c.closed_on = current_date) " &
                            "FROM insurance_closing c JOIN patient_insurance i USING (ins_slno) WHERE ins_slno = @p0", ins.InsSlno)
    End Function

    <Fact>
    Public Sub SaveClosesTheTickedInsurancesForTheSignedInUserAndListsThemAsClosedToday()
        Using rows As New TestRows(), site As New Site()
            Dim first As TestInsurance = rows.AddInsurance("FIRST")
            Dim second As TestInsurance = rows.AddInsurance("SECOND")
            Dim untouched As TestInsurance = rows.AddInsurance("THIRD")
            site.SignIn("U7", "H7")
            ' Narrowing to this test's insurer and name tag keeps other rows out of the grid, so
            ' the three rows are found by their serial numbers.
            site.Press("btnSearch", New Dictionary(Of String, String) From {{"hiddenInsCode", rows.InsCode}, {"txtPatName", rows.Tag}})
            ' Only the first two rows are ticked; the third stays unticked so it can show that
            ' nothing else is closed.
            site.Press("btSave", New Dictionary(Of String, String), site.Row(first), site.Row(second))

            ' H7 and U7 come from the Session filled at sign-in; "true true" means valid_upto
            ' equals the insurance's ind_pto and the closing is dated today.
            Assert.Equal("H7 U7 true true", ClosingOf(first))
            Assert.Equal("H7 U7 true true", ClosingOf(second))
            Assert.Null(ClosingOf(untouched))
            Assert.Contains("ShowError('Info','Data saved successfully ');", site.Html)
            Dim nameBox As Match = Regex.Match(site.Html, "<input[^>]*name=""txtPatName""[^>]*>")
            Assert.True(nameBox.Success)
            ' After a save the name box is rendered without a value.
            Assert.DoesNotContain("value=", nameBox.Value)
            For Each closed As TestInsurance In {first, second}
                Assert.Contains("Closed today", site.Row(closed).Cells(3))
                Assert.Contains("disabled", site.Row(closed).CheckBox)
            Next
            Assert.DoesNotContain("disabled", site.Row(untouched).CheckBox)
        End Using
    End Sub

    <Fact>
    Public Sub ASaveThatTheDatabaseRefusesClosesNothing()
        Using rows As New TestRows(), site As New Site()
            Dim first As TestInsurance = rows.AddInsurance("FIRST")
            Dim second As TestInsurance = rows.AddInsurance("SECOND")
            site.SignIn("U7", "H7")
            site.Press("btnSearch", New Dictionary(Of String, String) From {{"hiddenInsCode", rows.InsCode}})
            ' Another user closes the second one before this user saves: it can be closed only once.
            TestRows.CloseAsAnotherUser(second, 0)
            site.Press("btSave", New Dictionary(Of String, String), site.Row(first), site.Row(second))

            ' The second insert is refused, so the whole transaction rolls back.
            Assert.Contains("ShowError('Error','Cannot save.');", site.Html)
            ' The first insert succeeded inside the transaction, but the rollback removed it.
            Assert.Null(ClosingOf(first))
            ' The other user's closing survives untouched.
            Assert.StartsWith("H0 OTHER", CStr(ClosingOf(second)))
        End Using
    End Sub
End Class
