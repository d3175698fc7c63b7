Imports System.Text.RegularExpressions

''' <summary>The rules the jobs rest on: AddRow's checks, EditItem's units, the save's cases and stock, the lookups' encoding.</summary>
Public Class RuleTests
    ''' <summary>
    ''' A new instance for each test, with the database reset by the constructor.
    ''' </summary>
    Private ReadOnly site As New Site

    Public Sub New()
        Site.ResetDatabase()
    End Sub

    ''' <summary>A complete footer for I001 (batch required, breakable up to 10); each case spoils one part.</summary>
    Private Shared ReadOnly ValidFooter As String() = {"hdnSuppCode", "S01", "txtSupplier", "Apex", "hdnTax", "T01", "txtTax", "Gst 5%", "txtBatchNo", "B9",
        "txtQty", "1", "txtLooseQty", "", "txtRate", "100", "txtOriginalMrp", "150", "txtMrp", "150"}

    <Fact>
    Public Sub AddRowRefusesEachIncompleteOrWrongFooterWithItsWarning()
        ' The escaped slashes keep the separators literal in any culture, so the text matches the
        ' page's dd/MM/yyyy format.
        Dim today As String = DateTime.Now.ToString("dd\/MM\/yyyy")
        ' Each case breaks one rule. 31/02/2030 is no date, today is not after today, loose 11
        ' exceeds I001's breakable 10, and a selling price of 99 is below the rate 100.
        Dim cases As New List(Of (String(), String)) From {
            ({"hdnSuppCode", ""}, "Supplier name Cannot be Blank"),
            ({"txtBatchNo", " "}, "Batch Cannot be Empty"),
            ({"txtExpDate", ""}, "Expiry Date Cannot be Empty"),
            ({"txtExpDate", "31/02/2030"}, "Error in Expiry Date"),
            ({"txtExpDate", today}, "Expiry Date should be greater than Sysdate"),
            ({"txtQty", "", "txtLooseQty", ""}, "Item Qty or Loose Qty Cannot be Blank"),
            ({"txtQty", "0", "txtLooseQty", "0"}, "Item Qty or Loose Qty Cannot be Zero"),
            ({"txtLooseQty", "11"}, "Item Loose Qty Cannot be greater than Breakable Qty"),
            ({"txtRate", ""}, "Item Purchase Rate cannot be Blank"),
            ({"txtRate", "0"}, "Item Purchase Rate should be greater than Zero "),
            ({"txtOriginalMrp", ""}, "Item MRP cannot be Blank"),
            ({"txtOriginalMrp", "0"}, "Item MRP should be greater than Zero "),
            ({"txtMrp", ""}, "Selling Price cannot be Blank"),
            ({"txtMrp", "0"}, "Selling Price should be greater than Zero "),
            ({"txtMrp", "99"}, "Selling Price should be greater than Purchase rate"),
            ({"hdnTax", ""}, "Tax Cannot be Blank.")}
        site.SignIn("OU01")
        For Each check In cases
            site.Open("I001")
            ' Click sets the pairs in order, so the spoiled values appended after ValidFooter
            ' overwrite the valid ones.
            site.Click("imgAdd", ValidFooter.Concat(check.Item1).ToArray())
            Assert.Equal({"Warning: " & check.Item2}, site.Messages())
            ' A refused add leaves I001's two stored rows as they were.
            Assert.Equal(2, site.Rows().Count)
        Next
        site.Open("I001")
        ' A loose quantity of 10, equal to the breakable limit, and a selling price of 100, equal
        ' to the rate, are both accepted.
        site.Click("imgAdd", ValidFooter.Concat({"txtQty", "", "txtLooseQty", "10", "txtMrp", "100"}).ToArray())
        Assert.Empty(site.Messages())
        Assert.Equal(3, site.Rows().Count)
    End Sub

    <Fact>
    Public Sub AnItemThatNeedsNoBatchIsAddedWithoutBatchOrExpiry()
        site.SignIn("OU01")
        site.Open("I003")
        ' I003 needs no batch, so a blank batch and expiry pass.
        site.Click("imgAdd", ValidFooter.Concat({"txtBatchNo", "", "txtExpDate", ""}).ToArray())
        Assert.Empty(site.Messages())
        Assert.Single(site.Rows())
    End Sub

    <Fact>
    Public Sub EditingABoxRowSelectsBoxAndLeavesTheUnitListsAsTheyWere()
        site.SignIn("OU01")
        site.Open("I001")
        site.Click("imgAdd", ValidFooter)
        ' The N units posted with the edit click give way to the row's stored Box.
        site.Click("rptSupplier$ctl03$imgEdit", "ddlRateUnit", "N", "ddlMrpUnit", "N")
        For Each list As String In {"ddlRateUnit", "ddlMrpUnit"}
            Dim options As String = Regex.Match(site.Html, "name=""[^""]*\$" & list & """.*?</select>", RegexOptions.Singleline).Value
            ' Both lists keep their three options in the order N, P, B; only the selection
            ' changes.
            Assert.Equal({"N:No", "P:Pack", "B:Box"}, Regex.Matches(options, "value=""(\w)"">(\w+)").Select(Function(m) m.Groups(1).Value & ":" & m.Groups(2).Value))
            Assert.Equal("B", site.Fields(site.FieldName(list)))
        Next
    End Sub

    <Fact>
    Public Sub SaveUpdatesAChangedRowAddsANewOneAndKeepsTheirBatchStockInStep()
        site.SignIn("OU01")
        site.Open("I001")
        site.Click("rptSupplier$ctl01$imgEdit")
        ' Row 1's quantity box is rendered but not posted, so only its rates can change.
        Assert.DoesNotContain(site.FieldName("txtQty"), site.Fields.Keys)
        ' Row 1 keeps quantity 100 and gets rate 2 and MRP 3.
        site.Click("imgAdd", "txtRate", "2", "txtOriginalMrp", "3", "txtMrp", "3")
        site.Click("rptSupplier$ctl02$imgEdit")
        ' Row 2 goes from 50 to 40.
        site.Click("imgAdd", "txtQty", "40")
        site.Click("imgAdd", ValidFooter.Concat({"ddlRateUnit", "N", "txtRate", "2", "ddlMrpUnit", "N", "txtOriginalMrp", "3", "txtMrp", "3", "txtQty", "5"}).ToArray())
        site.Click("btSave")
        Assert.Equal({"Info: Data Saved Successfully"}, site.Messages())
        Assert.Equal({"1|B1001|100|2|3", "2|B1002|40|1|1.5", "3|B9|5|2|3"},
                     Site.Query("SELECT itc_slno, itc_batchno, itn_qty::float8, itn_purrate::float8, itn_mrp::float8 FROM openingdtl ORDER BY itc_slno"))
        ' B1001 keeps 60 because its quantity did not change, but it takes rate 2. B1002 falls by
        ' 10, from 50 to 40. B9 starts at 5.
        Assert.Equal({"B1001|60|2", "B1002|40|1", "B9|5|2"}, Site.Query("SELECT itc_batchno, itn_stockqty::float8, itn_purrate::float8 FROM batchstock ORDER BY itc_batchno"))
    End Sub

    <Fact>
    Public Sub LookupsEncodeQuotesAmpersandsAndPercentSignsAndMatchThemAsTyped()
        site.SignIn("OU01")
        Assert.Contains("SelectSupplier('O\u0027Brien Surgicals','S03')", site.LoadAjax("{""Type"":""Supplier"",""sFilter"":""o'b""}"))
        Dim ampersand As String = site.LoadAjax("{""Type"":""Supplier"",""sFilter"":""&""}")
        ' The ampersand is HTML-encoded in both the call and the link text, and the matched text
        ' is wrapped in a red span.
        Assert.Contains("SelectSupplier('Medline &amp; Co','S02');"">Medline <span style='color:red'>&amp;</span> Co</a>", ampersand)
        Dim percent As String = site.LoadAjax("{""Type"":""Supplier"",""sFilter"":""%""}")
        ' The percent sign matches only itself, so one supplier is listed.
        Assert.Single(Regex.Matches(percent, "<li>"))
        Assert.Contains("SelectSupplier('Care 100\u0025 Supplies','S04')", percent)
    End Sub
End Class
