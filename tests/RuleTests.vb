' The rules and error paths that the page's jobs rest on.
Public Class RuleTests
    Private ReadOnly _browser As New Browser

    <Fact>
    Public Sub BillNumber_IsPaddedToSixAndZeroMeansNoFilter()
        Dim hospital As String = NewHospital()
        AddBill(hospital, "000123")
        AddBill(hospital, "000124")
        _browser.SignIn(hospital)
        ' "123" is padded to six digits and matches 000123, and the padded number is written back
        ' into the box.
        _browser.PostBack("txtBillno", "123", "BtnShow", "Search")
        Assert.Equal({"000123"}, _browser.BillNumbers())
        Assert.Equal("000123", _browser.Field("txtBillno"))
        ' "0" drops the bill filter, so both bills show.
        _browser.PostBack("txtBillno", "0", "BtnShow", "Search")
        Assert.Equal({"000123", "000124"}, _browser.BillNumbers())
    End Sub

    <Fact>
    Public Sub PatientNumber_IsConvertedBeforeTheSearch()
        Dim hospital As String = NewHospital()
        AddBill(hospital, "000131", patientNo:="0000004711")
        AddBill(hospital, "000132", patientNo:="PX00004712")
        _browser.SignIn(hospital)
        ' " 4711 " is trimmed and, because it is all digits, padded to ten characters: 0000004711.
        _browser.PostBack("txtPatientNo", " 4711 ", "BtnShow", "Search")
        Assert.Equal({"000131"}, _browser.BillNumbers())
        Assert.Equal("0000004711", _browser.Field("txtPatientNo"))
        ' "px00004712" contains letters, so it is only upper-cased and not padded.
        _browser.PostBack("txtPatientNo", "px00004712", "BtnShow", "Search")
        Assert.Equal({"000132"}, _browser.BillNumbers())
        Assert.Equal("PX00004712", _browser.Field("txtPatientNo"))
    End Sub

    <Fact>
    Public Sub PatientName_MatchesAPartIgnoringCaseWithQuotesDropped()
        Dim hospital As String = NewHospital()
        AddBill(hospital, "000141", name:="Johnny Mathew")
        AddBill(hospital, "000142", name:="Mary Thomas")
        _browser.SignIn(hospital)
        ' Dropping the quote turns "jo'hn" into "john", which matches part of "Johnny Mathew"
        ' regardless of case.
        _browser.PostBack("txtPatientName", "jo'hn", "BtnShow", "Search")
        Assert.Equal({"000141"}, _browser.BillNumbers())
    End Sub

    <Fact>
    Public Sub ToDate_UnreadableFallsBackToTheFromDay()
        Dim hospital As String = NewHospital()
        AddBill(hospital, "000151", days:=-1)
        AddBill(hospital, "000152")
        _browser.SignIn(hospital)
        ' The unreadable to date becomes the from date, yesterday, so today's bill 000152 is left
        ' out.
        _browser.PostBack("txtFrom", Today(-1), "txtTo", "not a date", "BtnShow", "Search")
        Assert.Equal({"000151"}, _browser.BillNumbers())
    End Sub

    <Fact>
    Public Sub ToDate_EmptyShowsAWarning()
        _browser.SignIn(NewHospital())
        _browser.PostBack("txtTo", "", "BtnShow", "Search")
        Assert.Contains("ShowError('Warning','Please select to date');", _browser.Html)
    End Sub

    <Fact>
    Public Sub NoRows_ShowNoDataAndClearTheBillAndPatientBoxes()
        Dim hospital As String = NewHospital()
        AddBill(hospital, "000161")
        _browser.SignIn(hospital)
        ' No bill matches 999. After the empty result the bill and patient-number boxes are
        ' cleared, but the name box keeps its text.
        _browser.PostBack("txtBillno", "999", "txtPatientNo", "P1", "txtPatientName", "nobody", "BtnShow", "Search")
        Assert.Empty(_browser.Rows())
        Assert.Contains("No data found", _browser.Html)
        Assert.Equal({"", "", "nobody"}, {"txtBillno", "txtPatientNo", "txtPatientName"}.Select(AddressOf _browser.Field))
    End Sub

    <Fact>
    Public Sub PageSize_Is16WithoutAHeight()
        Dim hospital As String = NewHospital()
        ' Seventeen bills dated today are one more than a page of 16 rows.
        For bill As Integer = 1 To 17
            AddBill(hospital, (170 + bill).ToString("000000"))
        Next
        _browser.SignIn(hospital)
        Assert.Equal(16, _browser.Rows().Count)
        ' hidHeight "1" still gives 16 rows, the same as having no height at all.
        _browser.PostBack("hidHeight", "1", "BtnShow", "Search")
        Assert.Equal(16, _browser.Rows().Count)
    End Sub

    <Fact>
    Public Sub Decimals_ZeroGivesTwoPlaces()
        SetDecimals(0)
        Dim hospital As String = NewHospital()
        AddBill(hospital, "000181", credit:=12.5D, patientPay:=750.5D)
        _browser.SignIn(hospital)
        ' With A0 set to 0 decimals, amounts show two places: 12.5 becomes 12.50.
        Assert.Equal({"12.50", "750.50"}, _browser.Rows()(0).Cells.Skip(6).Take(2))
    End Sub

    <Fact>
    Public Sub Send_FailsAndKeepsNothingWhenTheDatabaseRefuses()
        Dim hospital As String = NewHospital()
        AddBill(hospital, "000191")
        AddBill(hospital, "000192")
        _browser.SignIn(hospital)
        Dim rows As List(Of GridRow) = _browser.Rows()
        Dim before As Integer = LogLength()
        ' The second request names a bill that is gone, so the first must not be kept either.
        Execute("Delete From Disbillmast Where Dm_No = '000192' And Mh_Code = @p0", hospital)
        ' The tick names come from rows read before the delete, so the post still names the
        ' removed bill.
        _browser.PostBack("__EVENTTARGET", "btnSend", rows(0).CheckName, "on", rows(1).CheckName, "on")
        Assert.Contains("ShowError('Warning','Request send failed');", _browser.Html)
        ' Count(*) comes back as a Long, which is why the expected value is 0L.
        Assert.Equal(0L, Scalar("Select Count(*) From Relieve_Request Where Mh_Code = @p0", hospital))
        Assert.Contains("SendRelieveRequest , Exception: ", IO.File.ReadAllText(LogFile).Substring(before))
    End Sub
End Class
