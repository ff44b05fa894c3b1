' Loads a saved sales document into this form for viewing, or as the template for a new one. A
' first query reads the single header row from the table chosen by Dj_Type, fills the header
' controls and keeps that reader open for the totals. A second query reads the detail lines,
' joined to bookinfo and optionally to stock in the chosen warehouse, and adds them to the DGV
' grid through Add_row. Copy_Flag decides whether the original number, serials and store are kept
' or replaced with current values. Option Compare Text makes every string comparison here
' case-insensitive.
Option Compare Text

Imports WindowsApplication1.MyProg

Partial Public Class frmpf
    Inherits System.Windows.Forms.Form

    '----------------相关------------------

    '-------------声明SQL变量-----------------

    Public Function Load_Dj(ByVal Djbh As String, ByVal Dj_Type As String, ByVal Copy_Flag As Boolean) As Boolean
        ' Returns True when header and lines loaded, and False when the number is not found or any
        ' step throws; on a return the opened document is left locked.
        Dim Ret_Val As _Ret_Input_Val
        Dim Dr2 As OleDb.OleDbDataReader = Nothing
        Dim Dr As OleDb.OleDbDataReader = Nothing
        Dim Read_KC_Flag As Boolean = False
        Dim strsql As String
        Dim Ys_Flag As Boolean
        '---------如果是创建标志位则将数组归为为0--------
        If Copy_Flag = False And Dj_Type = YwDj_Type.Pf_zsd Then
            LOC_Int_pfjh_tempfile = 0
        End If
        '---------写日志------------
        If ((Dj_Type = YwDj_Type.Pf_ydd)) Or (Copy_Flag = True) Then
            ' A log entry is written only when opening a Pf_ydd or when copying.
            Sysrec_Add(Now, OC_Curr_Gh, "批发销售-打开单据-单号:" & Djbh)
        End If
        Dim misc As String = "0. "

        ' The "hh" format is 12-hour, so the trace shows no AM/PM.
        Console.WriteLine(misc & Now.ToString("yyyy-MM-dd hh:mm:ss") & " " & Now.Millisecond.ToString())
        SqlStr = New System.Text.StringBuilder

        SqlStr.Append("select * from ")
        ' Pf_zsd and Pf_cjtzd share one header table; any other type appends no table name.
        Select Case Dj_Type
            Case YwDj_Type.Pf_zsd, YwDj_Type.Pf_cjtzd
                SqlStr.Append(" [批发总表] ")
            Case YwDj_Type.Pf_ydd
                SqlStr.Append(" [批发待审核单总表] ")
            Case Else
        End Select

        ' Doubling quotes keeps the value inside the literal: A'1 is sent as 'A''1'.
        SqlStr.Append(" where [单据编号]='").Append(Replace(Djbh, "'", "''")).Append("'")

        Me.Cursor = Cursors.WaitCursor

        Ret_Val = New _Ret_Input_Val
        Dr2 = Nothing
        Dr = Nothing
        Try
            CNmain.RunSql(SqlStr.ToString, Dr)
            '------------判断是否查询到了数据-----------------
            If Dr.HasRows = False Then
                Me.Cursor = Cursors.Default
                MsgBox("单据编号不存在，读取单据失败！")
                Return False
            End If
            '----------------------------------------
            Dr.Read()
            Me.Uc_kh1.SetBh(Dr("客户编号"))
            ' When opening, the stored warehouse is forced into the combo even if absent from its
            ' list; when copying it is used only if already listed, otherwise the current choice
            ' stays.
            If Copy_Flag = False Then
                Fill_CMB_NOSampVal(Me.cmbck, Dr("仓库")) '仓库
                cmbck.Text = Dr("仓库")
            Else
                If Check_CMB_Val_Exist(Me.cmbck, Dr("仓库")) = True Then
                    cmbck.Text = Dr("仓库")
                End If
            End If

            cmbthjd.Text = OC_DbFiledVal_Ret_StrVal(Dr("提货进度"))
            txtpc.Text = Dr("批次").ToString
            cmbchfs.Text = Dr("出货方式").ToString
            cmbdjbz.Text = Dr("单据备注").ToString
            cmbjsfs.Text = Dr("结算方式") '结算方式
            Select Case Dj_Type
                Case YwDj_Type.Pf_ydd
                    DTPrq.Value = Now()
                    ' A pending order is re-dated to today, and its due date is today plus the
                    ' customer's term, e.g. a 30-day term gives today + 30.
                    dtpskqx.Value = DTPrq.Value.AddDays(KH.Kh_Read_Fkqx(Uc_kh1.GetBh()))
                Case Else
                    DTPrq.Value = Dr("日期") '批发日期
                    dtpskqx.Value = Dr("收款期限")
            End Select
            cmbywy.Text = Dr("业务员") '业务员
            cmbjsr.Text = OC_DbFiledVal_Ret_StrVal(Dr("经手人"))
            Cur_Dj_Type = Dr("业务类型")
            ' A copy keeps Txtdjbh unchanged, takes the current operator and store, and gets a
            ' fresh customer serial.
            If Copy_Flag = False Then
                Txtdjbh.Text = Dr("单据编号") '销售。
                Txtkhlsh.Text = CInt(Dr("客户流水号")).ToString(OC_format_Lsh) '客户流水号
                txtdrlsh.Text = CInt(Dr("当日流水号")).ToString(OC_format_Lsh)

                txtgh.Text = Dr("工号") '工号
                txtStoreName.Text = Dr("门店名称")
                txtjqbh.Text = OC_DbFiledVal_Ret_StrVal(Dr("机器编号")) '机器编号
                Sou_djbh = Me.Txtdjbh.Text
                Sou_Dj_Type = Dj_Type
                ' Any stored value other than 有效 marks the document void.
                ZF_Flag = IIf(Dr("作废") = "有效", False, True)
            Else
                ZF_Flag = False
                txtgh.Text = OC_Curr_Gh '工号
                txtStoreName.Text = OC_Curr_StoreName
                Txtkhlsh.Text = KH.Get_New_KhLsh(Uc_kh1.GetBh())
            End If
            ' Any value other than 销售 treats the document as a return, which flips the signs of
            ' quantities and totals below.
            TH_Flag = IIf(Dr("退货") = "销售", False, True)
            cmbJgType.Text = OC_DbFiledVal_Ret_StrVal(Dr("价格类型")) '价格类型

            txtshxx_dz.Text = Dr("收件地址").ToString()
            txtshxx_lxr.Text = Dr("收件联系人").ToString()
            txtshxx_dh.Text = Dr("收件电话").ToString()
            txtshxx_sj.Text = Dr("收件手机").ToString()

            Me.panshxx.Visible = IIf(txtshxx_dz.Text = "", False, True)

            txtwl_fhsj.Text = Dr("发货时间").ToString()

            txtwl_dh.Text = Dr("物流单号").ToString()
            cmbwl_gs.Text = Dr("物流公司").ToString()
            txtwl_bz.Text = Dr("发货说明").ToString()

            txtwl_qssj.Text = Dr("签收日期").ToString()
            txtwl_qsr.Text = Dr("签收人").ToString()
            panwlxx.Visible = IIf(txtwl_dh.Text = "", False, True)

            If txtwl_dh.Text <> "" Or txtwl_fhsj.Text <> "" Or txtwl_qssj.Text <> "" Or txtwl_qsr.Text <> "" Then
                panwlxx.Visible = True '物流单号不为空直接显示
            Else
                panwlxx.Visible = False
            End If
            '----------------------------
            strsql = ""
            strsql = "select dj.单据编号,dj.bkid as djbkid,dj.id as djid,dj.数量 as dj数量,dj.单价 as dj单价,dj.折扣 as dj折扣,dj.备注 as dj备注,dj.包号 as dj包号,dj.提货数量 as dj提货数量,dj.提货日期 as dj提货日期 "
            strsql &= " , bookinfo.*"
            strsql += " from "
            Select Case Dj_Type
                Case YwDj_Type.Pf_zsd, YwDj_Type.Pf_cjtzd
                    strsql += " [批发明细表] "
                Case YwDj_Type.Pf_ydd
                    strsql += " [批发待审核单明细表] "
                Case Else
            End Select
            strsql += " as dj left join bookinfo on dj.bkid=bookinfo.bkid "

            strsql += " where dj.单据编号 = '" & Replace(Djbh, "'", "''") & "'  "
            Read_KC_Flag = False
            ' Stock is joined only for a specific warehouse; with "所有仓库" or a blank no stock
            ' column is read.
            If Me.cmbck.Text <> "" And Me.cmbck.Text <> "所有仓库" Then
                Read_KC_Flag = True '指定仓库液读取
                ' The left join leaves 当前仓库库存 null for books with no row in that warehouse.
                strsql = "select dj.* , ck.数量 as 当前仓库库存 from (" & strsql & ") as dj left join (select bkid, 数量 from book仓库 where 仓库='" & Replace(Me.cmbck.Text, "'", "''") & "') as ck on  dj.bkid=ck.bkid "
            End If
            ' Both query shapes name their source dj; the wrapped one exposes the line id as djid,
            ' the plain one as dj.id, so grid rows keep saved line order either way.
            strsql = strsql & IIf(Read_KC_Flag, " order by dj.djid", " order by dj.id")
            CNmain.RunSql(strsql, Dr2)
            While Dr2.Read = True
                ' Ret_Val is reused for every line, so each field is overwritten on each read.
                Ret_Val.Bkid = Dr2("djbkid")
                Ret_Val.sl = Dr2("dj数量")
                Ret_Val.Dj = Dr2("dj单价")
                Ret_Val.Zk = Dr2("dj折扣")
                Ret_Val.Bz = Dr2("dj备注")
                Ret_Val.Bzbh = Dr2("dj包号").ToString()
                Ret_Val.thsl = OC_DbFiledVal_Ret_DecimalVal(Dr2("dj提货数量"))
                Ret_Val.thsjrq = OC_DbFiledVal_Ret_StrVal(Dr2("dj提货日期"))

                If TH_Flag = True Then '退货状态
                    ' A return line stored as 5 is shown as -5.
                    Ret_Val.sl = Ret_Val.sl * (-1)
                End If
                Ys_Flag = False '存在押数的情况。

                ' Ys_Flag is True for pending orders and for any copy, and False when opening a
                ' Pf_zsd or Pf_cjtzd.
                If Dj_Type = YwDj_Type.Pf_ydd Then
                    Ys_Flag = True '待审核单读取有预数，其他单据类型读取没有预订
                Else
                    If Copy_Flag = True Then
                        Ys_Flag = True '复制单据时会读取到预数单中的预数
                    End If
                End If

                Call Me.Add_row(Dr2, Ret_Val, True, False, Ys_Flag)
                ' Add_row is expected to append at the end, so the last grid row receives this
                ' line's id.
                Me.DGV.Rows(Me.DGV.Rows.Count - 1).Cells("批发id").Value = Dr2("djid")
            End While
            ' Totals come from the header reader still open; for a return a stored 合计数量 of 12
            ' shows as -12.
            If TH_Flag = True Then
                txthjsl.Text = CDec(Dr("合计数量") * (-1)).ToString(OC_format_Num)
                txthjmy.Text = CDec(Dr("合计码洋") * (-1)).ToString(LOA_Str_dj_xsd)
                txthjsy.Text = CDec(Dr("合计实洋") * (-1)).ToString(LOA_Str_dj_xsd)
                txthjtcje.Text = CDec(Dr("合计提成金额") * (-1)).ToString(LOA_Str_dj_xsd)
                txtysje.Text = CDec(Dr("已收款") * (-1)).ToString(LOA_Str_dj_xsd)
                txtqlje.Text = CDec(Dr("去零") * (-1)).ToString(LOA_Str_dj_xsd)
                txtyszk.Text = CDec(Dr("应收款") * (-1)).ToString(LOA_Str_dj_xsd)
            Else '正货
                txthjsl.Text = CDec(Dr("合计数量")).ToString(OC_format_Num)
                txthjmy.Text = CDec(Dr("合计码洋")).ToString(LOA_Str_dj_xsd)
                txthjsy.Text = CDec(Dr("合计实洋")).ToString(LOA_Str_dj_xsd)
                txthjtcje.Text = CDec(Dr("合计提成金额")).ToString(LOA_Str_dj_xsd)
                txtysje.Text = CDec(Dr("已收款")).ToString(LOA_Str_dj_xsd)
                txtqlje.Text = CDec(Dr("去零")).ToString(LOA_Str_dj_xsd)
                txtyszk.Text = CDec(Dr("应收款")).ToString(LOA_Str_dj_xsd)
            End If
            '----------------读取单据图片-----------------------

            ywdj_pic.ywdj_pic.load_ywdj_pic(YwDj_Type.Pf_zsd, Djbh, Me.UC_ywdj_pic_list1)
            ' Txtdjbh is used here, so on a copy the pictures take whatever number the box already
            ' holds.
            ywdj_pic.ywdj_pic.set_djbh(Txtdjbh.Text, Me.UC_ywdj_pic_list1) '将单据编号同步过来

            lbdispic_text() '设置单据图片相应标志
            lbdispshxx_text()
            '-------------------获取销售未收款情况---------------------
            KH.Get_Sqqk(Uc_kh1.GetBh(), Txtdjbh.Text, lbkh_qkxx, lbkh_qkxx2)

            Load_Dj = True
        Catch ex As Exception
            ' Any failure during loading shows the message and returns False; the Finally cleanup
            ' still runs.
            MsgBox("读取单据失败！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Load_Dj = False
        Finally
            Me.Cursor = Cursors.Default
            If Not IsNothing(Dr) Then
                Dr.Close()
            End If
            If Not IsNothing(Dr2) Then
                Dr2.Close()
            End If
            ' Locking applies only when opening; copies stay editable.
            If Copy_Flag = False Then
                Select Case Dj_Type
                    Case YwDj_Type.Pf_zsd
                        Call Lock_All()
                    Case YwDj_Type.Pf_ydd
                        ' A pending order is locked only when the store check on its number fails,
                        ' with the reason shown.
                        If Check_djbh_StoreName(Dj_Type, {Djbh}) = False Then
                            Call Lock_All()
                            lblock_readme.Text = "当前工号的权限不允许修改删除不是自已门店录入的业务单据!"
                            lblock_readme.Visible = True
                        End If

                End Select
            End If
            LOC_Int_pfjh_tempfile = IIf(Read_gsxx_simp_para("批发进货创建临时文件") = "0", 0, 1)
        End Try

    End Function
End Class
