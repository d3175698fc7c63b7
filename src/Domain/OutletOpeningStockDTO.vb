Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>
    ''' One row of an item's opening stock in an outlet, as the entry screen sends it to be saved.
    ''' Quantities and rates are in single units; the loose quantity is as entered.
    ''' </summary>
    Public Class OutletOpeningStockDTO
        Public Property ItemCode As String
        Public Property OuCode As String
        Public Property HoCode As String
        Public Property DocType As String
        Public Property DocDate As DateTime
        Public Property ITC_DOCNO As String
        Public Property ITC_SLNO As String
        Public Property SlNo As String
        Public Property SupplierCode As String
        Public Property BatchNo As String
        Public Property BatchReqd As String
        Public Property ExpDate As DateTime
        Public Property Qty As Double
        Public Property LooseQty As Double
        Public Property PurType As String
        Public Property PurRate As Double
        Public Property MrpType As String
        Public Property OrgMrp As Double
        Public Property Mrp As Decimal
        Public Property TaxCode As String
        Public Property ITN_STRIP As Integer
        Public Property ITN_PACK As Integer
        Public Property Saved As Boolean
        Public Property Removed As Boolean
    End Class
End Namespace
