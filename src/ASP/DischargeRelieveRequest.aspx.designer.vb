Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class ip_dischargerelieverequest_aspx
    Inherits Global.IP_DischargeRelieveRequest
    Implements System.Web.SessionState.IRequiresSessionState

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/IP/DischargeRelieveRequest.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/IP/DischargeRelieveRequest.aspx"
            dependencies(1) = "~/IP/DischargeRelieveRequest.aspx.vb"
            __fileDependencies = GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        Server.ScriptTimeout = 30000000
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlMeta
        Dim meta As New HtmlMeta()
        CType(meta, IAttributeAccessor).SetAttribute("http-equiv", "Content-Type")
        meta.Content = "text/html; charset=utf-8"
        Return meta
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlTitle
        Dim pageTitle As New HtmlTitle()
        Dim parser As IParserAccessor = pageTitle
        parser.AddParsedSubObject(New LiteralControl("Patient wise bill search"))
        Return pageTitle
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../css/EMRStyle.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../css/EMRPatientRecord.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../CSS/jquery-DT-pagination.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As HtmlHead
        Dim head As New HtmlHead("head")
        Dim meta As HtmlMeta = __BuildControl__control3()
        Dim pageTitle As HtmlTitle
        Dim styleLink As HtmlLink, recordLink As HtmlLink, jqueryUiLink As HtmlLink, paginationLink As HtmlLink
        Dim parser As IParserAccessor = head
        parser.AddParsedSubObject(meta)
        pageTitle = __BuildControl__control4()
        parser.AddParsedSubObject(pageTitle)
        styleLink = __BuildControl__control5()
        parser.AddParsedSubObject(styleLink)
        recordLink = __BuildControl__control6()
        parser.AddParsedSubObject(recordLink)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 349, True))
        jqueryUiLink = __BuildControl__control7()
        parser.AddParsedSubObject(jqueryUiLink)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(349, 366, True))
        paginationLink = __BuildControl__control8()
        parser.AddParsedSubObject(paginationLink)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(715, 9446, True))
        Return head
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim manager As New ScriptManager()
        ScriptManager1 = manager
        manager.ID = "ScriptManager1"
        Return manager
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""divNormalMessage"">" & vbCrLf & "                Processing.. Please Wait..." & vbCrLf & "            </div>" & vbCrLf & "        "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldivLoadMessage() As UpdateProgress
        Dim progress As New UpdateProgress()
        divLoadMessage = progress
        progress.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9))
        progress.ID = "divLoadMessage"
        progress.AssociatedUpdatePanelID = "UpdatePanel1"
        Return progress
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidOpnKey() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidOpnKey = hidden
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidOpnKey"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidMode() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidMode = hidden
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidMode"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidModule() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidModule = hidden
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidModule"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidDecimal() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidDecimal = hidden
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidDecimal"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidHeight() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidHeight = hidden
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidHeight"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFrom() As TextBox
        Dim box As New TextBox()
        txtFrom = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtFrom"
        CType(box, IAttributeAccessor).SetAttribute("Style", "width: 6.5%;")
        box.TabIndex = 1
        box.CssClass = "Mandatory"
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtTo() As TextBox
        Dim box As New TextBox()
        txtTo = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtTo"
        CType(box, IAttributeAccessor).SetAttribute("Style", "width: 6.5%")
        box.TabIndex = 2
        box.CssClass = "Mandatory"
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSpan3() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Span3 = span
        span.TemplateControl = Me
        span.ID = "Span3"
        CType(span, IAttributeAccessor).SetAttribute("class", "")
        CType(span, IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 0.5%;" & vbCrLf & "                                        padding-right: 1%;")
        Dim parser As IParserAccessor = span
        parser.AddParsedSubObject(New LiteralControl("Bill #"))
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtBillno() As HtmlInputText
        Dim input As New HtmlInputText()
        txtBillno = input
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtBillno"
        input.Name = "txtBillno"
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 5%; margin-left: 0.5%;")
        input.MaxLength = 6
        CType(input, IAttributeAccessor).SetAttribute("tabindex", "2")
        Return input
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSpan4() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Span4 = span
        span.TemplateControl = Me
        span.ID = "Span4"
        CType(span, IAttributeAccessor).SetAttribute("class", "")
        CType(span, IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 0%;" & vbCrLf & "                                        padding-right: 1%;")
        Dim parser As IParserAccessor = span
        parser.AddParsedSubObject(New LiteralControl("Patient ID"))
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPatientNo() As HtmlInputText
        Dim input As New HtmlInputText()
        txtPatientNo = input
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtPatientNo"
        input.Name = "txtPatientNo"
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 7%; margin-left: 0%;")
        input.MaxLength = 10
        CType(input, IAttributeAccessor).SetAttribute("tabindex", "2")
        Return input
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSpan5() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Span5 = span
        span.TemplateControl = Me
        span.ID = "Span5"
        CType(span, IAttributeAccessor).SetAttribute("class", "")
        CType(span, IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 4px;" & vbCrLf & "                                        padding-right: 0.5%;")
        Dim parser As IParserAccessor = span
        parser.AddParsedSubObject(New LiteralControl("Patient Name"))
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPatientName() As HtmlInputText
        Dim input As New HtmlInputText()
        txtPatientName = input
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtPatientName"
        input.Name = "txtPatientName"
        CType(input, IAttributeAccessor).SetAttribute("style", "width: 8%; margin-left: 0.5%;")
        CType(input, IAttributeAccessor).SetAttribute("tabindex", "2")
        Return input
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdgrowscount() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hdgrowscount = hidden
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hdgrowscount"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlBtnShow() As Button
        Dim showButton As New Button()
        BtnShow = showButton
        showButton.TemplateControl = Me
        showButton.ApplyStyleSheetSkin(Me)
        showButton.ID = "BtnShow"
        showButton.CssClass = "NewButton"
        showButton.AccessKey = "R"
        showButton.Text = "Search [Alt+R]"
        showButton.ToolTip = "Show Date wise bill List"
        CType(showButton, IAttributeAccessor).SetAttribute("Style", "text-align: left; margin-left: 0%;")
        Return showButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnClear() As Button
        Dim clearButton As New Button()
        btnClear = clearButton
        clearButton.TemplateControl = Me
        clearButton.ApplyStyleSheetSkin(Me)
        clearButton.ID = "btnClear"
        clearButton.CssClass = "NewButton"
        clearButton.AccessKey = "C"
        clearButton.Text = "Clear [Alt+C]"
        clearButton.ToolTip = "Clear"
        CType(clearButton, IAttributeAccessor).SetAttribute("Style", "text-align: left; margin-left: 0%;")
        Return clearButton
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        No data found"))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(ByVal __ctrl As PagerSettings)
        __ctrl.Mode = PagerButtons.NumericFirstLast
        __ctrl.FirstPageText = "First"
        __ctrl.NextPageText = "Next"
        __ctrl.PreviousPageText = "Prev."
        __ctrl.LastPageText = "Last"
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "pgr"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                                                                ")
        literal.SetStaticString(1, vbCrLf & "                                                                ")
        AddHandler literal.DataBinding, AddressOf __DataBind__control17
        Return literal
    End Function

    Public Sub __DataBind__control17(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.SetDataBoundString(0, Convert.ToString(container.DataItemIndex + 1, CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        hidden.ID = "hidSlno"
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control18
        Return hidden
    End Function

    Public Sub __DataBinding__control18(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.Value = Convert.ToString(container.DataItemIndex + 1, CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidDmcslno"
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control19
        Return hidden
    End Function

    Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.Value = Convert.ToString(container.DataItem("Dmc_Slno"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidIpno"
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control20
        Return hidden
    End Function

    Public Sub __DataBinding__control20(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.Value = Convert.ToString(container.DataItem("Ip_No"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidPtno"
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control21
        Return hidden
    End Function

    Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.Value = Convert.ToString(container.DataItem("Pt_No"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidFinalPtpay"
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control22
        Return hidden
    End Function

    Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.Value = Convert.ToString(container.DataItem("Dmn_Finalptpayable"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidFinalCredit"
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control23
        Return hidden
    End Function

    Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.Value = Convert.ToString(container.DataItem("Dmn_Finalcredit"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidChRecv"
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control24
        Return hidden
    End Function

    Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.Value = Convert.ToString(container.DataItem("Chrecvd"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidCrRecv"
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control25
        Return hidden
    End Function

    Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.Value = Convert.ToString(container.DataItem("Crrecvd"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As Control)
        Dim serialLiteral As DataBoundLiteralControl = __BuildControl__control17()
        Dim slnoHidden As HtmlInputHidden, dmcSlnoHidden As HtmlInputHidden, ipNoHidden As HtmlInputHidden, ptNoHidden As HtmlInputHidden
        Dim finalPtPayHidden As HtmlInputHidden, finalCreditHidden As HtmlInputHidden, chRecvHidden As HtmlInputHidden, crRecvHidden As HtmlInputHidden
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(serialLiteral)
        slnoHidden = __BuildControl__control18()
        parser.AddParsedSubObject(slnoHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        dmcSlnoHidden = __BuildControl__control19()
        parser.AddParsedSubObject(dmcSlnoHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        ipNoHidden = __BuildControl__control20()
        parser.AddParsedSubObject(ipNoHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        ptNoHidden = __BuildControl__control21()
        parser.AddParsedSubObject(ptNoHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        finalPtPayHidden = __BuildControl__control22()
        parser.AddParsedSubObject(finalPtPayHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        finalCreditHidden = __BuildControl__control23()
        parser.AddParsedSubObject(finalCreditHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        chRecvHidden = __BuildControl__control24()
        parser.AddParsedSubObject(chRecvHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        crRecvHidden = __BuildControl__control25()
        parser.AddParsedSubObject(crRecvHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control26(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(2.0, UnitType.Percentage)
        __ctrl.Font.Names = New String() {"Arial"}
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control27(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(2.0, UnitType.Percentage)
        __ctrl.Font.Names = New String() {"Arial"}
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control16), Nothing)
        field.HeaderText = "Sl#"
        __BuildControl__control26(field.HeaderStyle)
        __BuildControl__control27(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control29(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(10.0, UnitType.Percentage)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control30(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(10.0, UnitType.Percentage)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As BoundField
        Dim field As New BoundField()
        field.DataField = "Discharge_Date"
        field.HeaderText = "Date"
        __BuildControl__control29(field.HeaderStyle)
        __BuildControl__control30(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control32(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(10.0, UnitType.Percentage)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control33(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(10.0, UnitType.Percentage)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As BoundField
        Dim field As New BoundField()
        field.DataField = "Dm_No"
        field.HeaderText = "Bill#"
        __BuildControl__control32(field.HeaderStyle)
        __BuildControl__control33(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control35(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(10.0, UnitType.Percentage)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control36(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(10.0, UnitType.Percentage)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As BoundField
        Dim field As New BoundField()
        field.DataField = "Dmc_Cacr"
        field.HeaderText = "Payment Type"
        __BuildControl__control35(field.HeaderStyle)
        __BuildControl__control36(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control38(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(10.0, UnitType.Percentage)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control39(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(10.0, UnitType.Percentage)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As BoundField
        Dim field As New BoundField()
        field.DataField = "Pt_No"
        field.HeaderText = "Patient ID"
        __BuildControl__control38(field.HeaderStyle)
        __BuildControl__control39(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As Label
        Dim nameLabel As New Label()
        nameLabel.TemplateControl = Me
        nameLabel.ApplyStyleSheetSkin(Me)
        nameLabel.ID = "lblPtname"
        nameLabel.CssClass = "spnPatientName"
        AddHandler nameLabel.DataBinding, AddressOf __DataBinding__control42
        Return nameLabel
    End Function

    Public Sub __DataBinding__control42(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.Text = Convert.ToString(Me.Eval("Ptc_Ptname"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control41(ByVal __ctrl As Control)
        Dim nameLabel As Label
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        nameLabel = __BuildControl__control42()
        parser.AddParsedSubObject(nameLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control43(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(10.0, UnitType.Percentage)
        __ctrl.Font.Names = New String() {"Arial"}
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control44(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(10.0, UnitType.Percentage)
        __ctrl.Font.Names = New String() {"Arial"}
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control41), Nothing)
        field.HeaderText = "Patient Name"
        __BuildControl__control43(field.HeaderStyle)
        __BuildControl__control44(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control47() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                                                                ")
        literal.SetStaticString(1, vbCrLf & "                                                            ")
        AddHandler literal.DataBinding, AddressOf __DataBind__control47
        Return literal
    End Function

    Public Sub __DataBind__control47(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.SetDataBoundString(0, Convert.ToString(IIf(CDbl(hidDecimal.Value) = 3, String.Format("{0:f3}", container.DataItem("Dmn_Finalcredit")), String.Format("{0:f2}", container.DataItem("Dmn_Finalcredit"))), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control46(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control47()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control48(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "Amount"
        __ctrl.HorizontalAlign = HorizontalAlign.Right
        __ctrl.Width = New Unit(10.0, UnitType.Percentage)
        __ctrl.Font.Names = New String() {"Arial"}
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control49(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "Amount"
        __ctrl.HorizontalAlign = HorizontalAlign.Right
        __ctrl.Width = New Unit(10.0, UnitType.Percentage)
        __ctrl.Font.Names = New String() {"Arial"}
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control46), Nothing)
        field.HeaderText = "Credit"
        __BuildControl__control48(field.HeaderStyle)
        __BuildControl__control49(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control52() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                                                                ")
        literal.SetStaticString(1, vbCrLf & "                                                            ")
        AddHandler literal.DataBinding, AddressOf __DataBind__control52
        Return literal
    End Function

    Public Sub __DataBind__control52(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.SetDataBoundString(0, Convert.ToString(IIf(CDbl(hidDecimal.Value) = 3, String.Format("{0:f3}", container.DataItem("Dmn_Finalptpayable")), String.Format("{0:f2}", container.DataItem("Dmn_Finalptpayable"))), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control51(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control52()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control53(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "Amount"
        __ctrl.HorizontalAlign = HorizontalAlign.Right
        __ctrl.Width = New Unit(10.0, UnitType.Percentage)
        __ctrl.Font.Names = New String() {"Arial"}
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control54(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "Amount"
        __ctrl.HorizontalAlign = HorizontalAlign.Right
        __ctrl.Width = New Unit(10.0, UnitType.Percentage)
        __ctrl.Font.Names = New String() {"Arial"}
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control50() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control51), Nothing)
        field.HeaderText = "Pt. Payable"
        __BuildControl__control53(field.HeaderStyle)
        __BuildControl__control54(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control57() As CheckBox
        Dim check As New CheckBox()
        check.TemplateControl = Me
        check.ApplyStyleSheetSkin(Me)
        check.ID = "chkcheck"
        AddHandler check.DataBinding, AddressOf __DataBinding__control57
        Return check
    End Function

    Public Sub __DataBinding__control57(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As CheckBox = CType(sender, CheckBox)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.Checked = CBool(If(container.DataItem("Pass_Issue") = "Y", "True", "False"))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control56(ByVal __ctrl As Control)
        Dim check As CheckBox
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        check = __BuildControl__control57()
        parser.AddParsedSubObject(check)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control58(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.Width = New Unit(10.0, UnitType.Percentage)
        __ctrl.Font.Names = New String() {"Arial"}
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control59(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.Width = New Unit(10.0, UnitType.Percentage)
        __ctrl.Font.Names = New String() {"Arial"}
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control55() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control56), Nothing)
        field.HeaderText = "Pass Issue"
        __BuildControl__control58(field.HeaderStyle)
        __BuildControl__control59(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As DataControlFieldCollection)
        Dim serialField As TemplateField = __BuildControl__control15()
        __ctrl.Add(serialField)
        Dim dateField As BoundField = __BuildControl__control28()
        __ctrl.Add(dateField)
        Dim billField As BoundField = __BuildControl__control31()
        __ctrl.Add(billField)
        Dim paymentTypeField As BoundField = __BuildControl__control34()
        __ctrl.Add(paymentTypeField)
        Dim patientIdField As BoundField = __BuildControl__control37()
        __ctrl.Add(patientIdField)
        Dim patientNameField As TemplateField = __BuildControl__control40()
        __ctrl.Add(patientNameField)
        Dim creditField As TemplateField = __BuildControl__control45()
        __ctrl.Add(creditField)
        Dim payableField As TemplateField = __BuildControl__control50()
        __ctrl.Add(payableField)
        Dim passIssueField As TemplateField = __BuildControl__control55()
        __ctrl.Add(passIssueField)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrptBillSearch() As GridView
        Dim grid As New GridView()
        rptBillSearch = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.EmptyDataTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control11))
        grid.ID = "rptBillSearch"
        grid.ClientIDMode = ClientIDMode.Static
        grid.CssClass = "CommonTable dataTable"
        grid.AllowSorting = True
        grid.AutoGenerateColumns = False
        grid.BorderStyle = BorderStyle.None
        grid.CellPadding = 4
        grid.AllowPaging = True
        grid.ShowHeaderWhenEmpty = True
        grid.GridLines = GridLines.None
        grid.Width = New Unit(100.0, UnitType.Percentage)
        grid.PageSize = 16
        __BuildControl__control12(grid.PagerSettings)
        __BuildControl__control13(grid.PagerStyle)
        __BuildControl__control14(grid.Columns)
        Return grid
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblSettled() As Label
        Dim legend As New Label()
        lblSettled = legend
        legend.TemplateControl = Me
        legend.ApplyStyleSheetSkin(Me)
        legend.ID = "lblSettled"
        legend.Text = "Settled"
        CType(legend, IAttributeAccessor).SetAttribute("Style", "color: #5bc10e; width: 5%; font-size: 11px;background: white;border: 1px solid gray;padding: 3px;")
        Return legend
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblUnSettled() As Label
        Dim legend As New Label()
        lblUnSettled = legend
        legend.TemplateControl = Me
        legend.ApplyStyleSheetSkin(Me)
        legend.ID = "lblUnSettled"
        legend.Text = "Unsettled"
        CType(legend, IAttributeAccessor).SetAttribute("Style", "color: #ec2b0c;font-weight: bold; font-size: 11px;background: white;border: 1px solid gray;padding: 3px;")
        Return legend
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblParSettled() As Label
        Dim legend As New Label()
        lblParSettled = legend
        legend.TemplateControl = Me
        legend.ApplyStyleSheetSkin(Me)
        legend.ID = "lblParSettled"
        legend.Text = "Partially Settled"
        CType(legend, IAttributeAccessor).SetAttribute("Style", "color: #0c13ec; font-size: 11px;background: white;border: 1px solid gray;padding: 3px;")
        Return legend
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSend() As HtmlInputButton
        Dim sendButton As New HtmlInputButton()
        btnSend = sendButton
        sendButton.TemplateControl = Me
        CType(sendButton, IAttributeAccessor).SetAttribute("type", "button")
        CType(sendButton, IAttributeAccessor).SetAttribute("class", "NewButton")
        sendButton.ID = "btnSend"
        sendButton.Value = "Send"
        CType(sendButton, IAttributeAccessor).SetAttribute("tabindex", "10")
        CType(sendButton, IAttributeAccessor).SetAttribute("style", "height: 30px; min-width: 100px;")
        Return sendButton
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As Control)
        Dim opnKeyHidden As HtmlInputHidden
        Dim patientIdSpan As HtmlGenericControl
        Dim patientNoInput As HtmlInputText
        Dim patientNameSpan As HtmlGenericControl
        Dim patientNameInput As HtmlInputText
        Dim rowsCountHidden As HtmlInputHidden
        Dim showButton As Button, clearButton As Button
        Dim grid As GridView
        Dim settledLabel As Label, unsettledLabel As Label
        Dim modeHidden As HtmlInputHidden
        Dim partSettledLabel As Label
        Dim sendButton As HtmlInputButton
        Dim moduleHidden As HtmlInputHidden, decimalHidden As HtmlInputHidden, heightHidden As HtmlInputHidden
        Dim fromBox As TextBox, toBox As TextBox
        Dim billSpan As HtmlGenericControl
        Dim billInput As HtmlInputText
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        opnKeyHidden = __BuildControlhidOpnKey()
        parser.AddParsedSubObject(opnKeyHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        modeHidden = __BuildControlhidMode()
        parser.AddParsedSubObject(modeHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        moduleHidden = __BuildControlhidModule()
        parser.AddParsedSubObject(moduleHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        decimalHidden = __BuildControlhidDecimal()
        parser.AddParsedSubObject(decimalHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        heightHidden = __BuildControlhidHeight()
        parser.AddParsedSubObject(heightHidden)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10161, 1070, True))
        fromBox = __BuildControltxtFrom()
        parser.AddParsedSubObject(fromBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    &nbsp&nbsp To" & vbCrLf & "                                    "))
        toBox = __BuildControltxtTo()
        parser.AddParsedSubObject(toBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        billSpan = __BuildControlSpan3()
        parser.AddParsedSubObject(billSpan)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        billInput = __BuildControltxtBillno()
        parser.AddParsedSubObject(billInput)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        patientIdSpan = __BuildControlSpan4()
        parser.AddParsedSubObject(patientIdSpan)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        patientNoInput = __BuildControltxtPatientNo()
        parser.AddParsedSubObject(patientNoInput)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        patientNameSpan = __BuildControlSpan5()
        parser.AddParsedSubObject(patientNameSpan)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        patientNameInput = __BuildControltxtPatientName()
        parser.AddParsedSubObject(patientNameInput)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        rowsCountHidden = __BuildControlhdgrowscount()
        parser.AddParsedSubObject(rowsCountHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        showButton = __BuildControlBtnShow()
        parser.AddParsedSubObject(showButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        clearButton = __BuildControlbtnClear()
        parser.AddParsedSubObject(clearButton)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11231, 723, True))
        grid = __BuildControlrptBillSearch()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11954, 874, True))
        settledLabel = __BuildControllblSettled()
        parser.AddParsedSubObject(settledLabel)
        parser.AddParsedSubObject(New LiteralControl("                                    " & vbCrLf & "                                "))
        unsettledLabel = __BuildControllblUnSettled()
        parser.AddParsedSubObject(unsettledLabel)
        parser.AddParsedSubObject(New LiteralControl("                                    " & vbCrLf & "                                "))
        partSettledLabel = __BuildControllblParSettled()
        parser.AddParsedSubObject(partSettledLabel)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12828, 259, True))
        sendButton = __BuildControlbtnSend()
        parser.AddParsedSubObject(sendButton)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13087, 690, True))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel1() As UpdatePanel
        Dim panel As New UpdatePanel()
        UpdatePanel1 = panel
        panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10))
        panel.ID = "UpdatePanel1"
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlform1() As HtmlForm
        Dim pageForm As New HtmlForm()
        form1 = pageForm
        pageForm.ID = "form1"
        Dim manager As ScriptManager
        Dim progress As UpdateProgress
        Dim panel As UpdatePanel
        Dim parser As IParserAccessor = pageForm
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        manager = __BuildControlScriptManager1()
        parser.AddParsedSubObject(manager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        progress = __BuildControldivLoadMessage()
        parser.AddParsedSubObject(progress)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""divMessage"" class=""divNormalMessage"" style=""display: none"">" & vbCrLf & "    </div>" & vbCrLf & "    "))
        panel = __BuildControlUpdatePanel1()
        parser.AddParsedSubObject(panel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Return pageForm
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As ip_dischargerelieverequest_aspx)
        InitializeCulture()
        Dim head As HtmlHead
        Dim pageForm As HtmlForm
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        head = __BuildControl__control2()
        parser.AddParsedSubObject(head)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
        pageForm = __BuildControlform1()
        parser.AddParsedSubObject(pageForm)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        AddWrappedFileDependencies(__fileDependencies)
        Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -744218014
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
