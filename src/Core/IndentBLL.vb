Imports Cylaza.Mediware.CAS.Domain
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>
    ''' The outlets' indent and stock business logic that the opening-stock entry calls.
    ''' </summary>
    Public Class IndentBLL
        ''' <summary>
        ''' Reads the first settings row, so hospitalsettings must hold at least one row, because
        ''' Rows(0) of an empty table throws. Both cells are converted to the Integer properties as
        ''' they are assigned.
        ''' </summary>
        Public Function GetHospitalSettings() As IndentHospitalSettingsDto
            Dim row As DataRow = DataAccess.GetTable("SELECT hsn_invdecimal, hsn_decimal FROM hospitalsettings LIMIT 1").Rows(0)
            Return New IndentHospitalSettingsDto With {.HospitalInventoryDecimal = row("hsn_invdecimal"), .HospitalDecimal = row("hsn_decimal")}
        End Function

        ''' <summary>
        ''' The outlet's row: its first cell is NULL while opening stock may be entered, else the date
        ''' its monthly stock was processed.
        ''' </summary>
        Public Function CheckMonthlyProcessDate(ByVal outletCode As String) As DataTable
            ' A Nothing outlet code is sent as an empty string, so the query still runs. An outlet
            ' that is not found gives a table with no rows, not a NULL cell, and callers must tell
            ' those two apart.
            Return DataAccess.GetTable("SELECT oud_monthprocess FROM outlet WHERE ou_code = @p0", If(outletCode, ""))
        End Function

        ''' <summary>
        ''' The item with its current stock in the outlet. An empty category or group filters nothing.
        ''' </summary>
        Public Function GetItemsByStore(ByVal outletCode As String, ByVal itemCode As String, ByVal categoryCode As String, ByVal groupCode As String) As DataTable
            ' The LEFT JOIN keeps an item that has no batch stock in the outlet, and COALESCE
            ' gives it zero stock and value. The inner joins drop an item whose category or group
            ' row is missing. Stock value is quantity times purchase rate, summed over the
            ' outlet's batches, with loose quantities left out. An empty category or group makes
            ' its @p2 = '' or @p3 = '' test true.
            Return DataAccess.GetTable(
                "SELECT i.itc_name AS Item, c.mcc_name AS MedCategory, g.mgc_name AS MedGroup, " &
                "COALESCE(s.stockqty, 0) AS StockQty, COALESCE(s.stocklooseqty, 0) AS StockLooseQty, COALESCE(s.stockvalue, 0) AS StockValue, " &
                "i.itc_mrpless_stockval, i.itn_lprate, i.itn_strip, i.itn_pack, i.itc_purtype, i.itc_mrptype, i.itn_originalmrp, i.itn_mrp, " &
                "i.itc_breakable, i.itn_breakqty, c.mcc_batchrqd " &
                "FROM item i JOIN medcategory c ON c.mc_code = i.mc_code JOIN medgroup g ON g.mg_code = i.mg_code " &
                "LEFT JOIN (SELECT it_code, SUM(itn_stockqty) AS stockqty, SUM(itn_stocklooseqty) AS stocklooseqty, SUM(itn_stockqty * itn_purrate) AS stockvalue " &
                "FROM batchstock WHERE ou_code = @p0 GROUP BY it_code) s ON s.it_code = i.it_code " &
                "WHERE i.it_code = @p1 AND (@p2 = '' OR i.mc_code = @p2) AND (@p3 = '' OR i.mg_code = @p3)",
                If(outletCode, ""), If(itemCode, ""), If(categoryCode, ""), If(groupCode, ""))
        End Function

        ''' <summary>
        ''' The item's saved opening rows in the outlet, in single units, with each batch's current stock.
        ''' </summary>
        Public Function GetOpeningStock(ByVal itemCode As String, ByVal outletCode As String) As DataTable
            ' Each line finds its batch stock by document and serial number, so a line whose batch
            ' row is gone shows zero stock. The constant columns Saved 1, Removed 0 and Change 1
            ' mark every loaded line as stored, and SaveOpeningStock reads those flags to choose
            ' update or delete. Unit codes B and P show as Box and Pack, and any other code shows
            ' as No.
            Return DataAccess.GetTable(
                "SELECT h.itd_docdt, i.itn_strip, i.itn_pack, c.mcc_batchrqd, s.suc_name AS Supplier, d.su_code AS SupplierCode, " &
                "d.itc_batchno AS BatchNo, d.itd_expdate AS ExpDate, t.txc_desc AS Tax, d.tx_code AS TaxId, d.itn_qty AS Qty, " &
                "COALESCE(b.itn_stockqty, 0) AS StockQty, d.itn_looseqty AS Loose, COALESCE(b.itn_stocklooseqty, 0) AS StockLooseQty, " &
                "CASE d.itc_purtype WHEN 'B' THEN 'Box' WHEN 'P' THEN 'Pack' ELSE 'No' END AS RateUnit, d.itc_purtype AS RateUnitID, d.itn_purrate AS Rate, " &
                "CASE d.itc_mrptype WHEN 'B' THEN 'Box' WHEN 'P' THEN 'Pack' ELSE 'No' END AS MrpUnit, d.itc_mrptype AS MrpUnitID, " &
                "d.itn_orgmrp AS OrgMrp, d.itn_mrp AS Mrp, 1 AS Saved, 0 AS Removed, 1 AS Change, d.itc_slno, d.itc_docno " &
                "FROM openinghdr h JOIN openingdtl d ON d.itc_docno = h.itc_docno JOIN item i ON i.it_code = h.it_code " &
                "JOIN medcategory c ON c.mc_code = i.mc_code JOIN supplier s ON s.su_code = d.su_code JOIN tax t ON t.tx_code = d.tx_code " &
                "LEFT JOIN batchstock b ON b.itc_docno = d.itc_docno AND b.itc_slno = d.itc_slno " &
                "WHERE h.it_code = @p0 AND h.ou_code = @p1 ORDER BY d.itc_slno",
                If(itemCode, ""), If(outletCode, ""))
        End Function

        ''' <summary>
        ''' Saves the rows in one transaction: saved and removed is deleted, saved and kept is updated,
        ''' new and kept is added to the item's opening document in the outlet, new and removed is
        ''' skipped. Each row's batch stock follows. Answers False, after logging, on a failure.
        ''' </summary>
        Public Function SaveOpeningStock(ByVal rows As List(Of OutletOpeningStockDTO), ByVal calFrom As String) As Boolean
            Try
                ' The transaction is disposed with the connection. If a failure happens before
                ' Commit, disposing rolls back every row written so far, so the save is all or
                ' nothing.
                Using connection As NpgsqlConnection = DataAccess.Open(), transaction As NpgsqlTransaction = connection.BeginTransaction()
                    For Each row As OutletOpeningStockDTO In rows
                        ' A row that was never stored and is now removed has nothing in the tables
                        ' to undo.
                        If Not row.Saved AndAlso row.Removed Then Continue For
                        Dim docNo As String = row.ITC_DOCNO
                        Dim slNo As Integer
                        If row.Saved Then
                            slNo = CInt(row.ITC_SLNO)
                            Dim oldQty, oldLoose As Double
                            ' The stored quantities are read first, not the screen's, because the
                            ' batch stock moves by the difference between the old and new values.
                            ' The line is expected to exist.
                            Using reader As NpgsqlDataReader = DataAccess.Command(connection, "SELECT itn_qty, itn_looseqty FROM openingdtl WHERE itc_docno = @p0 AND itc_slno = @p1", docNo, slNo).ExecuteReader()
                                reader.Read()
                                oldQty = CDbl(reader(0))
                                oldLoose = CDbl(reader(1))
                            End Using
                            If row.Removed Then
                                DataAccess.Command(connection, "DELETE FROM openingdtl WHERE itc_docno = @p0 AND itc_slno = @p1", docNo, slNo).ExecuteNonQuery()
                                ' Takes the deleted line's stored quantities back out of its
                                ' batch, so a batch opened by a line of 50 drops by 50.
                                DataAccess.Command(connection, "UPDATE batchstock SET itn_stockqty = itn_stockqty - @p2, itn_stocklooseqty = itn_stocklooseqty - @p3 WHERE itc_docno = @p0 AND itc_slno = @p1", docNo, slNo, oldQty, oldLoose).ExecuteNonQuery()
                                ' The batch row goes only when both its quantity and its loose
                                ' quantity are zero; a batch with anything left stays.
                                DataAccess.Command(connection, "DELETE FROM batchstock WHERE itc_docno = @p0 AND itc_slno = @p1 AND itn_stockqty = 0 AND itn_stocklooseqty = 0", docNo, slNo).ExecuteNonQuery()
                                Continue For
                            End If
                            DataAccess.Command(connection, "UPDATE openingdtl SET su_code = @p2, itc_batchno = @p3, itd_expdate = @p4, tx_code = @p5, itn_qty = @p6, itc_purtype = @p7, itn_purrate = @p8, itc_mrptype = @p9, itn_orgmrp = @p10, itn_mrp = @p11, itn_looseqty = @p12 WHERE itc_docno = @p0 AND itc_slno = @p1",
                                docNo, slNo, row.SupplierCode, If(row.BatchNo, ""), row.ExpDate, row.TaxCode, row.Qty, row.PurType, row.PurRate, row.MrpType, row.OrgMrp, row.Mrp, row.LooseQty).ExecuteNonQuery()
                            ' The batch stock moves by the change only, so stock used since the
                            ' opening is kept. A line edited from 50 to 40 lowers its batch by 10.
                            ' An unchanged quantity moves it by 0, but the batch number, expiry,
                            ' supplier and rates are still rewritten.
                            DataAccess.Command(connection, "UPDATE batchstock SET itc_batchno = @p2, itd_expdate = @p3, su_code = @p4, itn_purrate = @p5, itn_mrp = @p6, itn_stockqty = itn_stockqty + @p7, itn_stocklooseqty = itn_stocklooseqty + @p8 WHERE itc_docno = @p0 AND itc_slno = @p1",
                                docNo, slNo, If(row.BatchNo, ""), row.ExpDate, row.SupplierCode, row.PurRate, row.Mrp, row.Qty - oldQty, row.LooseQty - oldLoose).ExecuteNonQuery()
                        Else
                            ' There is one header per item and outlet. ExecuteScalar gives Nothing
                            ' when no header exists, and Convert.ToString turns that into an empty
                            ' string.
                            docNo = Convert.ToString(DataAccess.Command(connection, "SELECT itc_docno FROM openinghdr WHERE it_code = @p0 AND ou_code = @p1", row.ItemCode, row.OuCode).ExecuteScalar())
                            If docNo = "" Then
                                ' The new header's document number is 'OP' followed by the next
                                ' value of openingdoc_seq, which RETURNING hands back. The values
                                ' fill the table's columns in order, with calFrom last.
                                docNo = DataAccess.Command(connection, "INSERT INTO openinghdr VALUES ('OP' || nextval('openingdoc_seq'), @p0, @p1, @p2, @p3, @p4, @p5) RETURNING itc_docno",
                                    row.DocType, row.DocDate, row.ItemCode, row.OuCode, row.HoCode, calFrom).ExecuteScalar()
                            End If
                            slNo = CInt(DataAccess.Command(connection, "SELECT COALESCE(MAX(itc_slno), 0) + 1 FROM openingdtl WHERE itc_docno = @p0", docNo).ExecuteScalar())
                            DataAccess.Command(connection, "INSERT INTO openingdtl VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12)",
                                docNo, slNo, row.SupplierCode, If(row.BatchNo, ""), row.ExpDate, row.TaxCode, row.Qty, row.PurType, row.PurRate, row.MrpType, row.OrgMrp, row.Mrp, row.LooseQty).ExecuteNonQuery()
                            ' The batch row carries the line's document and serial number, which
                            ' is the key the update and delete branches use to find it again.
                            DataAccess.Command(connection, "INSERT INTO batchstock VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10)",
                                row.OuCode, row.ItemCode, If(row.BatchNo, ""), row.ExpDate, row.SupplierCode, row.PurRate, row.Mrp, row.Qty, row.LooseQty, docNo, slNo).ExecuteNonQuery()
                        End If
                    Next
                    transaction.Commit()
                End Using
                Return True
            Catch ex As Exception
                ' AddToLogFile catches its own failures, so logging here cannot replace the False
                ' answer with a new exception.
                Call New GenFunction().AddToLogFile("Method : SaveOpeningStock , Exception: " & ex.Message, ex, "", "")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Suppliers whose name holds the typed text, as typed (no wildcards), in any case.
        ''' </summary>
        Public Function StockAjdGetSupplier(ByVal filter As String) As DataTable
            ' strpos finds the text as a plain substring, so % and _ match only themselves. upper
            ' on both sides makes the match ignore case. An empty or Nothing filter gives strpos
            ' 1, so it lists every supplier.
            Return DataAccess.GetTable("SELECT suc_name, su_code FROM supplier WHERE strpos(upper(suc_name), upper(@p0)) > 0 ORDER BY suc_name", If(filter, ""))
        End Function
    End Class
End Namespace
