' Stand-in for the ucdrs online book catalogue, a vendor service that cannot be had here. It is
' asked for a barcode's book records (get_bk) beside the program's own catalogue service
' (oceanlib.Class_oceanlib); with no service to ask it finds none, so the program goes on with what
' the other catalogue finds.
Public Class Class_ucdrs_booklib
    ''' <summary>
    ''' The catalogue's records for Txm, or Nothing when it has none.
    ''' </summary>
    Public Function get_bk(ByVal Txm As String) As DataTable
        Return Nothing
    End Function
End Class
