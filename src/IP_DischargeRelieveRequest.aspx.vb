' Lists inpatient discharge bills for a date range, with optional bill number, patient number and
' patient name filters, and sends relieve requests for the rows the user ticks. Page_Load reads
' the hospital's decimal setting on every request. On the first load only, it fills both dates
' with today and calls GetData. The Show, Clear and paging handlers also call GetData, which
' checks the inputs, builds a filter string and binds the grid. Row binding colours each row by
' how much has been received. The send handler turns the ticked rows into one list for the
' discharge bill layer and reports the outcome through a client script.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Class IP_DischargeRelieveRequest
    Inherits System.Web.UI.Page

    Dim _genFun As New GenFunction
    ''' <summary>
    ''' Decimal places taken from the hospital record, set again on every request by Page_Load.
    ''' </summary>
    Dim decimalCount As Decimal

    Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            _genFun.CheckSession()
            _genFun.RunScript(Me, "dateload()", False)

            Dim dtoOut As Cylaza.Mediware.CAS.Core.HospitalDto
            Dim bll As New Cylaza.Mediware.CAS.Domain.HospitalBLL
            Dim criteria As New Cylaza.Mediware.CAS.Core.Criteria

            ' Takes the first hospital record for a new, unset criteria; if that lookup returns
            ' nothing, indexing it throws and the catch below logs it.
            dtoOut = bll.Retrieve(criteria)(0)
            decimalCount = dtoOut.HospitalDecimal
            ' A stored zero falls back to 2, so the client always receives a nonzero count: 0
            ' gives 2, and 3 stays 3.
            hidDecimal.Value = IIf(decimalCount = 0, 2, decimalCount)

            ' The defaults and the first search run only on the first request; on postbacks the
            ' typed dates are kept and each handler decides whether to reload.
            If Not IsPostBack() Then
                txtFrom.Text = Date.Today.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                txtTo.Text = Date.Today.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                GetData()
            End If
        Catch ex As Exception
            ' Exceptions are logged and not rethrown, so the page still renders with whatever was
            ' set before the failure.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & " : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl & " - " & System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name, ex, "", "")
        End Try
    End Sub

    Protected Sub rptBillSearch_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles rptBillSearch.PageIndexChanging
        ' The new page index must be set before GetData rebinds; GetData reruns the query with the
        ' current filters.
        rptBillSearch.PageIndex = e.NewPageIndex
        GetData()
    End Sub

    Protected Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        Try
            GetData()
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    Protected Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        Try
            ' Clear restores today's date in both boxes and empties the text filters, then
            ' reloads, so the grid shows today's bills.
            txtFrom.Text = Date.Today.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
            txtTo.Text = Date.Today.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
            txtBillno.Value = ""
            txtPatientNo.Value = ""
            txtPatientName.Value = ""
            GetData()

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Holds the last query result; the page object is created anew on each request, so this does
    ''' not carry over between postbacks.
    ''' </summary>
    Dim _dt As New DataTable

    ''' <summary>
    ''' Builds the filter as a run of clauses that each begin with "And" and passes the whole string
    ''' to RelieveRequestList. It exits early without touching the grid when the from date or to
    ''' date box is empty, or when the from date does not parse.
    ''' </summary>
    Public Sub GetData()
        Try
            Dim whereCondition As String = ""
            Dim bll As New Cylaza.Mediware.CAS.Domain.IpDischargeBillBLL
            Dim dtFrom, dtTo As Date

            If txtFrom.Text = "" Then
                _genFun.RunScript(Me, "ShowError('Warning','Please select from date');", False)
                txtFrom.Focus()
                Return
            Else
                ' A from date that fails to parse as dd/MM/yyyy gets the same warning as an empty
                ' one.
                If Not _genFun.ConvertToDate(txtFrom.Text, dtFrom, "dd/MM/yyyy") Then
                    _genFun.RunScript(Me, "ShowError('Warning','Please select from date');", False)
                    txtFrom.Focus()
                    Return
                End If
            End If

            If txtTo.Text = "" Then
                _genFun.RunScript(Me, "ShowError('Warning','Please select to date');", False)
                txtTo.Focus()
                Return
            Else
                ' An unparseable to date does not stop the search; it falls back to the from date,
                ' so only that single day is searched.
                If Not _genFun.ConvertToDate(txtTo.Text, dtTo, "dd/MM/yyyy") Then
                    dtTo = dtFrom
                End If
            End If

            If txtPatientNo.Value.Trim.Length > 0 Then
                Dim patientBll As New Cylaza.Mediware.CAS.Domain.PatientBLL
                ' The converted patient number is written back to the box, so the user sees the
                ' value actually used in the filter.
                txtPatientNo.Value = patientBll.PatientNumberConvert(txtPatientNo.Value.Trim())
            End If

            ' The hospital code from session limits the results to the current hospital.
            whereCondition = whereCondition & "And Disbillmast.Mh_Code = '" & Session("HoCode") & "'"

            If txtTo.Text = "" Then
                whereCondition = whereCondition + "And Disbillmast.Dmd_Date Between To_Date('" + dtFrom.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) + " 00:00:00',  'dd/MM/yyyy hh24:mi:ss')  " +
                                "And To_Date('" + dtFrom.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) + " 23:59:59',  'dd/MM/yyyy hh24:mi:ss')  "
            Else
                ' The range runs from 00:00:00 on the from day to 23:59:59 on the to day, so both
                ' whole days are included. The dates are formatted with the invariant culture to
                ' match the dd/MM/yyyy mask given to To_Date.
                whereCondition = whereCondition & "And Disbillmast.Dmd_Date Between To_Date('" + dtFrom.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) + " 00:00:00',  'dd/MM/yyyy hh24:mi:ss')  And TO_DATE ('" + dtTo.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) + " 23:59:59',  'dd/MM/yyyy hh24:mi:ss')  "
            End If

            ' Any bill number other than "0" is padded to six digits and written back: "42"
            ' becomes "000042". Single quotes are doubled inside the literal.
            If txtBillno.Value.Trim.Length > 0 And txtBillno.Value <> "0" Then
                Dim billno As String = txtBillno.Value.Trim.PadLeft(6, "0"c)
                txtBillno.Value = billno
                whereCondition = whereCondition & "And Disbillmast.Dm_No = '" & billno.Replace("'", "''") & "'  "
            End If


            If txtPatientNo.Value.Trim.Length > 0 And txtPatientNo.Value <> "" Then
                whereCondition = whereCondition & "And Disbillmast.Pt_No = '" & txtPatientNo.Value.Replace("'", "''") & "' "
            End If
            If txtPatientName.Value.Trim.Length > 0 And txtPatientName.Value <> "" Then
                ' The name match is a case-insensitive contains: the input is upper-cased, quotes
                ' are stripped and it is wrapped in %, so "ann" matches any name containing ANN.
                whereCondition = whereCondition & "And Upper(Ptc_Ptname) Like '%" & txtPatientName.Value.Trim.ToUpper.Replace("'", "") & "%' "
            End If
            _dt = bll.RelieveRequestList(whereCondition)

            If _dt.Rows.Count > 0 Then
                ' The page size comes from hidHeight only when it is above 1; otherwise the grid
                ' keeps its configured size.
                If Val(hidHeight.Value) > 1 Then
                    rptBillSearch.PageSize = Val(hidHeight.Value)
                End If
                rptBillSearch.DataSource = Nothing
                rptBillSearch.DataBind()
                rptBillSearch.DataSource = _dt
                rptBillSearch.DataBind()
                txtBillno.Focus()
            Else
                ' With no rows, the grid is bound to the empty table and the bill and patient
                ' number boxes are cleared before returning.
                rptBillSearch.DataSource = _dt
                rptBillSearch.DataBind()
                txtBillno.Focus()
                txtBillno.Value = ""
                txtPatientNo.Value = ""
                Exit Sub
            End If
            rptBillSearch.DataSource = _dt
            rptBillSearch.DataBind()
            txtBillno.Focus()
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Only rows on the grid's current page are read, since GridView.Rows holds just the displayed
    ''' rows. Each ticked row becomes one DTO carrying its hidden serial, IP and patient numbers,
    ''' plus the session user and hospital. The list is sent even when nothing is ticked, and
    ''' SendRelieveRequest's result alone decides which message appears.
    ''' </summary>
    Protected Sub btnSend_ServerClick(sender As Object, e As EventArgs) Handles btnSend.ServerClick
        Try
            Dim bll As New Cylaza.Mediware.CAS.Domain.IpDischargeBillBLL
            Dim relieveDtoList As New List(Of Cylaza.Mediware.CAS.Core.RelieveRequestDto)
            Dim checkcount As Integer
            For i As Integer = 0 To Me.rptBillSearch.Rows.Count - 1
                Dim relieveDto As New Cylaza.Mediware.CAS.Core.RelieveRequestDto
                ' If a row template lacks one of these controls, the cast yields Nothing and
                ' reading it throws, so the catch logs it and nothing is sent.
                Dim check As Boolean = DirectCast(rptBillSearch.Rows(i).FindControl("chkcheck"), CheckBox).Checked
                Dim Dmc_Slno As String = DirectCast(rptBillSearch.Rows(i).FindControl("hidDmcslno"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                Dim Ip_No As String = DirectCast(rptBillSearch.Rows(i).FindControl("hidIpno"), System.Web.UI.HtmlControls.HtmlInputHidden).Value
                Dim Pt_No As String = DirectCast(rptBillSearch.Rows(i).FindControl("hidPtno"), System.Web.UI.HtmlControls.HtmlInputHidden).Value

                If check = True Then
                    checkcount = checkcount + 1
                    relieveDto.Dmc_Slno = Dmc_Slno
                    relieveDto.Pt_No = Pt_No
                    relieveDto.Ip_No = Ip_No
                    relieveDto.Remarks = "From Relieve Request Ip"
                    relieveDto.UserCode = Session("UserCode")
                    relieveDto.MultiHospitalCode = Session("HoCode")
                    relieveDtoList.Add(relieveDto)
                End If
            Next
            Dim isSent As Boolean = bll.SendRelieveRequest(relieveDtoList)
            If isSent Then
                ' Both outcomes are shown through ShowError with the title Warning.
                _genFun.RunScript(Me, "ShowError('Warning','Request send successfully');", False)
            Else
                _genFun.RunScript(Me, "ShowError('Warning','Request send failed');", False)
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Only data rows are styled. Val turns a missing or non-numeric hidden amount into 0. Any
    ''' exception leaves that row without a class, and binding continues.
    ''' </summary>
    Protected Sub rptBillSearch_RowDataBound(sender As Object, e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles rptBillSearch.RowDataBound
        Try
            If e.Row.RowType = DataControlRowType.DataRow Then
                Dim hidFinalPtpay As Double = Val(DirectCast(e.Row.FindControl("hidFinalPtpay"), System.Web.UI.HtmlControls.HtmlInputHidden).Value)
                Dim hidFinalCredit As Double = Val(DirectCast(e.Row.FindControl("hidFinalCredit"), System.Web.UI.HtmlControls.HtmlInputHidden).Value)
                Dim hidChRecv As Double = Val(DirectCast(e.Row.FindControl("hidChRecv"), System.Web.UI.HtmlControls.HtmlInputHidden).Value)
                Dim hidCrRecv As Double = Val(DirectCast(e.Row.FindControl("hidCrRecv"), System.Web.UI.HtmlControls.HtmlInputHidden).Value)
                ' With no receipt, the row is Unsettled. A receipt (above 0) equal to the final
                ' credit or the final patient pay makes it Settled, and any other receipt makes it
                ' ParSettled. For example, patient pay 500 with 500 received is Settled, and 200
                ' received is ParSettled.
                If (hidCrRecv > 0 Or hidChRecv > 0) Then
                    ' One matching side is enough. For example, a credit receipt of 1000 against a
                    ' final credit of 1000 marks the row Settled even when the patient's 300 is
                    ' still unpaid. The comparison is exact equality on Double values.
                    If (hidCrRecv > 0 And hidCrRecv = hidFinalCredit) Or (hidChRecv > 0 And hidChRecv = hidFinalPtpay) Then
                        e.Row.CssClass = "Settled"
                    Else
                        e.Row.CssClass = "ParSettled"
                    End If
                Else
                    e.Row.CssClass = "Unsettled"
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
