' One test a job of the page (../shared/jobs.md), through the running site.
Public Class JobTests
    ''' <summary>
    ''' A field initializer, so each test gets a browser of its own with no session, since xUnit
    ''' runs every test on a new instance.
    ''' </summary>
    Private ReadOnly _browser As New Browser

    <Fact>
    Public Sub SignInGuard_SendsToTheSignInFirst()
        ' follow:=False keeps the redirect response, so Location shows where the guard sends the
        ' browser and Html holds that response's body instead of the page.
        _browser.Open(Browser.PagePath, follow:=False)
        Assert.Equal("/Login.aspx", _browser.Location)
        Assert.DoesNotContain("rptBillSearch", _browser.Html)
        _browser.SignIn(NewHospital())
        Assert.Contains("id=""rptBillSearch""", _browser.Html)
    End Sub

    <Fact>
    Public Sub Open_ListsTodaysBillsOfTheHospital()
        SetDecimals(3)
        Dim hospital As String = NewHospital()
        AddBill(hospital, "000021")
        AddBill(hospital, "000022", days:=-1)
        AddBill(NewHospital(), "000023")
        _browser.SignIn(hospital)
        ' 000022 is dated yesterday and 000023 belongs to another hospital, so only today's bill
        ' of the signed-in hospital is listed.
        Assert.Equal({"000021"}, _browser.BillNumbers())
        Assert.Equal(Today(), _browser.Field("txtFrom"))
        Assert.Equal(Today(), _browser.Field("txtTo"))
        ' hidDecimal carries the 3 given to A0 above, because the page takes the decimals of the
        ' first hospital.
        Assert.Equal("3", _browser.Field("hidDecimal"))
    End Sub

    <Fact>
    Public Sub Search_ListsTheBillsOfTheDateRange()
        Dim hospital As String = NewHospital()
        AddBill(hospital, "000031", days:=-3)
        AddBill(hospital, "000032", days:=-2)
        AddBill(hospital, "000033", days:=-1)
        AddBill(hospital, "000034")
        _browser.SignIn(hospital)
        ' The range runs from two days ago to yesterday with both ends included, which leaves out
        ' the bills from three days ago and today.
        _browser.PostBack("txtFrom", Today(-2), "txtTo", Today(-1), "BtnShow", "Search")
        Assert.Equal({"000032", "000033"}, _browser.BillNumbers())
    End Sub

    <Fact>
    Public Sub Clear_ResetsTheBoxesAndReloads()
        Dim hospital As String = NewHospital()
        AddBill(hospital, "000041", days:=-1)
        AddBill(hospital, "000042")
        _browser.SignIn(hospital)
        _browser.PostBack("txtFrom", Today(-1), "txtTo", Today(-1), "txtBillno", "41", "BtnShow", "Search")
        Assert.Equal({"000041"}, _browser.BillNumbers())
        ' Box values sent along with Clear must not survive. The reload uses today's range, so
        ' only 000042 shows.
        _browser.PostBack("txtPatientNo", "x", "txtPatientName", "y", "btnClear", "Clear")
        Assert.Equal({"000042"}, _browser.BillNumbers())
        Assert.Equal({Today(), Today(), "", "", ""}, {"txtFrom", "txtTo", "txtBillno", "txtPatientNo", "txtPatientName"}.Select(AddressOf _browser.Field))
    End Sub

    <Fact>
    Public Sub Paging_ShowsTheChosenPageOfTheSameSearch()
        Dim hospital As String = NewHospital()
        AddBill(hospital, "000051")
        AddBill(hospital, "000052")
        AddBill(hospital, "000053")
        AddBill(hospital, "000050", days:=-1)
        _browser.SignIn(hospital)
        ' hidHeight 2 gives two rows per page here. 000050 is outside today's default range, so
        ' the three bills from today make two pages.
        _browser.PostBack("hidHeight", "2", "BtnShow", "Search")
        Assert.Equal({"000051", "000052"}, _browser.BillNumbers())
        ' These two fields are what a pager link posts. Page$2 asks for the second page of the
        ' same search, which the posted boxes still describe.
        _browser.PostBack("__EVENTTARGET", "rptBillSearch", "__EVENTARGUMENT", "Page$2")
        Assert.Equal({"000053"}, _browser.BillNumbers())
    End Sub

    <Fact>
    Public Sub RowStatusAndAmounts_FollowTheReceipts()
        SetDecimals(3)
        Dim hospital As String = NewHospital()
        AddBill(hospital, "000061", credit:=1500, patientPay:=0, creditReceived:=1500)
        AddBill(hospital, "000062", patientPay:=500, cashReceived:=500)
        AddBill(hospital, "000063", patientPay:=500, cashReceived:=200)
        AddBill(hospital, "000064", patientPay:=750.5D, passIssue:="Y")
        _browser.SignIn(hospital)
        Dim rows As List(Of GridRow) = _browser.Rows()
        ' 000061 received all of its credit and 000062 all of its patient payable, so both are
        ' Settled. 000063 received 200 of 500, so it is ParSettled. 000064 received nothing, so it
        ' is Unsettled.
        Assert.Equal({"Settled", "Settled", "ParSettled", "Unsettled"}, rows.Select(Function(r) r.CssClass))
        ' Cells 6 and 7 are the credit and the patient payable, shown with A0's three decimals, so
        ' 1500 becomes 1500.000.
        Assert.Equal({"1500.000", "0.000"}, rows(0).Cells.Skip(6).Take(2))
        Assert.Equal("750.500", rows(3).Cells(7))
        ' Only the fourth row is expected ticked. That is 000064, with Pass_Issue "Y" and nothing
        ' received.
        Assert.Equal({False, False, False, True}, rows.Select(Function(r) r.Checked))
        Assert.Contains("tr.ParSettled td { color: #0c13ec; }", _browser.Html)
    End Sub

    <Fact>
    Public Sub Send_SavesARequestPerTickedRow()
        Dim hospital As String = NewHospital()
        Dim first As Integer = AddBill(hospital, "000071", patientNo:="0000000071")
        AddBill(hospital, "000072")
        Dim third As Integer = AddBill(hospital, "000073", patientNo:="0000000073")
        _browser.SignIn(hospital, "U7")
        Dim rows As List(Of GridRow) = _browser.Rows()
        ' btnSend is raised through __EVENTTARGET. Only rows 0 and 2 are ticked, so 000072 gets no
        ' request.
        _browser.PostBack("__EVENTTARGET", "btnSend", rows(0).CheckName, "on", rows(2).CheckName, "on")
        Assert.Contains("ShowError('Warning','Request send successfully');", _browser.Html)
        ' Each saved row holds the Dmc_Slno, the patient number, "IP" plus the bill number as
        ' AddBill sets it, the fixed remark, user U7 and the hospital. Sorting by Dmc_Slno makes
        ' the order fixed.
        Assert.Equal(first & ",0000000071,IP000071,From Relieve Request Ip,U7," & hospital & ";" & third & ",0000000073,IP000073,From Relieve Request Ip,U7," & hospital,
                     Scalar("Select String_Agg(Concat_Ws(',', Dmc_Slno, Pt_No, Ip_No, Remarks, User_Code, Mh_Code), ';' Order By Dmc_Slno) From Relieve_Request Where Mh_Code = @p0", hospital))
    End Sub

    <Fact>
    Public Sub ErrorLog_TakesTheExceptionOfACatch()
        Dim hospital As String = NewHospital()
        Dim before As Integer = LogLength()
        ' Renaming Hospital makes the page's hospital query fail while sign-in loads the page. The
        ' Finally restores the table even if SignIn throws, so later tests still find it.
        Execute("Alter Table Hospital Rename To Hospital_Off")
        Try
            _browser.SignIn(hospital)
        Finally
            Execute("Alter Table Hospital_Off Rename To Hospital")
        End Try
        ' Only the text written after the earlier length is checked, so entries from earlier tests
        ' do not count.
        Dim entry As String = IO.File.ReadAllText(LogFile).Substring(before)
        Assert.Contains("Page_Load , Exception: ", entry)
        Assert.Contains("relation ""hospital"" does not exist", entry)
        Assert.Contains("PostgresException", entry)
    End Sub

    <Fact>
    Public Sub PageScripts_RunAfterPartialPostbacks()
        _browser.SignIn(NewHospital())
        Assert.Contains("function dateload()", _browser.Html)
        Assert.Contains("function ShowError(title, message)", _browser.Html)
        ' Emptying txtFrom makes the partial postback of Search warn. The delta must carry both
        ' that warning and the dateload call.
        Dim delta As String = _browser.PartialPostBack("BtnShow", "txtFrom", "")
        Assert.Contains("dateload();", delta)
        Assert.Contains("ShowError('Warning','Please select from date');", delta)
    End Sub
End Class
