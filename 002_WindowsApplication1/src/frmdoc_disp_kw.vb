' Shows the storage locations recorded for one product, together with each location's warehouse
' and that warehouse's current stock for the product. Callers must call disp_info first: it stores
' the product id in _bkid, reads the locations, builds a DataTable and hands it to the grid
' helper. The add, delete and management buttons change locations through class_kw or frmkw_info,
' then call disp_info again to rebuild the grid. String comparisons here, including the
' warehouse-name match, ignore letter case because of Option Compare Text.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.Qr_code
Imports WindowsApplication1.MyYgxx

Public Class frmdoc_disp_kw
    ''' <summary>
    ''' Stays -1 until disp_info runs; every button handler reuses this id for its changes and for
    ''' reloading.
    ''' </summary>
    Dim _bkid As Long = -1
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SP As New Class_SP
    Public Sub disp_info(ByVal bkid As Long)
        _bkid = bkid
        Dim DT As New DataTable
        Dim DR As OleDbDataReader = Nothing
        Try
            Dim SQL As String
            Dim Ck_array() As String
            Dim Sl_array() As Decimal
            Dim UpperBound As Integer
            '#1 取每个仓库的库存
            SQL = ""
            Ck_array = Nothing
            Sl_array = Nothing
            ' With -1 the matching loop below never runs, so every row shows 0 stock when no
            ' warehouse arrays come back.
            UpperBound = -1
            If SP.Get_sp_ckname_and_sl_to_arr(bkid, Ck_array, Sl_array) Then
                If Not IsNothing(Ck_array) Then UpperBound = Ck_array.GetUpperBound(0)
            End If
            ' Newest location change comes first.
            SQL = "select 名称,变更时间 from 库位表 where bkid=" & bkid & " order by 变更时间 desc"
            Call CNmain.RunSql(SQL, DR)
            DT.Columns.Add("仓库", GetType(String))
            DT.Columns.Add("库位", GetType(String))
            DT.Columns.Add("变更时间", GetType(String))
            DT.Columns.Add("当前仓库库存", GetType(Decimal))
            ' Each location row takes its warehouse from the location name and its stock from the
            ' first array entry whose warehouse matches; for example, with warehouses ("A","B")
            ' and stock (5,7), a location in B shows 7, and one in C shows 0.
            Do While DR.Read = True
                Dim DTR As DataRow = DT.NewRow
                DTR("仓库") = class_kw.get_ck_from_kwmc(CStr(DR("名称")))
                DTR("库位") = DR("名称")
                DTR("变更时间") = DR("变更时间")
                DTR("当前仓库库存") = 0
                For i As Integer = 0 To UpperBound
                    If DTR("仓库") = Ck_array(i) Then
                        DTR("当前仓库库存") = Sl_array(i)
                        Exit For
                    End If
                Next
                DT.Rows.Add(DTR)
            Loop
            CLass_Dgv.T_Dt = DT
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = ""
            CLass_Dgv.T_Sumcol_hjcols = Nothing
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            ' Form name plus grid name is the same key the print form receives.
            CLass_Dgv.T_table_Name = Me.Name & DGV.Name
            CLass_Dgv.OC_Dt_Add_No()
            CLass_Dgv.OC_Dt_To_Dgv()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Closed in Finally so the reader is released even when reading or binding throws.
            If DR IsNot Nothing Then DR.Close()
        End Try
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim frmprn As New frmprndgv(Me.DGV, Me.Name & DGV.Name, "库位信息", "")
        If frmprn Is Nothing OrElse frmprn.IsDisposed = True Then Exit Sub
        frmprn.ShowDialog()
        frmprn.Dispose()
    End Sub

    Private Sub Btnkw_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnkw_add.Click
        Using frm As New frmkw_info(True)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Nothing is added when no warehouse or no location names come back, and only the
            ' first returned name is used.
            If frm.Ret_ckname = "" Then Exit Sub
            If IsNothing(frm.Ret_kwmc) Then Exit Sub
            Dim arg_id(0) As Long
            arg_id(0) = _bkid
            class_kw.SP_add_kwmc(arg_id, frm.Ret_kwmc(0), True)
            disp_info(_bkid)
        End If
        End Using
    End Sub

    Private Sub btnkw_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnkw_del.Click
        If IsNothing(DGV.CurrentRow) Then
            MessageBox.Show("请先选择一个库位!")
            Exit Sub
        End If
        If MessageBox.Show("您确认要将商品的库位删除吗?", "删除库位", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        '删除选择的多行
        Dim tstr As String = ""
        Dim selected As Boolean = False

        ' Every fully selected row is deleted in turn; if none is selected (for instance only a
        ' cell), the current row is deleted instead.
        For Each r As DataGridViewRow In DGV.SelectedRows
            tstr = r.Cells("库位").Value.ToString
            Dim arg_id(0) As Long
            arg_id(0) = _bkid
            class_kw.SP_del_kwmc(arg_id, tstr, False)
            selected = True
        Next

        If selected = False Then
            tstr = DGV.CurrentRow.Cells("库位").Value.ToString
            Dim arg_id(0) As Long
            arg_id(0) = _bkid
            class_kw.SP_del_kwmc(arg_id, tstr, False)
        End If
        disp_info(_bkid)
    End Sub

    Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        If Not Mdl_相关函数_员工.OC_Check_Ygqx("增加商品", False, "") And Not Mdl_相关函数_员工.OC_Check_Ygqx("更改商品", False, "") Then
            btnkw_add.Visible = False
            btnkw_del.Visible = False
        End If
    End Sub

    Private Sub btnqrcode_kw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnqrcode_kw.Click
        If DGV.CurrentRow Is Nothing Then
            MessageBox.Show("请行选择表格!")
            Exit Sub
        End If
        Dim SER As String = Me.DGV.CurrentRow.Cells("库位").Value.ToString
        Dim img_qrcode_sktm As System.Drawing.Image = Nothing
        '#1 生成条码
        img_qrcode_sktm = MakeQR(SER, 800, 800, 1)
        '#2显示条码
        Dim frmimg As New frmimg_disp
        frmimg.disp_pic_from_image(img_qrcode_sktm, SER, "")
        ' Shown without blocking, so the grid stays usable while the image is open.
        frmimg.Show()
    End Sub


    Private Sub btnkwgl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnkwgl.Click
        Dim frm As New frmkw_info(False)
        If frm Is Nothing OrElse frm.IsDisposed = True Then Exit Sub
        frm.ShowDialog()
        ' Reloads whatever the dialog result, since locations may have been changed inside it.
        Call disp_info(_bkid)
    End Sub
End Class
