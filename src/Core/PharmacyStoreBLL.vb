Namespace Cylaza.Mediware.CAS.Core
    Public Class PharmacyStoreBLL
        ''' <summary>
        ''' Taxes whose description holds the typed text, as typed (no wildcards), in any case.
        ''' </summary>
        Public Function GetTax(ByVal filter As String) As DataTable
            Return DataAccess.GetTable("SELECT txc_desc, tx_code, txn_purper, txn_salper, txn_mrpper, txc_alias, txc_freeqtytax FROM tax WHERE strpos(upper(txc_desc), upper(@p0)) > 0 ORDER BY txc_desc", If(filter, ""))
        End Function
    End Class
End Namespace
