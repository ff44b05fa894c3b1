Partial Public Class frmset_hyxcx_order_info
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typed as Object, so it holds Nothing until assigned and has no compile-time numeric type.
    ''' Any arithmetic or formatting with it must handle Nothing and convert the value first.
    ''' </summary>
    Private Property thmoney As Object
End Class
