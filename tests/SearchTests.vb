Imports Xunit

Public Class SearchTests
    ''' <summary>Searches by one field, the other search fields emptied.</summary>
    Private Shared Function Search(ByVal site As Site, ByVal field As String, ByVal value As String) As List(Of Integer)
        ' Every search field is emptied first. Press copies the fields from the last page, so
        ' values from an earlier search would otherwise carry over.
        Dim fields As New Dictionary(Of String, String) From {{"txtptno", ""}, {"txtPatName", ""}, {"txtPolicyNo", ""}, {"hiddenInsCode", ""}}
        fields(field) = value
        site.Press("btnSearch", fields)
        ' Serial numbers are read from the grid's last column in display order.
        Return site.Listed()
    End Function

    <Fact>
    Public Sub APatientNumberOfTenOrOfFewerThanEightCharactersOrAPolicyNumberFindsThatInsuranceOnly()
        Using rows As New TestRows(), site As New Site()
            Dim ins As TestInsurance = rows.AddInsurance("FIRST")
            rows.AddInsurance("SECOND")
            site.SignIn("U1", "H1")
            ' PtNo is "00" plus six digits, eight characters in all. The test expects ten
            ' characters ending in that number to find it.
            Assert.Equal({ins.InsSlno}, Search(site, "txtptno", "AB" & ins.PtNo))
            ' Trimming the zeros leaves six digits, which PatientNumberConvert pads back with
            ' PadLeft(8, "0"c); "123456" becomes "00123456".
            Assert.Equal({ins.InsSlno}, Search(site, "txtptno", ins.PtNo.TrimStart("0"c)))
            Assert.Equal({ins.InsSlno}, Search(site, "txtPolicyNo", ins.PolicyNo))
        End Using
    End Sub

    <Fact>
    Public Sub PartOfANameTypedInLowerCaseFindsThatPatient()
        Using rows As New TestRows(), site As New Site()
            rows.AddInsurance("MARIA")
            Dim ins As TestInsurance = rows.AddInsurance("JOHN")
            site.SignIn("U1", "H1")
            ' "JOHN " plus the tag's first six letters, lower-cased, is part of only the JOHN
            ' patient's name. The upper-cased comparison makes case irrelevant.
            Assert.Equal({ins.InsSlno}, Search(site, "txtPatName", ("OHN " & rows.Tag.Substring(0, 6)).ToLower()))
        End Using
    End Sub

    <Fact>
    Public Sub AnInsurerListsItsOpenAndTodaysClosedInsurancesNumberedFromOne()
        Using rows As New TestRows(), site As New Site()
            Dim open As TestInsurance = rows.AddInsurance("OPEN")
            Dim closedToday As TestInsurance = rows.AddInsurance("TODAY", closedDaysAgo:=0)
            rows.AddInsurance("YESTERDAY", closedDaysAgo:=1)
            site.SignIn("U1", "H1")
            ' The insurance closed yesterday fails the filter closed_on = current_date, so only
            ' the open one and today's closed one are listed, in serial order.
            Assert.Equal({open.InsSlno, closedToday.InsSlno}, Search(site, "hiddenInsCode", rows.InsCode))
            ' Cell 0 numbers the listed rows from 1.
            Assert.Equal({"1", "2"}, site.Rows().Select(Function(row) row.Cells(0)))
            Assert.Contains("Closed today", site.Row(closedToday).Cells(3))
            Assert.Contains("disabled", site.Row(closedToday).CheckBox)
            Assert.DoesNotContain("Closed today", site.Row(open).Cells(3))
        End Using
    End Sub

    <Fact>
    Public Sub ASearchThatMatchesNothingSaysNoDataFound()
        Using rows As New TestRows(), site As New Site()
            rows.AddInsurance("SOMEONE")
            site.SignIn("U1", "H1")
            ' The tag is unique to this test's rows, so "nobody" plus the tag matches no name.
            Assert.Empty(Search(site, "txtPatName", "nobody " & rows.Tag))
            Assert.Contains("No data found.", site.Html)
        End Using
    End Sub
End Class
