Imports System.Net
Imports System.Text.RegularExpressions

''' <summary>One test a job of the opening-stock entry, through the started site.</summary>
Public Class JobTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own cookie jar and a
    ''' database the constructor has just reset.
    ''' </summary>
    Private ReadOnly site As New Site

    Public Sub New()
        Site.ResetDatabase()
    End Sub

    <Fact>
    Public Sub OpeningAnItemShowsItsDetailsOpeningDateAndSavedRowsWithTotals()
        site.SignIn("OU01")
        site.Open("I001")
        Assert.Equal("Paracetamol 500mg Tab", site.Text("lblItem"))
        Assert.Equal("Tablets", site.Text("lblCategory"))
        Assert.Equal("Required", site.Text("lblBatchReq"))
        Assert.Matches("value=""01/04/2026""[^>]*name=""txtOpeningDate""", site.Html)
        ' Each entry is serial|supplier|batch|quantity, and these are I001's two stored lines in
        ' serial order.
        Assert.Equal({"1|Apex Pharma Distributors|B1001|100", "2|Medline & Co|B1002|50"}, site.Rows())
        ' Stock is the sum of the shown quantities, 100 + 50.
        Assert.Equal("150", site.Text("lblStock"))
        Assert.Equal("150", site.Text("lblValue"))
        Assert.Empty(site.Messages())
        ' With two rows the repeater's items are ctl01 and ctl02, so the footer's fields carry
        ' ctl03 and are posted, ready for a new row.
        Assert.Contains("rptSupplier$ctl03$txtSupplier", site.Fields.Keys)
    End Sub

    <Fact>
    Public Sub TheProcessedOutletsEntryIsLockedWithItsWarning()
        site.SignIn("OU02")
        site.Open("I001")
        ' OU02 has its monthly stock processed, so the page warns and locks the entry.
        Assert.Equal({"Warning: Monthly stock processed, Cannot enter opening stock"}, site.Messages())
        Assert.Matches("name=""btSave""[^>]*disabled=""disabled""", site.Html)
        ' ReadFields leaves out disabled inputs, and here the supplier box of the repeater's first
        ' control is not among the posted fields.
        Assert.DoesNotContain("rptSupplier$ctl01$txtSupplier", site.Fields.Keys)
    End Sub

    <Fact>
    Public Sub WithoutASessionThePageSendsToSignInAndLoadAjaxAnswersSessionExpired()
        ' No SignIn comes first, so the session is empty. The redirect is returned as it is,
        ' because the client does not follow redirects.
        Dim response = site.Open("I001")
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        ' Compared in lower case because HttpUtility.UrlEncode writes percent escapes in
        ' lower-case hex and WebUtility.UrlEncode writes them in upper case.
        Assert.Equal(("/Login.aspx?ReturnUrl=" & WebUtility.UrlEncode("/Indent/OutletOpeningStockEntry.aspx?ItemId=I001&Calfrom=Test")).ToLower(), response.Headers.Location.OriginalString.ToLower())
        ' The web method puts the expiry message in its answer instead of redirecting.
        Assert.Contains("Session Expired", site.LoadAjax("{""Type"":""Supplier"",""sFilter"":""a""}"))
    End Sub

    <Fact>
    Public Sub SupplierLookupListsTheMatchingSuppliersOrNoDataFound()
        site.SignIn("OU01")
        Dim list As String = site.LoadAjax("{""Type"":""Supplier"",""sFilter"":""DIST""}")
        ' DIST matches one supplier, Apex Pharma Distributors, ignoring case.
        Assert.Single(Regex.Matches(list, "<li>"))
        Assert.Contains("SelectSupplier('Apex Pharma Distributors','S01')", list)
        Assert.Contains("No Data Found", site.LoadAjax("{""Type"":""Supplier"",""sFilter"":""zzz""}"))
    End Sub

    <Fact>
    Public Sub TaxLookupListsTheMatchingTaxesWithTheirFigures()
        site.SignIn("OU01")
        Dim list As String = site.LoadAjax("{""Type"":""Tax"",""sFilter"":""medic"",""CtrlId"":""rptSupplier_ctl03_txtTax""}")
        Assert.Single(Regex.Matches(list, "<li "))
        Assert.Contains("InsertTaxes('Gst 12\u0025 Medicines','T02','rptSupplier_ctl03_txtTax','12','12','12','GST12','N')", list)
        ' The link text is cut and ends with three dots, while the script call keeps the full
        ' description.
        Assert.Contains(">Gst 12% Medi...</a>", list)
    End Sub

    <Fact>
    Public Sub AddingARowShowsItWithItsSerialNumberAndUpdatesStockAndValue()
        site.SignIn("OU01")
        site.Open("I003")
        Assert.Empty(site.Rows())
        ' Click's later arguments are id and value pairs. Quantity 3 at rate 40 gives stock 3 and
        ' value 3 × 40 = 120.
        site.Click("imgAdd", "txtSupplier", "Apex Pharma Distributors", "hdnSuppCode", "S01", "txtTax", "Gst 5%", "hdnTax", "T01", "txtQty", "3", "txtRate", "40")
        Assert.Empty(site.Messages())
        ' The batch stays empty because I003 needs none.
        Assert.Equal({"1|Apex Pharma Distributors||3"}, site.Rows())
        Assert.Equal("3", site.Text("lblStock"))
        Assert.Equal("120", site.Text("lblValue"))
    End Sub

    <Fact>
    Public Sub EditingARowFillsTheFooterAndTheNextAddUpdatesItInPlace()
        site.SignIn("OU01")
        site.Open("I001")
        ' A browser's parser keeps the mode field inside the panel that a partial postback rewrites.
        Assert.NotNull(New AngleSharp.Html.Parser.HtmlParser().ParseDocument(site.Html).QuerySelector("#UpdatePanel1 [name=hdnMode]"))
        site.Click("rptSupplier$ctl02$imgEdit")
        Assert.Equal("Medline & Co", site.Fields(site.FieldName("txtSupplier")))
        Assert.Equal("B1002", site.Fields(site.FieldName("txtBatchNo")))
        Assert.Equal("50", site.Fields(site.FieldName("txtQty")))
        ' hdnRowNum holds the edited row's serial number, 2, which tells the next add which row to
        ' replace.
        Assert.Equal("2", site.Fields(site.FieldName("hdnRowNum")))
        ' Only the quantity changes; the other footer fields keep the edited row's values, so row
        ' 2 becomes 40 and no third row appears.
        site.Click("imgAdd", "txtQty", "40")
        Assert.Empty(site.Messages())
        Assert.Equal({"1|Apex Pharma Distributors|B1001|100", "2|Medline & Co|B1002|40"}, site.Rows())
    End Sub

    <Fact>
    Public Sub ClearingTheFooterStartsItAfreshEndsEditModeAndKeepsTheRows()
        site.SignIn("OU01")
        site.Open("I001")
        site.Click("rptSupplier$ctl02$imgEdit")
        site.Click("imgclear")
        ' Clearing empties the text boxes and hdnMode, which ends edit mode, and the rate box
        ' shows 100.
        Assert.Equal({"", "", "", "100", ""}, {"txtSupplier", "txtBatchNo", "txtQty", "txtRate", "hdnMode"}.Select(Function(id) site.Fields(site.FieldName(id))))
        site.Click("imgAdd", "hdnSuppCode", "S01", "txtSupplier", "Apex", "hdnTax", "T01", "txtTax", "Gst 5%", "txtBatchNo", "B3001", "txtQty", "1")
        ' The add now appends row 3 instead of overwriting row 2.
        Assert.Equal({"1|Apex Pharma Distributors|B1001|100", "2|Medline & Co|B1002|50", "3|Apex|B3001|1"}, site.Rows())
    End Sub

    <Fact>
    Public Sub DeletingAnUnsavedRowDropsItAndASavedOneIsHiddenThenRemovedBySave()
        site.SignIn("OU01")
        site.Open("I001")
        site.Click("imgAdd", "hdnSuppCode", "S01", "txtSupplier", "Apex", "hdnTax", "T01", "txtTax", "Gst 5%", "txtBatchNo", "B3001", "txtQty", "1")
        Assert.Equal(3, site.Rows().Count)
        ' Row 3 was never saved, so it is dropped at once.
        site.Click("rptSupplier$ctl03$imgDelete")
        Assert.Equal(2, site.Rows().Count)
        ' Row 2 is stored, so it is hidden and kept for the save to delete.
        site.Click("rptSupplier$ctl02$imgDelete")
        Assert.Equal({"1|Apex Pharma Distributors|B1001|100"}, site.Rows())
        site.Click("btSave")
        Assert.Equal({"Info: Data Saved Successfully"}, site.Messages())
        Assert.Equal({"1|B1001|1.5"}, Site.Query("SELECT itc_slno, itc_batchno, itn_orgmrp FROM openingdtl ORDER BY itc_slno"))
        Assert.Equal({"B1001|60"}, Site.Query("SELECT itc_batchno, itn_stockqty FROM batchstock ORDER BY itc_batchno"))
    End Sub

    <Fact>
    Public Sub SavingStoresTheRowsInSingleUnitsAndReloadsThemOrAsksForAnItem()
        site.SignIn("OU01")
        site.Open("I003")
        site.Click("btSave")
        ' I003 has no rows, so the save is refused.
        Assert.Equal({"Warning: Add any Item"}, site.Messages())
        site.Open("I002")
        site.Click("imgAdd", "hdnSuppCode", "S01", "txtSupplier", "Apex", "hdnTax", "T01", "txtTax", "Gst 5%", "txtBatchNo", "B5",
                   "txtQty", "2", "ddlRateUnit", "B", "txtRate", "100", "ddlMrpUnit", "B", "txtOriginalMrp", "150", "txtMrp", "150")
        site.Click("btSave")
        Assert.Equal({"Info: Data Saved Successfully"}, site.Messages())
        ' The values are stored in single units: 2 boxes became 100, so a box of I002 holds 50.
        ' The rate becomes 100 / 50 = 2 and the MRP 150 / 50 = 3, both with unit N, and the header
        ' keeps Calfrom Test.
        Assert.Equal({"Test|1|100|N|2|N|3|3"}, Site.Query("SELECT h.itc_calfrom, d.itc_slno, d.itn_qty::float8, d.itc_purtype, d.itn_purrate::float8, d.itc_mrptype, d.itn_orgmrp::float8, d.itn_mrp::float8 FROM openinghdr h JOIN openingdtl d USING (itc_docno) WHERE h.it_code = 'I002'"))
        Assert.Equal({"1|Apex Pharma Distributors|B5|100"}, site.Rows())
        ' A loose quantity alone is stored as entered, with its batch's loose stock.
        site.Open("I001")
        ' An empty quantity with a loose quantity of 5 satisfies the rule that one of the two is
        ' given.
        site.Click("imgAdd", "hdnSuppCode", "S01", "txtSupplier", "Apex", "hdnTax", "T01", "txtTax", "Gst 5%", "txtBatchNo", "L1", "txtQty", "", "txtLooseQty", "5")
        site.Click("btSave")
        Assert.Equal("5", site.Text("rptSupplier_ctl03_lblLooseQty_2"))
        Assert.Equal({"L1|0|5"}, Site.Query("SELECT itc_batchno, itn_stockqty::float8, itn_stocklooseqty::float8 FROM batchstock WHERE itc_batchno = 'L1'"))
    End Sub
End Class
