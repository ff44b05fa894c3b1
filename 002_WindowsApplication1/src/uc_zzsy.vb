' Displays one item's values in labels and remembers the grid row index and bkid it was filled
' from, so callers can map the control back to its row.
Option Compare Text

Imports WindowsApplication1.MyProg

Public Class uc_zzsy
    ''' <summary>
    ''' Both fields stay -1 until init_val runs, so the getters return -1 for an unfilled control.
    ''' </summary>
    Private bkid As Long = -1
    Private dgv_row_index As Int32 = -1

    Public Sub init_val(ByVal _dgv_row_index As Int32, ByVal _bkid As Long, ByVal txm As String, ByVal spmc As String, ByVal sldw As String _
                        , ByVal str_dj As String, ByVal str_je As String, ByVal str_yhje As String, ByVal str_hdmc As String)
        dgv_row_index = _dgv_row_index
        bkid = _bkid
        lbtxm.Text = txm
        lbspmc.Text = spmc
        lbsldw.Text = sldw
        lbdj.Text = str_dj
        lbje.Text = str_je

        ' The amount is shown as passed, with a minus sign prepended.
        lbyhje.Text = "优惠金额：-" & str_yhje
        lbhdmc.Text = "参加活动：" & str_hdmc

        ' The discount line is hidden when the amount converts to zero.
        If OC_DbFiledVal_Ret_DecimalVal(str_yhje) = 0 Then lbyhje.Visible = False
        ' In VB, Nothing also equals "", so a missing activity name hides this label too.
        If str_hdmc = "" Then lbhdmc.Visible = False

    End Sub

    Public ReadOnly Property get_dgv_row_index() As Int32
        Get
            Return dgv_row_index
        End Get
    End Property

    Public ReadOnly Property get_bkid() As Long
        Get
            Return bkid
        End Get
    End Property

End Class
