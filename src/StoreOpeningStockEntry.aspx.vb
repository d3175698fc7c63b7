' Runs a page for entering an item's opening stock for the outlet held in session, one row per
' batch with supplier, expiry, quantities, rates, MRP and tax. Page_Load fills the item's details
' and binds any saved opening rows into rptSupplier, whose footer row is the entry form. The
' AddRow, EditItem, Delete and ClearItem commands each rebuild a DataTable from the rendered rows'
' labels and hidden fields and rebind it, so the grid's state travels only in those controls.
' btSave_Click converts every row to single units through QtyAndRateTypeConvertion and passes the
' list to IndentBLL.SaveOpeningStock. The shared LoadAjax method serves the supplier and tax
' lookup lists as HTML fragments.
Imports System.DateTime
Imports System.Data
Imports System.Text.RegularExpressions
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core


Partial Class PharmacyStore_StoreOpeningStockEntry
    Inherits System.Web.UI.Page
    Private decimalCount As Decimal
    Dim _genFun As New GenFunction
    Dim _PharmacyStoreBLL As New PharmacyStoreBLL
    Dim _indentBll As New IndentBLL()
    ''' <summary>
    ''' Running totals built by rptSupplier_ItemDataBound while rows bind. They are instance fields,
    ''' so they start at 0 on every request, and the Delete path copies them into lblStock and
    ''' lblValue after its rebind.
    ''' </summary>
    Dim OpStock As Double = 0
    Dim OpValue As Double = 0
    Dim totQty As Double = 0
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            _genFun.CheckSession()
            Dim IndSettings As IndentHospitalSettingsDto
            IndSettings = _indentBll.GetHospitalSettings()
            ' The decimal settings are reloaded on every request, postbacks included, because
            ' QtyAndRateTypeConvertion reads hdnInvDecimal to round rates when btSave_Click runs.
            hdnInvDecimal.Value = Val(IndSettings.HospitalInventoryDecimal)
            hdnQtyDecimal.Value = Val(IndSettings.HospitalDecimal)
            If Not IsPostBack Then
                ' Strip and pack default to 1 here. FillItemDetails and BindRepeaters overwrite
                ' them from the item data when rows come back.
                hdnStrip.Value = 1
                hdnPack.Value = 1
                hdnBatchReqd.Value = ""
                txtOpeningDate.Text = New GenFunction().GetDateString(System.DateTime.Now, "dd/MM/yyyy")
                ' The order matters. FillItemDetails sets the hidden defaults and binds an empty
                ' grid. BindRepeaters then rebinds with any saved opening rows and replaces the
                ' opening date with the first row's document date. The footer's default values
                ' come from those hidden fields through rptSupplier_ItemDataBound.
                FillItemDetails(Request("ItemId"))
                BindRepeaters()
                Dim _dt As DataTable
                ' The first cell of the first row decides whether entry is allowed. DBNull means
                ' no monthly process is recorded, and the footer is enabled. Any value shows a
                ' warning and locks the form. A missing or empty table enables only Save and
                ' leaves the footer as it was bound.
                _dt = New IndentBLL().CheckMonthlyProcessDate(Session("IndentOutletCode"))
                If Not IsNothing(_dt) Then
                    If _dt.Rows.Count > 0 Then
                        If IsDBNull(_dt.Rows(0)(0)) Then
                            EnableControls()
                        Else
                            _genFun.RunScript(Me, "ShowError('Warning','Monthly stock processed, Cannot enter opening stock')", False)
                            DisableControls()
                        End If
                    Else
                        btSave.Enabled = True
                    End If
                Else
                    btSave.Enabled = True
                End If
            Else
                ' On postbacks the client DateFunction script is registered again, so it runs on
                ' the page rendered after the round trip.
                _genFun.RunScript(Me, "DateFunction();", False)
            End If
        Catch ex As Exception
            ' Errors are written to the log with the method name and raw URL; the user sees no
            ' message from this handler.
            Dim objGenFunction As GenFunction = New GenFunction()
            objGenFunction.AddToLogFile("Method : " & Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Locks Save, the opening date and each entry field of the footer, which is looked up under
    ''' the repeater's last control. If a field is not found, FindControl yields Nothing and the
    ''' property set throws, which Page_Load's catch logs.
    ''' </summary>
    Private Sub DisableControls()
        btSave.Enabled = False
        txtOpeningDate.Enabled = False
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("txtSupplier"), HtmlControls.HtmlInputText).Disabled = True
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("txtBatchNo"), HtmlControls.HtmlInputText).Disabled = True
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("txtExpDate"), HtmlControls.HtmlInputText).Disabled = True
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("txtQty"), HtmlControls.HtmlInputText).Disabled = True
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("txtLooseQty"), HtmlControls.HtmlInputText).Disabled = True
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("ddlRateUnit"), DropDownList).Enabled = False
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("txtRate"), HtmlControls.HtmlInputText).Disabled = True
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("ddlMrpUnit"), DropDownList).Enabled = False
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("txtMrp"), HtmlControls.HtmlInputText).Disabled = True
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("txtOriginalMrp"), HtmlControls.HtmlInputText).Disabled = True
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("txtTax"), HtmlControls.HtmlInputText).Disabled = True
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("imgAdd"), ImageButton).Enabled = False
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("imgclear"), ImageButton).Enabled = False
    End Sub
    ''' <summary>
    ''' Mirror of DisableControls for the footer fields and Save. The opening date stays disabled in
    ''' both methods, so its value comes only from Page_Load or BindRepeaters.
    ''' </summary>
    Private Sub EnableControls()
        btSave.Enabled = True
        txtOpeningDate.Enabled = False
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("txtSupplier"), HtmlControls.HtmlInputText).Disabled = False
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("txtBatchNo"), HtmlControls.HtmlInputText).Disabled = False
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("txtExpDate"), HtmlControls.HtmlInputText).Disabled = False
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("txtQty"), HtmlControls.HtmlInputText).Disabled = False
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("txtLooseQty"), HtmlControls.HtmlInputText).Disabled = False
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("ddlRateUnit"), DropDownList).Enabled = True
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("txtRate"), HtmlControls.HtmlInputText).Disabled = False
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("ddlMrpUnit"), DropDownList).Enabled = True
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("txtMrp"), HtmlControls.HtmlInputText).Disabled = False
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("txtOriginalMrp"), HtmlControls.HtmlInputText).Disabled = False
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("txtTax"), HtmlControls.HtmlInputText).Disabled = False
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("imgAdd"), ImageButton).Enabled = True
        DirectCast(rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0).FindControl("imgclear"), ImageButton).Enabled = True
    End Sub
    Private Sub BindRepeaters()
        Try
            Dim dt As DataTable
            Dim _IndentBLL As IndentBLL = New IndentBLL()
            ' Loads the item's existing opening rows for this outlet. With no rows the repeater
            ' keeps what was bound before, normally the empty table from FillSupplierRepeater.
            dt = _IndentBLL.GetOpeningStock(Request("ItemId"), Session("IndentOutletCode"))
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                ' The first row's document date becomes the opening date, and its strip, pack and
                ' batch flag replace those set by FillItemDetails.
                txtOpeningDate.Text = New GenFunction().GetDateString(CDate(dt.Rows(0)("ITD_DOCDT")), "dd/MM/yyyy")
                hdnStrip.Value = dt.Rows(0)("ITN_STRIP")
                hdnPack.Value = dt.Rows(0)("ITN_PACK")
                hdnBatchReq.Value = dt.Rows(0)("MCC_BATCHRQD")
                ' Adds an SLNO column numbered 1 to n. Because it was just added it is the last
                ' column, which is why Columns.Count - 1 addresses it in the loop. For three rows
                ' the values are 1, 2 and 3.
                Dim dtc As DataColumn = New DataColumn("SLNO", GetType(String))
                dtc.DefaultValue = ""
                dt.Columns.Add(dtc)
                For index As Integer = 0 To dt.Rows.Count - 1
                    dt.Rows(index)(dt.Columns.Count - 1) = index + 1
                Next
                rptSupplier.DataSource = dt
                rptSupplier.DataBind()
            End If
        Catch ex As Exception
            Dim objGenFunction As GenFunction = New GenFunction()
            objGenFunction.AddToLogFile("Method : " & Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        Finally
            ' The Finally block sends the batch-required and breakable flags to the client on
            ' success, on an empty result and after an error alike. Val turns a blank breakable
            ' quantity into 0.
            _genFun.RunScript(Me, "BatchRequired('" + hdnBatchReq.Value + "');", True)
            _genFun.RunScript(Me, "Breakable('" & hdnBreakable.Value & "','" & Val(hdnBreakableQty.Value) & "');", True)
        End Try

    End Sub
    ''' <summary>
    ''' Turns every repeater row into an OutletOpeningStockDTO and saves the list in one call. Any
    ''' failed date check stops the whole save before anything is sent.
    ''' </summary>
    Protected Sub btSave_Click(sender As Object, e As EventArgs) Handles btSave.Click
        Try
            Dim _ExpDate As DateTime
            Dim _DocDate As DateTime
            Dim _OpeningDate As String
            Dim Success
            Dim _outletOpeningList As New List(Of OutletOpeningStockDTO)
            ' Hidden removed rows still count as items, so this check stops a save only when no
            ' row has been bound at all.
            If rptSupplier.Items.Count = 0 Then
                _genFun.RunScript(Me, "ShowError('Warning','Add any Item')", False)
                Exit Sub
            End If
            With rptSupplier
                ' Every row is sent, removed ones included, and each carries its Saved and Removed
                ' flags.
                For Idx As Integer = 0 To rptSupplier.Items.Count - 1
                    Dim _OutletOpeningDTO As New OutletOpeningStockDTO
                    Dim _Date As String = ""
                    _OutletOpeningDTO.SupplierCode = (DirectCast(.Items(Idx).FindControl("hdnSupplierCode"), HtmlControls.HtmlInputHidden).Value)
                    _OutletOpeningDTO.BatchNo = (DirectCast(.Items(Idx).FindControl("lblBatchNo"), Label).Text).Trim
                    _OutletOpeningDTO.BatchReqd = (hdnBatchReq.Value.Trim)
                    ' When a batch is required and the row has an expiry, that expiry is used.
                    ' Otherwise the expiry is set ten years from today. So _Date is never blank
                    ' here and the parse below always runs.
                    If hdnBatchReq.Value = "Y" And DirectCast(.Items(Idx).FindControl("lblExpDate"), Label).Text.Length <> 0 Then
                        _Date = DirectCast(.Items(Idx).FindControl("lblExpDate"), Label).Text.Trim
                    Else
                        _Date = New GenFunction().GetDateString(DateTime.Now.AddYears(10), "dd/MM/yyyy")
                    End If
                    If _Date <> "" AndAlso Not _genFun.ConvertToDate(_Date, _ExpDate, "dd/MM/yyyy") Then
                        _genFun.RunScript(Me, "ShowError('Warning','Error in Expiry Date')", False)
                        Exit Sub
                    Else
                        _OutletOpeningDTO.ExpDate = _ExpDate
                    End If
                    ' Quantities are stored in single units, using the row's rate unit (not its
                    ' MRP unit). lblPack.Text (ITN_STRIP) goes in as PackQty and lblstrip.Text
                    ' (ITN_PACK) as BoxQty. For example, 2 boxes with values 10 and 5 save as 2 ×
                    ' 10 × 5 = 100.
                    _OutletOpeningDTO.Qty = Convert.ToDouble(QtyAndRateTypeConvertion(DirectCast(.Items(Idx).FindControl("lblQty"), Label).Text, DirectCast(.Items(Idx).FindControl("hdnRateUnit"), HtmlControls.HtmlInputHidden).Value, lblPack.Text, lblstrip.Text, "QTY"))
                    ' The loose quantity goes as entered, in its own column.
                    _OutletOpeningDTO.LooseQty = Val(DirectCast(.Items(Idx).FindControl("lblLooseQty"), Label).Text)
                    ' Purchase and MRP types are fixed at N because the quantity and rates are
                    ' converted to single units before they are stored.
                    _OutletOpeningDTO.PurType = "N"
                    _OutletOpeningDTO.PurRate = Convert.ToDouble(QtyAndRateTypeConvertion(DirectCast(.Items(Idx).FindControl("lblRate"), Label).Text, DirectCast(.Items(Idx).FindControl("hdnRateUnit"), HtmlControls.HtmlInputHidden).Value, lblPack.Text, lblstrip.Text, "RATE"))
                    _OutletOpeningDTO.MrpType = "N"
                    ' The original MRP and the MRP are converted with the row's MRP unit. The
                    ' quantity and purchase rate use the rate unit instead.
                    _OutletOpeningDTO.OrgMrp = Convert.ToDouble(QtyAndRateTypeConvertion(DirectCast(.Items(Idx).FindControl("lblOrgMrp"), Label).Text, DirectCast(.Items(Idx).FindControl("hdnMrpUnit"), HtmlControls.HtmlInputHidden).Value, lblPack.Text, lblstrip.Text, "RATE"))
                    _OutletOpeningDTO.Mrp = QtyAndRateTypeConvertion(DirectCast(.Items(Idx).FindControl("lblMrp"), Label).Text, DirectCast(.Items(Idx).FindControl("hdnMrpUnit"), HtmlControls.HtmlInputHidden).Value, lblPack.Text, lblstrip.Text, "RATE")
                    _OutletOpeningDTO.TaxCode = (DirectCast(.Items(Idx).FindControl("hdnTaxcode"), HtmlControls.HtmlInputHidden).Value)
                    ' CInt throws on a blank or non-numeric hidden value. The outer catch then
                    ' logs it and shows the generic error.
                    _OutletOpeningDTO.ITN_STRIP = CInt(hdnStrip.Value)
                    _OutletOpeningDTO.ITN_PACK = CInt(hdnPack.Value)
                    _OutletOpeningDTO.ItemCode = hdnItemID.Value
                    ' The document number and ITC serial are taken from the row as it was bound,
                    ' so loaded rows keep their keys. New rows carry whatever the footer held in
                    ' hdnDocNo and hdnItcSlno when they were added.
                    _OutletOpeningDTO.ITC_DOCNO = DirectCast(.Items(Idx).FindControl("hidDocNo"), HtmlControls.HtmlInputHidden).Value
                    _OutletOpeningDTO.ITC_SLNO = DirectCast(.Items(Idx).FindControl("hidItcSlno"), HtmlControls.HtmlInputHidden).Value
                    _OpeningDate = txtOpeningDate.Text.Trim
                    ' The opening date is parsed again for every row. A date that does not parse
                    ' as dd/MM/yyyy aborts the save at the first row.
                    If _OpeningDate.Trim <> "" AndAlso Not _genFun.ConvertToDate(_OpeningDate, _DocDate, "dd/MM/yyyy") Then
                        _genFun.RunScript(Me, "ShowError('Warning','Error in Opening Date')", False)
                        Exit Sub
                    Else
                        _OutletOpeningDTO.DocDate = _DocDate
                    End If
                    _OutletOpeningDTO.DocType = "O"
                    ' SlNo is the display number from the last rebind, and 0 for removed rows.
                    _OutletOpeningDTO.SlNo = DirectCast(.Items(Idx).FindControl("lblSlNo"), Label).Text
                    _OutletOpeningDTO.OuCode = Session("IndentOutletCode")
                    _OutletOpeningDTO.HoCode = Session("HoCode")
                    ' The hidden value is compared with 0 as a number: "0" gives False and any
                    ' other number gives True.
                    _OutletOpeningDTO.Saved = IIf((DirectCast(.Items(Idx).FindControl("hidSaved"), HtmlControls.HtmlInputHidden).Value) = 0, False, True)
                    _OutletOpeningDTO.Removed = IIf((DirectCast(.Items(Idx).FindControl("hidRemoved"), HtmlControls.HtmlInputHidden).Value) = 0, False, True)
                    _outletOpeningList.Add(_OutletOpeningDTO)
                Next
            End With

            With New IndentBLL
                ' The result is late-bound. Only a Boolean is acted on, so any other return type
                ' ends the click without a message. Calfrom is passed through from the query
                ' string.
                Success = .SaveOpeningStock(_outletOpeningList, Request("Calfrom"))
                If TypeOf (Success) Is Boolean Then
                    If Success Then
                        ' On success the item details and rows are reloaded, and the rebinds reset
                        ' the grid and totals. Scripts then show the message and close the
                        ' frmOpeningStockEntry dialog in the parent window.
                        FillItemDetails(Request("ItemId"))
                        BindRepeaters()
                        _genFun.RunScript(Me, "ShowError('Info','Data Saved Successfully');", True)
                        _genFun.RunScript(Me, "window.parent.$('#frmOpeningStockEntry').dialog('close');", True)
                    Else
                        _genFun.RunScript(Me, "ShowError('Error','There is an Error')", False)
                    End If
                End If
            End With

        Catch ex As Exception
            Dim objGenFunction As GenFunction = New GenFunction()
            objGenFunction.AddToLogFile("Method : " & Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Error','There is an Error')", False)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the item header labels and the hidden fields that the footer uses as defaults, then
    ''' binds the empty entry table.
    ''' </summary>
    Public Sub FillItemDetails(ByVal ItemCode As String)
        Dim dt As New DataTable
        Try
            Dim _IndentBLL As New IndentBLL()
            ' Each returned row writes the same labels, so if several rows come back, the last one
            ' wins.
            dt = _IndentBLL.GetItemsByStore(Session("IndentOutletCode"), ItemCode, "", "")
            If dt.Rows.Count > 0 Then
                For Each dr As DataRow In dt.Rows
                    Me.lblCategory.Text = dr("MedCategory")
                    Me.lblGroup.Text = dr("MedGroup")
                    Me.lblStock.Text = dr("StockQty")
                    Me.lblLooseStock.Text = dr("StockLooseQty")
                    Me.lblValue.Text = dr("StockValue")
                    Me.lblItem.Text = dr("Item")
                    ' The item id comes from the query string, not from the ItemCode argument.
                    Me.hdnItemID.Value = Request("ItemId")
                    Me.hdnFootAllowLessMRP.Value = dr("ITC_MRPLESS_STOCKVAL")
                    Me.lblPurRate.Text = dr("ITN_LPRATE")
                    ' Both labels feed the unit arithmetic in btSave_Click and
                    ' rptSupplier_ItemDataBound, so changing what they hold changes saved
                    ' quantities, saved rates and the stock value shown.
                    Me.lblstrip.Text = dr("ITN_PACK")
                    Me.lblPack.Text = dr("ITN_STRIP")
                    Me.hdnStrip.Value = dr("ITN_STRIP")
                    Me.hdnPack.Value = dr("ITN_PACK")
                    ' The raw purchase code also goes to hdnPurType, the footer's default rate
                    ' unit. Codes other than B, P or N leave lblPurType as it was.
                    If dr("ITC_PURTYPE") = "B" Then
                        Me.lblPurType.Text = "Box"
                    Else
                        If dr("ITC_PURTYPE") = "P" Then
                            Me.lblPurType.Text = "Pack"
                        Else
                            If dr("ITC_PURTYPE") = "N" Then
                                Me.lblPurType.Text = "No"
                            End If
                        End If
                    End If

                    Me.hdnOrgMrp.Value = dr("ITN_ORIGINALMRP")
                    Me.hdnMrp.Value = dr("ITN_MRP")
                    Me.hdnMrpType.Value = dr("ITC_MRPTYPE")
                    Me.hdnPurType.Value = dr("ITC_PURTYPE")
                    ' The breakable quantity is shown in both branches. hdnBreakableQty caps the
                    ' loose quantity in AddRow and divides the loose value in the totals.
                    If dr("ITC_BREAKABLE") = "Y" Then
                        Me.lblBreakable.Text = "YES"
                        Me.lblBreakableQty.Text = dr("ITN_BREAKQTY")
                    Else
                        Me.lblBreakable.Text = "NO"
                        Me.lblBreakableQty.Text = dr("ITN_BREAKQTY")
                    End If
                    Me.hdnBreakable.Value = dr("ITC_BREAKABLE")
                    Me.hdnBreakableQty.Value = dr("ITN_BREAKQTY")
                    Me.hdnBatchReq.Value = dr("MCC_BATCHRQD")
                    If dr("MCC_BATCHRQD") = "Y" Then
                        Me.lblBatchReq.Text = ("Required")
                    Else
                        Me.lblBatchReq.Text = ("Not Required")
                    End If
                    ' The script is registered inside the loop, once for each returned row.
                    _genFun.RunScript(Me, "BatchRequired('" + hdnBatchReq.Value + "');", True)
                Next
            End If

            ' Runs even when no rows come back, so the entry footer always renders. An exception
            ' earlier, for example from a Nothing table, skips it.
            FillSupplierRepeater()
        Catch ex As Exception
            Dim objGenFunction As GenFunction = New GenFunction()
            objGenFunction.AddToLogFile("Method : " & Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Page method called from client script. paramData needs a Type of Supplier or Tax and an
    ''' sFilter search text, plus a CtrlId for Tax. It returns an HTML list fragment, an empty
    ''' string for any other Type, and the text Error Happens after an exception.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Shared Function LoadAjax(ByVal paramData As Dictionary(Of String, String)) As String

        Dim dt As New DataTable
        Dim lstr As New System.Text.StringBuilder

        Dim _IndentBLL As IndentBLL
        Dim _PharmacyStoreBLL As PharmacyStoreBLL
        Dim _GenFunction As GenFunction
        Try

            ' Being Shared, the method has no page instance and reads the session through
            ' HttpContext. A missing UserCode has length 0, so the caller gets a single Session
            ' Expired item instead of data.
            If (Len(System.Web.HttpContext.Current.Session("UserCode"))) <= 0 Then
                lstr.AppendLine("<Ul>")
                lstr.AppendLine("<li><a><span style='color:red'>Session Expired</span></a><li>")
                lstr.AppendLine("</Ul>")
                Return lstr.ToString()
            End If
            Select Case paramData("Type")
                Case "Supplier"
                    _IndentBLL = New IndentBLL()
                    ' Each supplier becomes a link that calls SelectSupplier with its name and
                    ' code. Both arguments go through ScriptArg, and the visible name goes through
                    ' HighlightFilter.
                    dt = _IndentBLL.StockAjdGetSupplier(paramData("sFilter"))
                    If dt.Rows.Count > 0 Then
                        lstr.AppendLine("<Ul>")
                    End If
                    For Each dr As DataRow In dt.Rows
                        lstr.AppendLine("<li><a href=""javascript:SelectSupplier('" + ScriptArg(dr("SUC_NAME")) + "','" & ScriptArg(dr("SU_CODE")) & "');"">" & HighlightFilter(dr("SUC_NAME").ToString(), paramData("sFilter")) & "</a></li>")
                    Next

                    If dt.Rows.Count > 0 Then
                        lstr.AppendLine("</Ul>")
                    Else
                        ' With no matching rows, the fragment is one red No Data Found item.
                        lstr.AppendLine("<Ul>")
                        lstr.AppendLine("<li><a><span style='color:red'>No Data Found</span></a><li>")
                        lstr.AppendLine("</Ul>")
                    End If

                Case "Tax"
                    _PharmacyStoreBLL = New PharmacyStoreBLL()
                    ' Taxes are looked up by the same filter text. Each list item passes its
                    ' description, code, the caller's CtrlId and the purchase, sale and MRP
                    ' percentages, alias and free-quantity flag to InsertTaxes.
                    dt = _PharmacyStoreBLL.GetTax(paramData("sFilter"))
                    If dt.Rows.Count > 0 Then
                        lstr.AppendLine("<Ul>")
                    End If
                    For Each dr As DataRow In dt.Rows
                        ' The description is proper-cased for the title and the InsertTaxes call.
                        ' A description longer than 15 characters shows its first 12 trimmed
                        ' characters plus "...", so a 20-character name shows as 15 characters.
                        ' Highlighting runs on the shortened text, so a match after character 12
                        ' is not marked.
                        lstr.AppendLine("<li title='" & HttpUtility.HtmlEncode(StrConv(dr("TXC_DESC"), VbStrConv.ProperCase)) & "'><a href='javascript:void(0)' " & "onclick=" & """javascript:InsertTaxes('" + ScriptArg(StrConv(dr("TXC_DESC"), VbStrConv.ProperCase)) & "','" & ScriptArg(dr("TX_CODE")) & "','" + ScriptArg(paramData("CtrlId")) & "','" & ScriptArg(dr("TXN_PURPER")) & "','" & ScriptArg(dr("TXN_SALPER")) & "','" & ScriptArg(dr("TXN_MRPPER")) & "','" & ScriptArg(dr("TXC_ALIAS")) & "','" & ScriptArg(dr("TXC_FREEQTYTAX")) & "');"">" & HighlightFilter(CStr(IIf(Len(dr("TXC_DESC")) > 15, Left(StrConv(Trim(dr("TXC_DESC")), VbStrConv.ProperCase), 12) & "...", StrConv(Trim(dr("TXC_DESC")), VbStrConv.ProperCase))), paramData("sFilter")) & "</a></li>")
                    Next

                    If dt.Rows.Count > 0 Then
                        lstr.AppendLine("</Ul>")
                    Else
                        lstr.AppendLine("<Ul>")
                        lstr.AppendLine("<li><a><span style='color:red'>No Data Found</span></a><li>")
                        lstr.AppendLine("</Ul>")
                    End If

            End Select
            ' Reached for both known types and for an unknown Type, which leaves the builder
            ' empty.
            Return lstr.ToString()
        Catch ex As Exception
            _GenFunction = New GenFunction()
            _GenFunction.AddToLogFile("Method : " & Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            Return "Error Happens"
        End Try
    End Function

    Private Shared Function ScriptArg(ByVal value As Object) As String
        Return HttpUtility.HtmlEncode(HttpUtility.JavaScriptStringEncode(Convert.ToString(value)).Replace("%", "\u0025"))
    End Function

    ''' <summary>
    ''' Returns the text HTML-encoded, with every case-insensitive occurrence of the filter wrapped
    ''' in a red span. Both strings are encoded before matching, so the pattern is compared in the
    ''' encoded form of the text. The span shows the filter's own casing: text Apollo with filter
    ''' apo gives a red apo followed by llo.
    ''' </summary>
    Private Shared Function HighlightFilter(ByVal text As String, ByVal filter As String) As String
        Dim encodedText As String = HttpUtility.HtmlEncode(text)
        Dim encodedFilter As String = HttpUtility.HtmlEncode(filter)
        ' An empty filter would match at every position, so the encoded text is returned
        ' unchanged.
        If String.IsNullOrEmpty(encodedFilter) Then
            Return encodedText
        End If
        ' Regex.Escape keeps characters such as dot or parentheses literal, and doubling $ stops
        ' the replacement from reading it as a group reference.
        Return Regex.Replace(encodedText, Regex.Escape(encodedFilter), "<span style='color:red'>" & encodedFilter.Replace("$", "$$") & "</span>", RegexOptions.IgnoreCase)
    End Function

    ''' <summary>
    ''' Binds a table that has the columns but no rows. The repeater then renders only its header
    ''' and footer, a blank entry form. ItemDataBound fills that footer from hidden fields, which is
    ''' why FillItemDetails calls this after setting them.
    ''' </summary>
    Private Sub FillSupplierRepeater()
        Dim dtBatch As DataTable = New DataTable
        Try
            dtBatch.Columns.Add("SlNo")
            dtBatch.Columns.Add("Supplier")
            dtBatch.Columns.Add("SupplierCode")
            dtBatch.Columns.Add("ExpDate")
            dtBatch.Columns.Add("Qty")
            dtBatch.Columns.Add("Loose")
            dtBatch.Columns.Add("RateUnit")
            dtBatch.Columns.Add("RateUnitID")
            dtBatch.Columns.Add("Rate")
            dtBatch.Columns.Add("BatchNo")
            dtBatch.Columns.Add("MrpUnit")
            dtBatch.Columns.Add("MrpUnitID")
            dtBatch.Columns.Add("Tax")
            dtBatch.Columns.Add("TaxId")
            dtBatch.Columns.Add("Removed")
            dtBatch.Columns.Add("Saved")
            dtBatch.Columns.Add("STOCKQTY")
            dtBatch.Columns.Add("Change")
            dtBatch.Columns.Add("ITC_SLNO")
            rptSupplier.DataSource = dtBatch
            rptSupplier.DataBind()
        Catch ex As Exception
            Dim objGenFunction As GenFunction = New GenFunction()
            objGenFunction.AddToLogFile("Method : " & Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub


    ''' <summary>
    ''' Handles every button inside the repeater. Nothing is kept on the server between requests:
    ''' each command rebuilds dtBatch from the rendered rows' labels and hidden fields and rebinds
    ''' it. A value not held in one of those controls is lost on the next command.
    ''' </summary>
    Protected Sub rptSupplier_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles rptSupplier.ItemCommand
        ' Registered first so the date script runs even when a branch below exits early.
        _genFun.RunScript(Me, "DateFunction();", False)
        Dim dtBatch As DataTable = New DataTable
        Dim dr As DataRow
        Dim dateval As DateTime
        Dim SlNo As Integer = 0
        Dim strDocType As String = ""
        Try
            ' Both Select blocks below fill this column set. It adds Mrp, OrgMrp, ITC_DOCNO and
            ' STOCKLOOSEQTY to the set that FillSupplierRepeater uses.
            dtBatch.Columns.Add("SlNo")
            dtBatch.Columns.Add("Supplier")
            dtBatch.Columns.Add("SupplierCode")
            dtBatch.Columns.Add("ExpDate")
            dtBatch.Columns.Add("Qty")
            dtBatch.Columns.Add("Loose")
            dtBatch.Columns.Add("RateUnit")
            dtBatch.Columns.Add("RateUnitID")
            dtBatch.Columns.Add("Rate")
            dtBatch.Columns.Add("BatchNo")
            dtBatch.Columns.Add("MrpUnit")
            dtBatch.Columns.Add("MrpUnitID")
            dtBatch.Columns.Add("Mrp")
            dtBatch.Columns.Add("OrgMrp")
            dtBatch.Columns.Add("Tax")
            dtBatch.Columns.Add("TaxId")
            dtBatch.Columns.Add("ITC_DOCNO")
            dtBatch.Columns.Add("Removed")
            dtBatch.Columns.Add("Saved")
            dtBatch.Columns.Add("STOCKQTY")
            dtBatch.Columns.Add("STOCKLOOSEQTY")
            dtBatch.Columns.Add("Change")
            dtBatch.Columns.Add("ITC_SLNO")
            Select Case e.CommandName
                Case "AddRow"
                    ' AddRow checks the footer fields in a fixed order and stops at the first
                    ' failure, showing a warning and focusing that field. Nothing is rebuilt until
                    ' every check passes.
                    With rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0)
                        ' Checks the hidden supplier code, not the typed name, so text in
                        ' txtSupplier without a code fails.
                        If (DirectCast(.FindControl("hdnSuppCode"), HtmlControls.HtmlInputHidden).Value = "") Then
                            _genFun.RunScript(Me, "ShowError('Warning','Supplier name Cannot be Blank');", False)
                            DirectCast(.FindControl("txtSupplier"), HtmlControls.HtmlInputText).Focus()
                            Exit Sub
                        End If
                        ' Batch number and expiry are required only for batch-required items. The
                        ' expiry must parse as dd/MM/yyyy and must not be earlier than the current
                        ' date and time.
                        If hdnBatchReq.Value = "Y" Then
                            If (DirectCast(.FindControl("txtBatchNo"), HtmlControls.HtmlInputText).Value.Trim.Length = 0) Then
                                _genFun.RunScript(Me, "ShowError('Warning','Batch Cannot be Empty');", False)
                                DirectCast(.FindControl("txtBatchNo"), HtmlControls.HtmlInputText).Focus()
                                Exit Sub
                            End If
                            If (DirectCast(.FindControl("txtExpDate"), HtmlControls.HtmlInputText).Value.Trim.Length = 0) Then
                                _genFun.RunScript(Me, "ShowError('Warning','Expiry Date Cannot be Empty');", False)
                                DirectCast(.FindControl("txtExpDate"), HtmlControls.HtmlInputText).Focus()
                                Exit Sub
                            End If
                            If DirectCast(.FindControl("txtExpDate"), HtmlControls.HtmlInputText).Value.Trim.Length > 0 Then
                                Dim strExpDate As String = DirectCast(.FindControl("txtExpDate"), HtmlControls.HtmlInputText).Value.Trim
                                If Not _genFun.ConvertToDate(strExpDate, dateval, "dd/MM/yyyy") Then
                                    _genFun.RunScript(Me, "ShowError('Warning','Error in Expiry Date')", False)
                                    Exit Sub
                                Else
                                    If Date.Compare(dateval, Date.Now) < 0 Then
                                        _genFun.RunScript(Me, "ShowError('Warning','Expiry Date should be greater than Sysdate')", False)
                                        DirectCast(.FindControl("txtExpDate"), HtmlControls.HtmlInputText).Focus()
                                        Exit Sub
                                    End If
                                End If
                            End If
                        End If

                        ' At least one of quantity and loose quantity must be non-blank, and at
                        ' least one must be non-zero. Val reads non-numeric text as 0, so letters
                        ' count as zero.
                        If (DirectCast(.FindControl("txtQty"), HtmlControls.HtmlInputText).Value.Trim.Length = 0 And DirectCast(.FindControl("txtLooseQty"), HtmlControls.HtmlInputText).Value.Trim.Length = 0) Then
                            _genFun.RunScript(Me, "ShowError('Warning','Item Qty or Loose Qty Cannot be Blank');", False)
                            DirectCast(.FindControl("txtQty"), HtmlControls.HtmlInputText).Focus()
                            Exit Sub
                        End If
                        If (Val(DirectCast(.FindControl("txtQty"), HtmlControls.HtmlInputText).Value) = 0 And Val(DirectCast(.FindControl("txtLooseQty"), HtmlControls.HtmlInputText).Value) = 0) Then
                            _genFun.RunScript(Me, "ShowError('Warning','Item Qty or Loose Qty Cannot be Zero');", False)
                            DirectCast(.FindControl("txtQty"), HtmlControls.HtmlInputText).Focus()
                            Exit Sub
                        End If
                        ' The loose quantity may not exceed the breakable quantity. When
                        ' hdnBreakableQty is blank or 0, any positive loose quantity fails; loose
                        ' 3 against breakable 0 is rejected.
                        If (Val(DirectCast(.FindControl("txtLooseQty"), HtmlControls.HtmlInputText).Value) > 0) Then
                            If (Val(DirectCast(.FindControl("txtLooseQty"), HtmlControls.HtmlInputText).Value) > (Val(hdnBreakableQty.Value))) Then
                                _genFun.RunScript(Me, "ShowError('Warning','Item Loose Qty Cannot be greater than Breakable Qty');", False)
                                DirectCast(.FindControl("txtLooseQty"), HtmlControls.HtmlInputText).Focus()
                                Exit Sub
                            End If

                        End If
                        ' Rate, original MRP and selling price must each be non-blank and
                        ' non-zero. The zero test uses Val, so a negative number passes it.
                        If (DirectCast(.FindControl("txtRate"), HtmlControls.HtmlInputText).Value.Trim.Length = 0) Then
                            _genFun.RunScript(Me, "ShowError('Warning','Item Purchase Rate cannot be Blank');", False)
                            DirectCast(.FindControl("txtRate"), HtmlControls.HtmlInputText).Focus()
                            Exit Sub
                        End If
                        If (Val(DirectCast(.FindControl("txtRate"), HtmlControls.HtmlInputText).Value) = 0) Then
                            _genFun.RunScript(Me, "ShowError('Warning','Item Purchase Rate should be greater than Zero ');", False)
                            DirectCast(.FindControl("txtRate"), HtmlControls.HtmlInputText).Focus()
                            Exit Sub
                        End If

                        If (DirectCast(.FindControl("txtOriginalMrp"), HtmlControls.HtmlInputText).Value.Trim.Length = 0) Then
                            _genFun.RunScript(Me, "ShowError('Warning','Item MRP cannot be Blank');", False)
                            DirectCast(.FindControl("txtOriginalMrp"), HtmlControls.HtmlInputText).Focus()
                            Exit Sub
                        End If
                        If (Val(DirectCast(.FindControl("txtOriginalMrp"), HtmlControls.HtmlInputText).Value) = 0) Then
                            _genFun.RunScript(Me, "ShowError('Warning','Item MRP should be greater than Zero ');", False)
                            DirectCast(.FindControl("txtOriginalMrp"), HtmlControls.HtmlInputText).Focus()
                            Exit Sub
                        End If
                        If (DirectCast(.FindControl("txtMrp"), HtmlControls.HtmlInputText).Value.Trim.Length = 0) Then
                            _genFun.RunScript(Me, "ShowError('Warning','Selling Price cannot be Blank');", False)
                            DirectCast(.FindControl("txtMrp"), HtmlControls.HtmlInputText).Focus()
                            Exit Sub
                        End If
                        If (Val(DirectCast(.FindControl("txtMrp"), HtmlControls.HtmlInputText).Value) = 0) Then
                            _genFun.RunScript(Me, "ShowError('Warning','Selling Price should be greater than Zero ');", False)
                            DirectCast(.FindControl("txtMrp"), HtmlControls.HtmlInputText).Focus()
                            Exit Sub
                        End If
                        ' The comparison uses the numbers as typed, without applying either unit
                        ' drop-down.
                        If (Val(DirectCast(.FindControl("txtMrp"), HtmlControls.HtmlInputText).Value) < Val(DirectCast(.FindControl("txtRate"), HtmlControls.HtmlInputText).Value)) Then
                            _genFun.RunScript(Me, "ShowError('Warning','Selling Price should be greater than Purchase rate');", False)
                            DirectCast(.FindControl("txtMrp"), HtmlControls.HtmlInputText).Focus()
                            Exit Sub
                        End If

                        ' The tax is checked by its hidden code, which only a selection from the
                        ' tax list fills.
                        If (DirectCast(.FindControl("hdnTax"), HtmlControls.HtmlInputHidden).Value = "") Then
                            _genFun.RunScript(Me, "ShowError('Warning','Tax Cannot be Blank.');", False)
                            DirectCast(.FindControl("txtTax"), HtmlControls.HtmlInputText).Focus()
                            Exit Sub
                        End If
                    End With
                    With rptSupplier
                        dtBatch.Clear()
                        Dim RemValue As String

                        ' Existing rows are copied back from the repeater. Visible rows are
                        ' renumbered 1, 2, ... and removed rows get 0. With rows A, removed B and
                        ' C the numbers are 1, 0 and 2, and a new row becomes 3.
                        For Idx As Integer = 0 To rptSupplier.Items.Count - 1
                            dr = dtBatch.NewRow
                            RemValue = IIf(IsDBNull(DirectCast(.Items(Idx).FindControl("hidRemoved"), HtmlControls.HtmlInputHidden).Value), 0, Val(DirectCast(.Items(Idx).FindControl("hidRemoved"), HtmlControls.HtmlInputHidden).Value))
                            If Val(RemValue) <> 1 Then
                                SlNo = SlNo + 1
                                dr("SlNo") = SlNo
                            Else
                                dr("SlNo") = "0"
                            End If
                            dr("Supplier") = DirectCast(.Items(Idx).FindControl("lblSupplier"), Label).Text
                            dr("SupplierCode") = (DirectCast(.Items(Idx).FindControl("hdnSupplierCode"), HtmlControls.HtmlInputHidden).Value)
                            dr("BatchNo") = DirectCast(.Items(Idx).FindControl("lblBatchNo"), Label).Text
                            ' Each existing row's expiry is parsed and reformatted again. A label
                            ' that no longer parses stops the whole AddRow.
                            Dim strExpDate As String = DirectCast(.Items(Idx).FindControl("lblExpDate"), Label).Text.Trim
                            If strExpDate <> "" Then
                                If Not _genFun.ConvertToDate(strExpDate, dateval, "dd/MM/yyyy") Then
                                    _genFun.RunScript(Me, "ShowError('Warning','Error in Expiry Date..')", False)
                                    Exit Sub
                                Else
                                    dr("ExpDate") = New GenFunction().GetDateString(dateval, "dd/MM/yyyy")
                                End If
                            End If
                            dr("Qty") = Val(DirectCast(.Items(Idx).FindControl("lblQty"), Label).Text)
                            dr("Loose") = Val(DirectCast(.Items(Idx).FindControl("lblLooseQty"), Label).Text)
                            dr("RateUnit") = DirectCast(.Items(Idx).FindControl("lblRateUnit"), Label).Text
                            dr("RateUnitID") = (DirectCast(.Items(Idx).FindControl("hdnRateUnit"), HtmlControls.HtmlInputHidden).Value)
                            dr("Rate") = DirectCast(.Items(Idx).FindControl("lblRate"), Label).Text
                            dr("MrpUnit") = DirectCast(.Items(Idx).FindControl("lblMrpUnit"), Label).Text
                            dr("MrpUnitID") = (DirectCast(.Items(Idx).FindControl("hdnMrpUnit"), HtmlControls.HtmlInputHidden).Value)
                            dr("OrgMrp") = DirectCast(.Items(Idx).FindControl("lblOrgMrp"), Label).Text
                            dr("Mrp") = DirectCast(.Items(Idx).FindControl("lblMrp"), Label).Text
                            dr("Tax") = DirectCast(.Items(Idx).FindControl("lblTax"), Label).Text
                            dr("TaxId") = (DirectCast(.Items(Idx).FindControl("hdnTaxcode"), HtmlControls.HtmlInputHidden).Value)
                            dr("Removed") = (DirectCast(.Items(Idx).FindControl("hidRemoved"), HtmlControls.HtmlInputHidden).Value())
                            dr("Saved") = (DirectCast(.Items(Idx).FindControl("hidSaved"), HtmlControls.HtmlInputHidden).Value())
                            dr("STOCKQTY") = DirectCast(.Items(Idx).FindControl("lblStockQty"), Label).Text
                            dr("STOCKLOOSEQTY") = DirectCast(.Items(Idx).FindControl("lblStockLooseQty"), Label).Text
                            dr("Change") = Val(DirectCast(.Items(Idx).FindControl("hidChange"), HtmlControls.HtmlInputHidden).Value())
                            dr("ITC_SLNO") = DirectCast(.Items(Idx).FindControl("hidItcSlno"), HtmlControls.HtmlInputHidden).Value()
                            dr("ITC_DOCNO") = DirectCast(.Items(Idx).FindControl("hidDocNo"), HtmlControls.HtmlInputHidden).Value
                            dtBatch.Rows.Add(dr)
                        Next
                    End With
                    With rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0)
                        ' Edit in place: when hdnRowNum names an existing SlNo and hdnMode is E
                        ' (set by EditItem), that row is reused and takes its Change flag from the
                        ' footer. Otherwise a new row gets the next number with Saved 0, Removed 0
                        ' and Change 1, which keeps its edit and delete buttons visible.
                        If dtBatch.Select("SlNo='" + DirectCast(.FindControl("hdnRowNum"), HtmlControls.HtmlInputHidden).Value + "'").Count <> 0 And hdnMode.Value = "E" Then
                            ' Clearing the mode ends editing, so the next AddRow appends a row.
                            hdnMode.Value = ""
                            dr = dtBatch.Select("SlNo='" + DirectCast(.FindControl("hdnRowNum"), HtmlControls.HtmlInputHidden).Value + "'").FirstOrDefault()
                            dr("Change") = Val(DirectCast(.FindControl("hdnChange"), HtmlControls.HtmlInputHidden).Value)
                        Else
                            If dtBatch.Select("SlNo='" + DirectCast(.FindControl("hdnRowNum"), HtmlControls.HtmlInputHidden).Value + "' AND Removed=1").Count <> 0 Then
                                dr = dtBatch.NewRow()
                                SlNo = SlNo + 1
                                dr("SlNo") = SlNo
                                dr("ITC_DOCNO") = ""
                                dr("Saved") = 0
                                dr("Removed") = 0
                                dr("Change") = 1
                            Else
                                dr = dtBatch.NewRow()
                                SlNo = SlNo + 1
                                dr("SlNo") = SlNo
                                dr("ITC_DOCNO") = ""
                                dr("Saved") = 0
                                dr("Removed") = 0
                                dr("Change") = 1
                            End If
                        End If
                        ' The footer's values overwrite every data column of the chosen row,
                        ' edited or new. The stock quantities are set to 0, so a later EditItem
                        ' leaves txtQty enabled for this row.
                        dr("Supplier") = DirectCast(.FindControl("txtSupplier"), HtmlControls.HtmlInputText).Value
                        dr("SupplierCode") = DirectCast(.FindControl("hdnSuppCode"), HtmlControls.HtmlInputHidden).Value
                        dr("BatchNo") = DirectCast(.FindControl("txtBatchNo"), HtmlControls.HtmlInputText).Value
                        Dim strExpDate As String = DirectCast(.FindControl("txtExpDate"), HtmlControls.HtmlInputText).Value.Trim
                        If strExpDate <> "" Then
                            If Not _genFun.ConvertToDate(strExpDate, dateval, "dd/MM/yyyy") Then
                                _genFun.RunScript(Me, "ShowError('Warning','Error in Expiry Date..')", False)
                                Exit Sub
                            Else
                                dr("ExpDate") = New GenFunction().GetDateString(dateval, "dd/MM/yyyy")
                            End If
                        End If
                        dr("Qty") = Val(DirectCast(.FindControl("txtQty"), HtmlControls.HtmlInputText).Value)
                        dr("Loose") = Val(DirectCast(.FindControl("txtLooseQty"), HtmlControls.HtmlInputText).Value)
                        dr("RateUnit") = DirectCast(.FindControl("ddlRateUnit"), DropDownList).SelectedItem.Text
                        dr("RateUnitID") = DirectCast(.FindControl("ddlRateUnit"), DropDownList).SelectedValue
                        dr("Rate") = DirectCast(.FindControl("txtRate"), HtmlControls.HtmlInputText).Value
                        dr("MrpUnit") = DirectCast(.FindControl("ddlMrpUnit"), DropDownList).SelectedItem.Text
                        dr("MrpUnitID") = DirectCast(.FindControl("ddlMrpUnit"), DropDownList).SelectedValue
                        dr("Mrp") = DirectCast(.FindControl("txtMrp"), HtmlControls.HtmlInputText).Value
                        dr("OrgMrp") = DirectCast(.FindControl("txtOriginalMrp"), HtmlControls.HtmlInputText).Value
                        dr("Tax") = DirectCast(.FindControl("txtTax"), HtmlControls.HtmlInputText).Value
                        dr("TaxId") = DirectCast(.FindControl("hdnTax"), HtmlControls.HtmlInputHidden).Value
                        dr("STOCKQTY") = 0
                        dr("STOCKLOOSEQTY") = 0
                        ' The document number and ITC serial come from the footer's hidden fields,
                        ' which EditItem filled for an edited row.
                        dr("ITC_SLNO") = DirectCast(.FindControl("hdnItcSlno"), HtmlControls.HtmlInputHidden).Value()
                        dr("ITC_DOCNO") = DirectCast(.FindControl("hdnDocNo"), HtmlControls.HtmlInputHidden).Value()
                        ' An edited row is already in dtBatch, so only a new row is added. A row
                        ' number that matches nothing, or matches only a removed row, means a new
                        ' row.
                        If dtBatch.Select("SlNo='" + DirectCast(.FindControl("hdnRowNum"), HtmlControls.HtmlInputHidden).Value + "'").Count = 0 Or dtBatch.Select("SlNo='" + DirectCast(.FindControl("hdnRowNum"), HtmlControls.HtmlInputHidden).Value + "' AND Removed=1").Count <> 0 Then
                            dtBatch.Rows.Add(dr)
                        Else
                            If dtBatch.Select("SlNo='" + DirectCast(.FindControl("hdnRowNum"), HtmlControls.HtmlInputHidden).Value + "'").Count = 0 Or dtBatch.Select("SlNo='" + DirectCast(.FindControl("hdnRowNum"), HtmlControls.HtmlInputHidden).Value + "'  AND Removed=1").Count <> 0 Then
                                dtBatch.Rows.Add(dr)
                            End If
                        End If
                    End With
                    ' After the rebind, ItemDataBound recomputes the totals and resets the footer
                    ' to the item's defaults.
                    dtBatch.AcceptChanges()
                    rptSupplier.DataSource = dtBatch
                    rptSupplier.DataBind()

                Case "EditItem"
                    ' EditItem copies the clicked row, whose SlNo arrives as CommandArgument, into
                    ' the footer and records that number in hdnRowNum. The row itself stays in the
                    ' grid until AddRow overwrites it.
                    hdnMode.Value = "E"
                    With rptSupplier
                        For Idx As Integer = 0 To rptSupplier.Items.Count - 1
                            If (e.CommandArgument = (DirectCast(.Items(Idx).FindControl("lblSlNo"), Label).Text)) Then
                                With rptSupplier.Controls(rptSupplier.Controls.Count - 1).Controls(0)
                                    DirectCast(.FindControl("txtSupplier"), HtmlControls.HtmlInputText).Value = DirectCast(rptSupplier.Items(Idx).FindControl("lblSupplier"), Label).Text
                                    DirectCast(.FindControl("hdnSuppCode"), HtmlControls.HtmlInputHidden).Value = DirectCast(rptSupplier.Items(Idx).FindControl("hdnSupplierCode"), HtmlControls.HtmlInputHidden).Value
                                    DirectCast(.FindControl("txtBatchNo"), HtmlControls.HtmlInputText).Value = DirectCast(rptSupplier.Items(Idx).FindControl("lblBatchNo"), Label).Text
                                    Dim strExpDate As String = DirectCast(rptSupplier.Items(Idx).FindControl("lblExpDate"), Label).Text.Trim
                                    ' A blank expiry, allowed when no batch is required, stays blank.
                                    If strExpDate <> "" AndAlso Not _genFun.ConvertToDate(strExpDate, dateval, "dd/MM/yyyy") Then
                                        _genFun.RunScript(Me, "ShowError('Warning','Error in Expiry Date..')", False)
                                        Exit Sub
                                    Else
                                        DirectCast(.FindControl("txtExpDate"), HtmlControls.HtmlInputText).Value = If(strExpDate = "", "", New GenFunction().GetDateString(dateval, "dd/MM/yyyy"))
                                    End If
                                    ' The quantity is shown with no decimals and no digit
                                    ' grouping, so 12.6 appears as 13.
                                    DirectCast(.FindControl("txtQty"), HtmlControls.HtmlInputText).Value = FormatNumber(Val(DirectCast(rptSupplier.Items(Idx).FindControl("lblQty"), Label).Text), 0, TriState.UseDefault, TriState.UseDefault, TriState.False)
                                    DirectCast(.FindControl("txtLooseQty"), HtmlControls.HtmlInputText).Value = DirectCast(rptSupplier.Items(Idx).FindControl("lblLooseQty"), Label).Text
                                    DirectCast(.FindControl("ddlRateUnit"), DropDownList).SelectedValue = DirectCast(rptSupplier.Items(Idx).FindControl("hdnRateUnit"), HtmlControls.HtmlInputHidden).Value
                                    DirectCast(.FindControl("txtRate"), HtmlControls.HtmlInputText).Value = DirectCast(rptSupplier.Items(Idx).FindControl("lblRate"), Label).Text
                                    DirectCast(.FindControl("ddlMrpUnit"), DropDownList).SelectedValue = DirectCast(rptSupplier.Items(Idx).FindControl("hdnMrpUnit"), HtmlControls.HtmlInputHidden).Value
                                    DirectCast(.FindControl("txtMrp"), HtmlControls.HtmlInputText).Value = DirectCast(rptSupplier.Items(Idx).FindControl("lblMrp"), Label).Text
                                    DirectCast(.FindControl("txtOriginalMrp"), HtmlControls.HtmlInputText).Value = DirectCast(rptSupplier.Items(Idx).FindControl("lblOrgMrp"), Label).Text
                                    DirectCast(.FindControl("txtTax"), HtmlControls.HtmlInputText).Value = DirectCast(rptSupplier.Items(Idx).FindControl("lblTax"), Label).Text
                                    DirectCast(.FindControl("hdnTax"), HtmlControls.HtmlInputHidden).Value = DirectCast(rptSupplier.Items(Idx).FindControl("hdnTaxcode"), HtmlControls.HtmlInputHidden).Value
                                    DirectCast(.FindControl("hdnChange"), HtmlControls.HtmlInputHidden).Value = Val(DirectCast(rptSupplier.Items(Idx).FindControl("hidChange"), HtmlControls.HtmlInputHidden).Value)
                                    DirectCast(.FindControl("hdnDocNo"), HtmlControls.HtmlInputHidden).Value = DirectCast(rptSupplier.Items(Idx).FindControl("hidDocNo"), HtmlControls.HtmlInputHidden).Value()
                                    DirectCast(.FindControl("hdnItcSlno"), HtmlControls.HtmlInputHidden).Value = DirectCast(rptSupplier.Items(Idx).FindControl("hidItcSlno"), HtmlControls.HtmlInputHidden).Value()
                                    DirectCast(.FindControl("hdnRowNum"), HtmlControls.HtmlInputHidden).Value = DirectCast(rptSupplier.Items(Idx).FindControl("lblSlNo"), Label).Text()
                                    DirectCast(.FindControl("hdnChange"), HtmlControls.HtmlInputHidden).Value = DirectCast(rptSupplier.Items(Idx).FindControl("hidChange"), HtmlControls.HtmlInputHidden).Value()
                                    ' The quantity is locked when the recorded stock is non-zero
                                    ' and differs from the entered quantity, for example entered
                                    ' 10 with stock 4. Stock 0, or stock equal to 10, leaves it
                                    ' editable. CDbl throws on a blank label, and the catch logs
                                    ' that.
                                    If (CDbl(DirectCast(rptSupplier.Items(Idx).FindControl("lblStockQty"), Label).Text) <> 0 And CDbl(DirectCast(rptSupplier.Items(Idx).FindControl("lblQty"), Label).Text) <> CDbl(DirectCast(rptSupplier.Items(Idx).FindControl("lblStockQty"), Label).Text)) Then
                                        DirectCast(.FindControl("txtQty"), HtmlControls.HtmlInputText).Disabled = True
                                    Else
                                        DirectCast(.FindControl("txtQty"), HtmlControls.HtmlInputText).Disabled = False
                                    End If


                                End With
                            End If
                        Next
                    End With
            End Select


            ' Delete and ClearItem are handled in their own Select, after the AddRow and EditItem cases.
            ' ClearItem's empty argument matches no row, so every row stays as it was; the rebind
            ' gives both a fresh footer, and edit mode ends.
            Select Case e.CommandName
                ' Both commands leave edit mode and rebuild the grid. Delete removes the row whose
                ' SlNo matches the argument.
                Case "Delete", "ClearItem"
                    hdnMode.Value = ""

                    With rptSupplier
                        dtBatch.Clear()
                        SlNo = 0
                        For Idx As Integer = 0 To rptSupplier.Items.Count - 1
                            ' A row is kept if it is not the target or if it has been saved. An
                            ' unsaved target is dropped entirely. A saved target stays with
                            ' Removed 1 and number 0, so btSave_Click still sends it. Deleting
                            ' unsaved row 2 of 3 leaves rows numbered 1 and 2.
                            If (e.CommandArgument <> (DirectCast(.Items(Idx).FindControl("lblSlNo"), Label).Text) Or DirectCast(.Items(Idx).FindControl("hidSaved"), HtmlControls.HtmlInputHidden).Value = 1) Then
                                dr = dtBatch.NewRow
                                dr("Supplier") = DirectCast(.Items(Idx).FindControl("lblSupplier"), Label).Text
                                dr("SupplierCode") = (DirectCast(.Items(Idx).FindControl("hdnSupplierCode"), HtmlControls.HtmlInputHidden).Value)
                                dr("BatchNo") = DirectCast(.Items(Idx).FindControl("lblBatchNo"), Label).Text
                                dr("ExpDate") = DirectCast(.Items(Idx).FindControl("lblExpDate"), Label).Text.Trim
                                dr("Qty") = DirectCast(.Items(Idx).FindControl("lblQty"), Label).Text
                                dr("Loose") = DirectCast(.Items(Idx).FindControl("lblLooseQty"), Label).Text
                                dr("RateUnit") = DirectCast(.Items(Idx).FindControl("lblRateUnit"), Label).Text
                                dr("RateUnitID") = (DirectCast(.Items(Idx).FindControl("hdnRateUnit"), HtmlControls.HtmlInputHidden).Value)
                                dr("Rate") = DirectCast(.Items(Idx).FindControl("lblRate"), Label).Text
                                dr("MrpUnit") = DirectCast(.Items(Idx).FindControl("lblMrpUnit"), Label).Text
                                dr("MrpUnitID") = (DirectCast(.Items(Idx).FindControl("hdnMrpUnit"), HtmlControls.HtmlInputHidden).Value)
                                dr("Mrp") = DirectCast(.Items(Idx).FindControl("lblMrp"), Label).Text
                                dr("OrgMrp") = DirectCast(.Items(Idx).FindControl("lblOrgMrp"), Label).Text
                                dr("Tax") = DirectCast(.Items(Idx).FindControl("lblTax"), Label).Text
                                dr("TaxId") = (DirectCast(.Items(Idx).FindControl("hdnTaxcode"), HtmlControls.HtmlInputHidden).Value)
                                dr("Saved") = (DirectCast(.Items(Idx).FindControl("hidSaved"), HtmlControls.HtmlInputHidden).Value())
                                If (e.CommandArgument = (DirectCast(.Items(Idx).FindControl("lblSlNo"), Label).Text)) Then
                                    dr("Removed") = 1
                                    dr("slno") = 0
                                Else
                                    dr("Removed") = (DirectCast(.Items(Idx).FindControl("hidRemoved"), HtmlControls.HtmlInputHidden).Value())
                                    ' Kept rows that were already removed keep their flag and get
                                    ' no number.
                                    If dr("Removed") = 0 Then
                                        SlNo = SlNo + 1
                                        dr("slno") = SlNo
                                    End If
                                End If
                                dr("STOCKQTY") = (DirectCast(.Items(Idx).FindControl("lblStockQty"), Label).Text)
                                dr("STOCKLOOSEQTY") = (DirectCast(.Items(Idx).FindControl("lblStockLooseQty"), Label).Text)
                                dr("Change") = Val(DirectCast(.Items(Idx).FindControl("hidChange"), HtmlControls.HtmlInputHidden).Value())
                                dr("ITC_SLNO") = DirectCast(.Items(Idx).FindControl("hidItcSlno"), HtmlControls.HtmlInputHidden).Value()
                                dr("ITC_DOCNO") = DirectCast(.Items(Idx).FindControl("hidDocNo"), HtmlControls.HtmlInputHidden).Value
                                dtBatch.Rows.Add(dr)
                            End If
                        Next
                    End With
                    dtBatch.AcceptChanges()
                    rptSupplier.DataSource = dtBatch
                    rptSupplier.DataBind()
                    ' ItemDataBound writes these labels only for visible rows. Setting them again
                    ' here makes them show 0 when no visible row remains.
                    lblStock.Text = OpStock
                    lblValue.Text = OpValue
            End Select

        Catch ex As Exception
            Dim objGenFunction As GenFunction = New GenFunction()
            objGenFunction.AddToLogFile("Method : " & Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        Finally
            ' Runs whether the command finished, exited early or failed, so the client flags are
            ' re-sent after every command.
            _genFun.RunScript(Me, "BatchRequired('" + hdnBatchReq.Value + "');", True)
            _genFun.RunScript(Me, "Breakable('" & hdnBreakable.Value & "','" & Val(hdnBreakableQty.Value) & "');", True)
        End Try
    End Sub

    Protected Sub rptSupplier_ItemDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.RepeaterItemEventArgs) Handles rptSupplier.ItemDataBound
        If e.Item.ItemType = ListItemType.Item Or e.Item.ItemType = ListItemType.AlternatingItem Then

            ' Removed rows stay in the data, so later rebuilds and the save still see them, but
            ' they are not shown.
            If (CType(e.Item.FindControl("hidRemoved"), HtmlControls.HtmlInputHidden).Value = 1) Then
                e.Item.Visible = False
            End If
            ' Rows whose Change flag is 0 or blank lose their edit and delete buttons. Rows added
            ' through AddRow carry 1.
            If (Val(CType(e.Item.FindControl("hidChange"), HtmlControls.HtmlInputHidden).Value) = 0) Then
                CType(e.Item.FindControl("imgDelete"), ImageButton).Visible = False
                CType(e.Item.FindControl("imgEdit"), ImageButton).Visible = False
            End If

            ' Only non-removed rows are counted. Label text is converted to Double implicitly, so
            ' a blank quantity or rate label throws.
            If CType(e.Item.FindControl("hidRemoved"), HtmlControls.HtmlInputHidden).Value() <> 1 Then
                OpStock = OpStock + CType(e.Item.FindControl("lblQty"), Label).Text
                ' For single units the value is qty × rate plus loose × rate / breakable quantity,
                ' with 0 taken as 1. Qty 5, loose 2, rate 10 and breakable 4 give 50 + 5 = 55.
                If CType(e.Item.FindControl("hdnRateUnit"), HtmlControls.HtmlInputHidden).Value = "N" Then
                    OpValue = OpValue + (CType(e.Item.FindControl("lblQty"), Label).Text * CType(e.Item.FindControl("lblRate"), Label).Text)
                    OpValue = OpValue + (CType(e.Item.FindControl("lblLooseQty"), Label).Text * CType(e.Item.FindControl("lblRate"), Label).Text) / IIf(Val(hdnBreakableQty.Value) = 0, 1, Val(hdnBreakableQty.Value))
                ElseIf CType(e.Item.FindControl("hdnRateUnit"), HtmlControls.HtmlInputHidden).Value = "B" Then
                    ' For boxes the value is qty × rate / lblstrip × lblPack, and loose the same
                    ' way divided by the breakable quantity. Qty 2, rate 100, lblstrip 10 and
                    ' lblPack 5 give 200 / 10 × 5 = 100.
                    OpValue = OpValue + ((CType(e.Item.FindControl("lblQty"), Label).Text * CType(e.Item.FindControl("lblRate"), Label).Text) / CType(lblstrip.Text, Double)) * CType(lblPack.Text, Double)
                    OpValue = OpValue + (((CType(e.Item.FindControl("lblLooseQty"), Label).Text * CType(e.Item.FindControl("lblRate"), Label).Text) / CType(lblstrip.Text, Double)) * CType(lblPack.Text, Double)) / IIf(Val(hdnBreakableQty.Value) = 0, 1, Val(hdnBreakableQty.Value))
                ElseIf CType(e.Item.FindControl("hdnRateUnit"), HtmlControls.HtmlInputHidden).Value = "P" Then
                    ' For packs the value is qty × rate / lblPack: qty 4, rate 50 and lblPack 5
                    ' give 40. Loose is added the same way, divided by the breakable quantity.
                    OpValue = OpValue + ((CType(e.Item.FindControl("lblQty"), Label).Text * CType(e.Item.FindControl("lblRate"), Label).Text) / CType(lblPack.Text, Double))
                    OpValue = OpValue + (((CType(e.Item.FindControl("lblLooseQty"), Label).Text * CType(e.Item.FindControl("lblRate"), Label).Text) / CType(lblPack.Text, Double))) / IIf(Val(hdnBreakableQty.Value) = 0, 1, Val(hdnBreakableQty.Value))
                End If
                ' The labels are rewritten after each visible row, so when binding ends they hold
                ' the full sums.
                lblStock.Text = OpStock
                lblValue.Text = OpValue

            End If
        End If
        ' The footer is reset on every bind with the item's purchase rate, units, MRPs and an
        ' expiry of tomorrow, a date that passes AddRow's not-before-now check.
        If e.Item.ItemType = ListItemType.Footer Then
            CType(e.Item.FindControl("txtRate"), HtmlControls.HtmlInputText).Value = lblPurRate.Text
            CType(e.Item.FindControl("ddlRateUnit"), DropDownList).SelectedValue = hdnPurType.Value
            CType(e.Item.FindControl("ddlMrpUnit"), DropDownList).SelectedValue = hdnMrpType.Value
            CType(e.Item.FindControl("txtMrp"), HtmlControls.HtmlInputText).Value = hdnMrp.Value
            CType(e.Item.FindControl("txtOriginalMrp"), HtmlControls.HtmlInputText).Value = hdnOrgMrp.Value
            CType(e.Item.FindControl("txtExpDate"), HtmlControls.HtmlInputText).Value = New GenFunction().GetDateString(DateTime.Now.AddDays(1), "dd/MM/yyyy")
        End If
    End Sub
    ''' <summary>
    ''' Turns a database or text date into dd/MM/yyyy text. DBNull and types other than DateTime or
    ''' String give an empty string, and a DateTime is formatted. Non-empty text is parsed and
    ''' reformatted, and text that does not parse triggers the expiry warning script.
    ''' </summary>
    Protected Function DateNullCheck(ByVal ObjDate) As String
        Dim _GenFunction As GenFunction = New GenFunction
        If IsDBNull(ObjDate) Then
            Return ""
        ElseIf TypeOf ObjDate Is DateTime Then
            Return _GenFunction.GetDateString(CDate(ObjDate), "dd/MM/yyyy")
        ElseIf TypeOf ObjDate Is String Then
            If ObjDate <> "" Then
                Dim StrDate As String = CStr(ObjDate)
                Dim DateVal As DateTime
                If Not _genFun.ConvertToDate(StrDate, DateVal, "dd/MM/yyyy") Then
                    _genFun.RunScript(Me, "ShowError('Warning','Error in Expiry Date..')", False)
                Else
                    Return _GenFunction.GetDateString(DateVal, "dd/MM/yyyy")
                End If
            End If
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' DBNull becomes the text 0; any other value is returned in its string form.
    ''' </summary>
    Protected Function NULLcheck(ByVal ObjVal) As String
        If IsDBNull(ObjVal) Then
            Return 0
        Else
            Return ObjVal
        End If
    End Function

    ''' <summary>
    ''' Converts a quantity or rate entered in box ("B"), pack ("P") or single ("N") units into
    ''' single units. Quantities are multiplied and rates are divided. An unknown unit or conversion
    ''' name returns 0. PackQty and BoxQty are Integer, so label text with decimals is rounded on
    ''' the way in.
    ''' </summary>
    Private Function QtyAndRateTypeConvertion(ByVal value As String, ByVal valType As String, ByVal PackQty As Integer, ByVal BoxQty As Integer, ByVal ConvertionFor As String) As Decimal
        Dim returnValue As Decimal = 0
        ' The conversion name is matched case-insensitively, but valType must be an exact
        ' upper-case code.
        If ConvertionFor.ToUpper = "QTY" Then
            Select Case valType
                Case "B"  'if Type is Box
                    ' For example, 2 boxes with PackQty 10 and BoxQty 5 give 100. Quantities are
                    ' not rounded to any decimal setting.
                    returnValue = value * PackQty * BoxQty
                Case "P" 'if Type is Pack
                    ' For packs, 3 with PackQty 10 gives 30.
                    returnValue = value * PackQty
                Case "N" 'if Type is No
                    returnValue = value
            End Select
        ElseIf ConvertionFor.ToUpper = "RATE" Then
            Select Case valType
                Case "B"  'if Type is Box
                    ' Rates are rounded to hdnInvDecimal places. Digit grouping is off so the
                    ' formatted string converts back to Decimal without thousand separators.
                    ' Example: a rate of 100 per box, PackQty 5, BoxQty 10 and two places give 100
                    ' / 5 / 10 = "2.00".
                    returnValue = FormatNumber(value / PackQty / BoxQty, hdnInvDecimal.Value, TriState.True, TriState.False, TriState.False)
                Case "P" 'if Type is Pack
                    ' A rate of 45 per pack with PackQty 10 and two places gives 4.50.
                    returnValue = FormatNumber(value / PackQty, hdnInvDecimal.Value, TriState.True, TriState.False, TriState.False)
                Case "N" 'if Type is No
                    ' Single-unit rates are only rounded: 3.456 with two places gives 3.46.
                    returnValue = FormatNumber(value, hdnInvDecimal.Value, TriState.True, TriState.False, TriState.False)
            End Select
        End If
        Return returnValue
    End Function
End Class
