' Loads stored purchase documents into this form for viewing, copying or merged printing. Load_Dj
' reads one header row from the header table chosen by Dj_Type. It then reads that document's
' lines joined to bookinfo, and to the stock of the selected warehouse when one is set. Each line
' goes to Add_row, and the header totals fill the total boxes. Load_Dj_HB repeats this for several
' documents, putting a summary row before each document's lines. Both locked paths end by setting
' LOC_Int_pfjh_tempfile again from a company parameter. Option Compare Text makes the string
' comparisons below, such as the "有效" and "进货" checks, case-insensitive.
Option Compare Text

Imports System.Text
Imports WindowsApplication1.MyProg

Partial Public Class Frmjh
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copy_Flag True loads the content as a new document: supplier, warehouse and lines are kept,
    ''' but the number, serials, operator and store come from the current session, and the form is
    ''' not locked. Returns False after showing a message when the number is missing or any step
    ''' throws, and True otherwise.
    ''' </summary>
    Public Function Load_Dj(Djbh As String, Dj_Type As String, Copy_Flag As Boolean) As Boolean
        Dim Ret As _Ret_Input_Val
        Dim Reader As OleDb.OleDbDataReader = Nothing
        Dim Dtl_Reader As OleDb.OleDbDataReader = Nothing
        Dim Sql As String
        Dim Cr_flag As Boolean

        ' Only a formal document opened as itself clears the temp-file flag here; the Finally
        ' block sets it again in every case.
        If Copy_Flag = False And Dj_Type = YwDj_Type.Jh_zsd Then
            '打开正式单据
            LOC_Int_pfjh_tempfile = 0
        End If
        ' Pending documents and copies are written to the system log with the number being opened.
        If Dj_Type = YwDj_Type.Jh_ydd Or Copy_Flag = True Then
            Sysrec_Add(Now, OC_Curr_Gh, "采购进入-打开单据-单号:" & Djbh)
        End If
        SqlStr = New StringBuilder
        SqlStr.Append("select * from ")
        Select Case Dj_Type
            Case YwDj_Type.Jh_zsd, YwDj_Type.jh_cjtzd
                SqlStr.Append(" [进货总表] ")
            Case YwDj_Type.Jh_ydd
                SqlStr.Append(" [进货待审核单总表] ")
        End Select
        ' Doubling single quotes keeps the whole number inside one SQL string literal.
        SqlStr.Append(" where [单据编号]='").Append(Replace(Djbh, "'", "''")).Append("'")
        Cursor = Cursors.WaitCursor
        Ret = Nothing
        Try
            CNmain.RunSql(SqlStr.ToString, Reader)
            ' A Return inside Try still runs Finally, so the reader is closed, the form may be
            ' locked and the temp-file flag is set again.
            If Reader.HasRows = False Then
                Cursor = Cursors.Default
                MsgBox("单据编号不存在，读取单据失败！")
                Return False
            End If
            Reader.Read()
            Uc_Gys1.SetBh(Reader("供应商编号"))
            ' When opened as itself, the stored warehouse is added to the combo first so it can be
            ' shown. A copy only takes the warehouse if the combo already offers it, otherwise the
            ' current choice stays.
            If Copy_Flag = False Then
                Fill_CMB_NOSampVal(cmbck, Reader("仓库"))
                cmbck.Text = Reader("仓库")
            Else
                If Check_CMB_Val_Exist(cmbck, Reader("仓库")) Then
                    cmbck.Text = Reader("仓库")
                End If
            End If
            cmbdjbz.Text = Reader("单据备注")
            txtpc.Text = Reader("批次").ToString
            txtlhdh.Text = Reader("来货单号").ToString
            cmbjhfs.Text = Reader("进货方式").ToString
            txtjqbh.Text = OC_DbFiledVal_Ret_StrVal(Reader("机器编号"))
            cmbjsfs.Text = Reader("结算方式")
            cmbjsr.Text = OC_DbFiledVal_Ret_StrVal(Reader("经手人"))

            ' A pending document gets today's date, and its due date is today plus the supplier's
            ' payment term from GYS.Gys_Read_Fkqx, e.g. a term of 30 gives now + 30 days. Other
            ' types keep their stored dates.
            Select Case Dj_Type
                Case YwDj_Type.Jh_ydd
                    DTPrq.Value = Now
                    dtpfkqx.Value = DTPrq.Value.AddDays(GYS.Gys_Read_Fkqx(Uc_Gys1.GetBh))
                Case Else
                    DTPrq.Value = Reader("日期")
                    dtpfkqx.Value = Reader("付款期限")
            End Select
            Cur_Dj_Type = Reader("业务类型")
            ' Sou_djbh and Sou_Dj_Type record which stored document the form came from. ZF_Flag is
            ' True for any 作废 value other than "有效".
            If Copy_Flag = False Then
                Txtdjbh.Text = Reader("单据编号")
                Txtgyslsh.Text = CInt(Reader("供应商流水号")).ToString(OC_format_Lsh)
                txtdrlsh.Text = CInt(Reader("当日流水号")).ToString(OC_format_Lsh)
                txtgh.Text = Reader("工号")
                txtStoreName.Text = Reader("门店名称")
                Sou_djbh = Txtdjbh.Text
                Sou_Dj_Type = Dj_Type
                ZF_Flag = IIf(Reader("作废") = "有效", False, True)
            Else
                ' A copy starts valid under the current operator and store with a fresh supplier
                ' serial; the number box is not filled here.
                ZF_Flag = False
                txtgh.Text = OC_Curr_Gh
                txtStoreName.Text = OC_Curr_StoreName
                Txtgyslsh.Text = GYS.Get_New_GysLsh(Uc_Gys1.GetBh())
            End If
            ' 退货标志
            TH_Flag = IIf(Reader("退货") = "进货", False, True)
            ' Any 退货 value other than "进货" marks the document as a return, which flips the sign of
            ' quantities and totals below.
            cmbJgType.Text = OC_DbFiledVal_Ret_StrVal(Reader("价格类型"))

            SqlStr = New StringBuilder
            SqlStr.Append("select * from ")
            Select Case Dj_Type
                Case YwDj_Type.Jh_zsd, YwDj_Type.jh_cjtzd
                    SqlStr.Append(" [进货明细表] ")
                Case YwDj_Type.Jh_ydd
                    SqlStr.Append(" [进货待审核单明细表] ")
            End Select
            SqlStr.Append(" where [单据编号]='").Append(Replace(Djbh, "'", "''")).Append("' order by [id]")
            CNmain.RunSql(SqlStr.ToString, Dtl_Reader)
            Sql = ""
            ' Detail columns get a dj prefix so they stay apart from the bookinfo.* columns. The
            ' left join keeps lines whose bkid has no bookinfo row.
            Sql = "select dj.单据编号,dj.bkid as djbkid,dj.id as djid,dj.数量 as dj数量,dj.单价 as dj单价,dj.折扣 as dj折扣,dj.备注 as dj备注,dj.退货日期 as dj退货日期  "
            Sql &= " , bookinfo.*"
            Sql &= " from "
            Select Case Dj_Type
                Case YwDj_Type.Jh_zsd, YwDj_Type.jh_cjtzd
                    Sql &= " [进货明细表] "
                Case YwDj_Type.Jh_ydd
                    Sql &= " [进货待审核单明细表] "
            End Select
            Sql &= " as dj left join bookinfo on dj.bkid=bookinfo.bkid "
            Sql &= " where dj.单据编号 = '" & Replace(Djbh, "'", "''") & "'  "
            Cr_flag = False
            ' An empty warehouse or "所有仓库" skips the stock join. Otherwise a line without a stock
            ' row in that warehouse is kept with an empty stock.
            If cmbck.Text <> "" And cmbck.Text <> "所有仓库" Then
                Cr_flag = True
                ' Wrapping the query exposes the line id as djid, which is why the ordering below
                ' changes with Cr_flag. The warehouse name is quote-escaped like the number.
                Sql = "select dj.* , ck.数量 as 当前仓库库存 from (" & Sql & ") as dj left join (select bkid, 数量 from book仓库 where 仓库='" & Replace(cmbck.Text, "'", "''") & "') as ck on  dj.bkid=ck.bkid "
            Else
            End If
            ' Ordering by the line id (djid once wrapped) keeps the lines in entry order.
            Sql &= IIf(Cr_flag, " order by dj.djid", " order by dj.id")
            ' The reader from the first detail query is closed before the variable takes the
            ' joined query's reader.
            If IsNothing(Dtl_Reader) = False Then Dtl_Reader.Close()
            CNmain.RunSql(Sql, Dtl_Reader)
            Do While Dtl_Reader.Read = True
                Ret.Bkid = Dtl_Reader("djbkid")
                Ret.sl = Dtl_Reader("dj数量")
                Ret.Dj = Dtl_Reader("dj单价")
                Ret.Zk = Dtl_Reader("dj折扣")
                Ret.Bz = Dtl_Reader("dj备注").ToString
                Ret.Thrq = Dtl_Reader("dj退货日期").ToString
                ' Return lines are shown with the stored quantity negated, e.g. a stored 5 becomes
                ' -5.
                If TH_Flag Then
                    Ret.sl *= -1
                End If
                ' copy_flag2 is True for pending documents and for copies. It stays False only for
                ' a formal or price-adjust document opened as itself, and is passed as Add_row's
                ' last argument.
                Dim copy_flag2 As Boolean
                copy_flag2 = False
                If Dj_Type = YwDj_Type.Jh_ydd Then
                    copy_flag2 = True
                Else
                    If Copy_Flag = True Then
                        copy_flag2 = True
                    End If
                End If
                Add_row(Dtl_Reader, Ret, True, False, False, copy_flag2) 'false 数量不可编辑
            Loop
            If TH_Flag Then
                ' The header reader is still positioned on its row, so its totals are read after
                ' the lines. For a return each is negated, e.g. 合计数量 12 shows as -12.
                txthjsl.Text = CDec(Reader("合计数量") * -1).ToString(OC_format_Num)
                txthjmy.Text = CDec(Reader("合计码洋") * -1).ToString(LOA_Str_dj_xsd)
                txthjsy.Text = CDec(Reader("合计实洋") * -1).ToString(LOA_Str_dj_xsd)
                txtyfje.Text = CDec(Reader("已付款") * -1).ToString(LOA_Str_dj_xsd)
                txtqlje.Text = CDec(Reader("去零") * -1).ToString(LOA_Str_dj_xsd)
                txtyfzk.Text = CDec(Reader("应付款") * -1).ToString(LOA_Str_dj_xsd)
            Else
                txthjsl.Text = CDec(Reader("合计数量")).ToString(OC_format_Num)
                txthjmy.Text = CDec(Reader("合计码洋")).ToString(LOA_Str_dj_xsd)
                txthjsy.Text = CDec(Reader("合计实洋")).ToString(LOA_Str_dj_xsd)
                txtyfje.Text = CDec(Reader("已付款")).ToString(LOA_Str_dj_xsd)
                txtqlje.Text = CDec(Reader("去零")).ToString(LOA_Str_dj_xsd)
                txtyfzk.Text = CDec(Reader("应付款")).ToString(LOA_Str_dj_xsd)
            End If
            ' Pictures are always loaded under the Jh_zsd type. set_djbh gets the number box
            ' value, which for a copy is not the source number.
            ywdj_pic.ywdj_pic.load_ywdj_pic(YwDj_Type.Jh_zsd, Djbh, UC_ywdj_pic_list1)
            ywdj_pic.ywdj_pic.set_djbh(Me.Txtdjbh.Text, UC_ywdj_pic_list1)
            lbdispic_text()
            ' Fills the two supplier arrears labels for the loaded supplier and number.
            GYS.Get_Sqqk(Uc_Gys1.GetBh, Me.Txtdjbh.Text, Me.lbgys_qkxx, Me.lbgys_qkxx2)
            Load_Dj = True
        Catch ex As Exception
            MsgBox("读取单据失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Cursor = Cursors.Default
            If IsNothing(Reader) = False Then Reader.Close()
            If IsNothing(Dtl_Reader) = False Then Dtl_Reader.Close()
            ' Formal documents opened as themselves are always locked. Pending ones are locked
            ' only when Check_djbh_StoreName rejects the number for the current user's store, and
            ' the reason is shown.
            If Copy_Flag = False Then
                Select Case Dj_Type
                    Case YwDj_Type.Jh_zsd
                        Lock_All()
                    Case YwDj_Type.Jh_ydd
                        If Check_djbh_StoreName(Dj_Type, New String() {Djbh}) = False Then
                            Lock_All()
                            lblock_readme.Text = "当前工号的权限不允许修改删除不是自已门店录入的业务单据!"
                            lblock_readme.Visible = True
                        End If
                End Select
            End If

            ' Any parameter value other than "0" turns the temp-file flag on (1); "0" leaves it
            ' off.
            LOC_Int_pfjh_tempfile = IIf(Read_gsxx_simp_para("进货进货创建临时文件") <> "0", 1, 0)
        End Try
    End Function

    ''' <summary>
    ''' Merges several documents into one read-only grid for printing. Each document adds a silver
    ''' summary row with bkid 0, followed by its lines. The form is always locked afterwards.
    ''' </summary>
    Public Function Load_Dj_HB(Djbh() As String, Dj_Type As String) As Boolean
        Dim Ret As _Ret_Input_Val
        Dim Reader As OleDb.OleDbDataReader = Nothing
        Dim Dtl_Reader As OleDb.OleDbDataReader = Nothing
        Dim row As DataRow
        Dim gyspp_f As Boolean

        ' Only Nothing is rejected. An empty array makes the loop run zero times, and the function
        ' returns True with nothing added.
        If Djbh Is Nothing Then
            MessageBox.Show("您没有选择合并打印的单据！")
            Return False
        End If
        ' The merged view is handled as a formal document, with the temp-file flag off until
        ' Finally.
        LOC_Int_pfjh_tempfile = 0
        Cur_Dj_Type = YwDj_Type.Jh_zsd
        Cursor = Cursors.WaitCursor
        Ret = Nothing
        Try
            For i As Integer = 0 To Djbh.GetUpperBound(0)
                SqlStr = New StringBuilder
                SqlStr.Append("select * from ")
                Select Case Dj_Type
                    Case YwDj_Type.Jh_zsd
                        SqlStr.Append(" [进货总表] ")
                    Case YwDj_Type.Jh_ydd
                        SqlStr.Append(" [进货待审核单总表] ")
                End Select
                SqlStr.Append(" where [单据编号]='").Append(Replace(Djbh(i), "'", "''")).Append("'")

                ' The previous document's header reader is closed before the next one is opened.
                If IsNothing(Reader) = False Then Reader.Close()
                CNmain.RunSql(SqlStr.ToString, Reader)
                If Reader.HasRows = False Then
                    Cursor = Cursors.Default
                    MsgBox("单据编号:" & Djbh(i) & " 不存在，读取单据失败！")
                    Return False
                End If
                Reader.Read()
                ' Only the first document sets supplier, warehouse, operator and store, and clears
                ' the other header fields. Later documents keep those values even if theirs
                ' differ.
                If i = 0 Then ' 首单 
                    Uc_Gys1.SetBh(Reader("供应商编号"))
                    Fill_CMB_NOSampVal(cmbck, Reader("仓库"))
                    cmbck.Text = Reader("仓库")
                    txtpc.Text = ""
                    txtlhdh.Text = ""
                    cmbjhfs.Text = ""
                    cmbdjbz.Text = ""
                    cmbjsfs.Text = ""
                    DTPrq.Value = Now
                    Txtdjbh.Text = ""
                    Txtgyslsh.Text = ""
                    txtdrlsh.Text = ""
                    txtgh.Text = Reader("工号")
                    txtStoreName.Text = Reader("门店名称")
                    txtjqbh.Text = ""
                    Sou_djbh = Txtdjbh.Text
                    Sou_Dj_Type = Dj_Type
                    cmbJgType.Text = ""
                End If
                ' TH_Flag is set again for each document, so each document's lines take their own
                ' sign.
                TH_Flag = IIf(Reader("退货") = "进货", False, True)
                ' The summary row's 序号 is the grid row count plus one. The 条形码 cell holds the
                ' document date, and the totals are copied unsigned from the header.
                row = Dt.NewRow
                row("序号") = DGV.Rows.Count + 1
                row("bkid") = 0
                ' Price-adjust documents are labelled 退款单. Others are labelled 进货单 or 退货单
                ' according to TH_Flag.
                If Reader("业务类型").ToString = YwDj_Type.jh_cjtzd Then
                    row("品名") = "退款单:" & Djbh(i)
                Else
                    row("品名") = IIf(TH_Flag = False, "进货单:", "退货单:") & Djbh(i)
                End If
                row("条形码") = CDate(Reader("日期")).ToString(OC_format_Date)
                row("数量") = Reader("合计数量")
                row("码洋") = Reader("合计码洋")
                row("实洋") = Reader("合计实洋")
                Dt.Rows.Add(row)
                ' After rebinding, the last grid row is the summary row just added; its bkid of 0
                ' triggers the silver shading.
                DGV.DataSource = Dt
                If DGV.Rows(DGV.Rows.Count - 1).Cells("bkid").Value = 0 Then
                    DGV.Rows(DGV.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Silver
                End If


                Dim Sql = ""
                Sql = "select dj.单据编号,dj.bkid as djbkid,dj.id as djid,dj.数量 as dj数量,dj.单价 as dj单价,dj.折扣 as dj折扣,dj.备注 as dj备注,dj.退货日期 as dj退货日期  "
                Sql &= " , bookinfo.*"
                Sql &= " from "
                Select Case Dj_Type
                    Case YwDj_Type.Jh_zsd, YwDj_Type.jh_cjtzd
                        Sql &= " [进货明细表] "
                    Case YwDj_Type.Jh_ydd
                        Sql &= " [进货待审核单明细表] "
                End Select
                Sql &= " as dj left join bookinfo on dj.bkid=bookinfo.bkid "
                Sql &= " where dj.单据编号 = '" & Replace(Djbh(i), "'", "''") & "'  "
                gyspp_f = False
                ' The first document's warehouse gives the stock of the lines of every merged document.
                If cmbck.Text <> "" And cmbck.Text <> "所有仓库" Then
                    gyspp_f = True
                    Sql = "select dj.* , ck.数量 as 当前仓库库存 from (" & Sql & ") as dj left join (select bkid, 数量 from book仓库 where 仓库='" & Replace(cmbck.Text, "'", "''") & "') as ck on  dj.bkid=ck.bkid "
                Else
                End If
                Sql &= IIf(gyspp_f, " order by dj.djid", " order by dj.id")
                If IsNothing(Dtl_Reader) = False Then Dtl_Reader.Close()
                CNmain.RunSql(Sql, Dtl_Reader)
                Do While Dtl_Reader.Read = True
                    Ret.Bkid = Dtl_Reader("djbkid")
                    Ret.sl = Dtl_Reader("dj数量")
                    Ret.Dj = Dtl_Reader("dj单价")
                    Ret.Zk = Dtl_Reader("dj折扣")
                    Ret.Bz = Dtl_Reader("dj备注").ToString
                    Ret.Thrq = Dtl_Reader("dj退货日期").ToString
                    If TH_Flag Then
                        Ret.sl *= -1
                    End If
                    ' Merged lines always pass False as the last Add_row argument, unlike Load_Dj.
                    Add_row(Dtl_Reader, Ret, True, False, False, False) 'false 数量不可编辑
                Loop
            Next
            Load_Dj_HB = True
        Catch ex As Exception
            MsgBox("读取单据失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Cursor = Cursors.Default
            If IsNothing(Reader) = False Then Reader.Close()
            If IsNothing(Dtl_Reader) = False Then Dtl_Reader.Close()
            ' Locking here runs on success, on an early return and after an exception.
            Lock_All()
            LOC_Int_pfjh_tempfile = IIf(Read_gsxx_simp_para("进货进货创建临时文件") <> "0", 1, 0)
        End Try
    End Function
End Class
