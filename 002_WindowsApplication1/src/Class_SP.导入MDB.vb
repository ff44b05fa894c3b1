' Reads goods records, their distinct categories and order lines from an Access .mdb file the user
' picks, and loads them into this class's Spxx_From_In_Struct and Dj_Copyinfo arrays and the
' caller's SPLB array. Two dialogs run first: a file picker, then a form whose checkboxes decide
' which price and discount fields are kept. One database connection and one reader variable serve
' three queries in turn, and each earlier reader is closed before the next query. The Finally
' block closes the reader and the database on every exit. The result is the number of goods read,
' or -1.
Option Compare Text
Imports LitJson
Imports System.Data.OleDb
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyRunTimes
Partial Public Class Class_SP '暂时存放从文件读取到的信息，以判断导入时的处理步骤


    ''' <summary>
    ''' Returns -1 when either dialog is cancelled, when bookinfo has no rows, or on any exception.
    ''' So an empty table looks the same to the caller as a cancel.
    ''' </summary>
    Private Function 导入mdb_读取商品信息与类别与单据(ByRef SPLB() As String, ByVal examplefile As String) As Integer '返回>=0 读取到信息数量
        ' examplefile is only tested for being non-empty, which picks the purpose name used for
        ' the remembered directory. Its contents are not used here.
        Dim Frm = New FrmFrom_Select_file(IIf(examplefile <> "", "商品与单据_复制与导入", "")) '设置本窗体用途名称，以保存此用途下所用的目录名称到注册表
        Frm.Find_File_Type = "Mdb文件|*.mdb" '设置带出文件的类型  
        Frm.LBmain.Text = "选择要导入的Mdb文件"
        Frm.Lbfiletype.Text = "MDB文件:"
        Frm.Text = Frm.LBmain.Text '窗体标题
        '////////////////////////////////////////////////////////////////////////////////有可能要取消选择文件并返回
        If Not Frm.ShowDialog() = Windows.Forms.DialogResult.OK Then Return -1

        Dim FileName = Frm.TxtPath_Filename.Text '获取所选的Mdb文件路径及名称
        ' Starts at -1 so the first record lands at index 0. Rn ends as the last index filled.
        Dim Rn As Integer = -1
        Dim rs As OleDbDataReader = Nothing
        Dim mdb = New MyDB '中间库

        Try

            Dim FrmFrm As New frmdoc_in_out_item_select   '程序自加的选择导入哪些项目不导入的窗体
            If FrmFrm.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Return -1

            ' The file is opened only after both dialogs are accepted, so a cancel never touches
            ' the database.
            mdb.OpenDb("access", FileName, "admin", Mdl_加密.Mdb_Pass, "")
            If Not IsNothing(rs) Then rs.Close()
            mdb.RunSql("select * from [bookinfo] ", rs)
            ' Leaves Spxx_From_In_Struct unchanged when the table is empty, because the resize
            ' happens only inside the loop.
            If Not rs.HasRows Then Return -1

            While rs.Read
                '1------------------------------------------------------------商品信息
                Rn += 1
                ' Each row grows the array by one. At the end it holds exactly Rn+1 elements,
                ' trimming any longer array left from an earlier import.
                ReDim Preserve Spxx_From_In_Struct(Rn)
                SP_Init(Spxx_From_In_Struct(Rn))

                ' The offset keeps imported ids apart from source ids. For example, source bkid 15
                ' is stored as 8000015. The order lines get the same offset further down, so they
                ' still match their goods.
                Spxx_From_In_Struct(Rn).Bkid = rs("bkid") + 8000000
                Spxx_From_In_Struct(Rn).Txm = OC_DbFiledVal_Ret_StrVal(rs("条形码"))
                Spxx_From_In_Struct(Rn).Spmc = OC_DbFiledVal_Ret_StrVal(rs("品名"))
                Spxx_From_In_Struct(Rn).Spmc_Py = OC_DbFiledVal_Ret_StrVal(rs("拼音编号"))
                Spxx_From_In_Struct(Rn).Lb = OC_DbFiledVal_Ret_StrVal(rs("类别"))
                Spxx_From_In_Struct(Rn).Dw = OC_DbFiledVal_Ret_StrVal(rs("单位"))

                Spxx_From_In_Struct(Rn).Dj = OC_DbFiledVal_Ret_DecimalVal(rs("单价"))
                Spxx_From_In_Struct(Rn).Jhzk = OC_DbFiledVal_Ret_DecimalVal(rs("进货折扣"))
                Spxx_From_In_Struct(Rn).Pfzk1 = OC_DbFiledVal_Ret_DecimalVal(rs("批发折扣1"))
                Spxx_From_In_Struct(Rn).Pfzk2 = OC_DbFiledVal_Ret_DecimalVal(rs("批发折扣2"))
                Spxx_From_In_Struct(Rn).Pfzk3 = OC_DbFiledVal_Ret_DecimalVal(rs("批发折扣3"))
                Spxx_From_In_Struct(Rn).Pfzk4 = OC_DbFiledVal_Ret_DecimalVal(rs("批发折扣4"))
                Spxx_From_In_Struct(Rn).Lszk = OC_DbFiledVal_Ret_DecimalVal(rs("零售折扣"))
                Spxx_From_In_Struct(Rn).ZdLszk = OC_DbFiledVal_Ret_DecimalVal(rs("最低零售折扣"))
                Spxx_From_In_Struct(Rn).ZdPfzk = OC_DbFiledVal_Ret_DecimalVal(rs("最低批发折扣"))
                Spxx_From_In_Struct(Rn).Hyzk = OC_DbFiledVal_Ret_DecimalVal(rs("会员折扣"))
                Spxx_From_In_Struct(Rn).Tcds = OC_DbFiledVal_Ret_DecimalVal(rs("提成点数"))

                Spxx_From_In_Struct(Rn).Sh = OC_DbFiledVal_Ret_StrVal(rs("书号"))
                Spxx_From_In_Struct(Rn).Cbs = OC_DbFiledVal_Ret_StrVal(rs("出版社"))
                Spxx_From_In_Struct(Rn).Bc = OC_DbFiledVal_Ret_StrVal(rs("版次"))
                Spxx_From_In_Struct(Rn).ZZ = OC_DbFiledVal_Ret_StrVal(rs("著作"))
                Spxx_From_In_Struct(Rn).Yz = OC_DbFiledVal_Ret_StrVal(rs("译者"))
                Spxx_From_In_Struct(Rn).Kb = OC_DbFiledVal_Ret_StrVal(rs("开本"))
                Spxx_From_In_Struct(Rn).Zd = OC_DbFiledVal_Ret_StrVal(rs("装帧"))
                Spxx_From_In_Struct(Rn).Dz = OC_DbFiledVal_Ret_StrVal(rs("读者对象"))
                Spxx_From_In_Struct(Rn).Ys = OC_DbFiledVal_Ret_StrVal(rs("页数"))
                Spxx_From_In_Struct(Rn).Qtsx1 = OC_DbFiledVal_Ret_StrVal(rs("其它属性1"))
                Spxx_From_In_Struct(Rn).Qtsx2 = OC_DbFiledVal_Ret_StrVal(rs("其它属性2"))
                Spxx_From_In_Struct(Rn).Spjj = OC_DbFiledVal_Ret_StrVal(rs("商品简介"))
                Spxx_From_In_Struct(Rn).Pic_Path_Filename = OC_DbFiledVal_Ret_StrVal(rs("图片路径"))

                Spxx_From_In_Struct(Rn).Zhjhj = OC_DbFiledVal_Ret_DecimalVal(rs("最后进货价"))
                Spxx_From_In_Struct(Rn).Cbj = OC_DbFiledVal_Ret_DecimalVal(rs("成本单价"))
                ' Stock quantity, sales and purchase totals, dates and status flags below are
                ' reset, not read from the file. Only catalogue data and prices come across.
                Spxx_From_In_Struct(Rn).Kcsl = 0 '库存数量 
                Spxx_From_In_Struct(Rn).KcXx = OC_DbFiledVal_Ret_DecimalVal(rs("库存下限"))
                Spxx_From_In_Struct(Rn).KcSx = OC_DbFiledVal_Ret_DecimalVal(rs("库存上限"))
                Spxx_From_In_Struct(Rn).TZS_Flag = OC_DbFiledVal_Ret_IntegetVal(rs("套装书")) '是否套装书 
                Spxx_From_In_Struct(Rn).QK_Flag = OC_DbFiledVal_Ret_IntegetVal(rs("期刊")) '是否期刊 
                Spxx_From_In_Struct(Rn).online_Flag = False '是否是网上商品
                Spxx_From_In_Struct(Rn).online_no = -1 '保存登录到服务器中的bkid 
                Spxx_From_In_Struct(Rn).Kctx_Flag = OC_DbFiledVal_Ret_IntegetVal(rs("库存提醒")) '是否库存提醒
                Spxx_From_In_Struct(Rn).Jfsp_Flag = OC_DbFiledVal_Ret_IntegetVal(rs("积分商品")) '是否积分商品
                Spxx_From_In_Struct(Rn).Xgsp_Flag = OC_DbFiledVal_Ret_IntegetVal(rs("限购商品")) '是否限购商品
                Spxx_From_In_Struct(Rn).Xgsl = OC_DbFiledVal_Ret_DecimalVal(rs("限购数量"))
                Spxx_From_In_Struct(Rn).Kczx_bkid = 0
                ' Set to 1 for every imported item, with no related bkid (0).
                Spxx_From_In_Struct(Rn).Kczx_sl = 1
                Spxx_From_In_Struct(Rn).Thrq = OC_DbFiledVal_Ret_StrVal(rs("退货日期")) '是否可退货 
                Spxx_From_In_Struct(Rn).TotalSaleSL = 0 '销售总数量
                Spxx_From_In_Struct(Rn).TotalJhSL = 0 '进货总数量
                Spxx_From_In_Struct(Rn).Zhjhsj = "" '最后进货日期 
                Spxx_From_In_Struct(Rn).Zhsalesj = "" '最后销售日期
                Spxx_From_In_Struct(Rn).Zhchgsj = "" '最后盘点日期
                Spxx_From_In_Struct(Rn).Creatsj = "" '建档日期
                Spxx_From_In_Struct(Rn).Use_Flag = False '商品状态
                Spxx_From_In_Struct(Rn).Del_Flag = False '是否已删除该商品
                Spxx_From_In_Struct(Rn).Stop_Flag = False '是否停止使用 

                ' For each option left unchecked, discounts fall back to 1, the last purchase
                ' price and the cost price fall back to 0, and Qtsx2 is cleared. Only checked
                ' fields keep the file's values.
                If FrmFrm.chklszk.Checked = False Then Spxx_From_In_Struct(Rn).Lszk = 1
                If FrmFrm.chkjhzk.Checked = False Then Spxx_From_In_Struct(Rn).Jhzk = 1
                If FrmFrm.chkpfzk1.Checked = False Then Spxx_From_In_Struct(Rn).Pfzk1 = 1
                If FrmFrm.chkpfzk2.Checked = False Then Spxx_From_In_Struct(Rn).Pfzk2 = 1
                If FrmFrm.chkpfzk3.Checked = False Then Spxx_From_In_Struct(Rn).Pfzk3 = 1
                If FrmFrm.chkpfzk4.Checked = False Then Spxx_From_In_Struct(Rn).Pfzk4 = 1
                If FrmFrm.chkhyzk.Checked = False Then Spxx_From_In_Struct(Rn).Hyzk = 1
                If FrmFrm.chkzhjhj.Checked = False Then Spxx_From_In_Struct(Rn).Zhjhj = 0
                If FrmFrm.chkcbdj.Checked = False Then Spxx_From_In_Struct(Rn).Cbj = 0
                If FrmFrm.chkgys.Checked = False Then Spxx_From_In_Struct(Rn).Qtsx2 = "" '供应商

            End While
            '2-------------------------------------------------类别
            Dim i = -1
            ' SPLB starts with one empty slot. It is then either set to Nothing or regrown row by
            ' row, so no blank entry is left behind.
            ReDim SPLB(0)
            ' Closes the goods reader before the same variable receives the category query's
            ' reader.
            If Not IsNothing(rs) Then rs.Close()
            mdb.RunSql("select distinct 类别 from [bookinfo] ", rs)
            ' With no category rows the caller gets Nothing rather than an empty array. The loop
            ' below then does not run.
            If Not rs.HasRows Then SPLB = Nothing
            While rs.Read
                i += 1
                ReDim Preserve SPLB(i)
                SPLB(i) = OC_DbFiledVal_Ret_StrVal(rs("类别"))
            End While

            '3---------------------------------------------------单据 
            i = -1
            ' Discards any order lines left from an earlier call before reading this file's lines.
            ReDim Dj_Copyinfo(0)
            If Not IsNothing(rs) Then rs.Close()
            mdb.RunSql("select * from [单据] order by id", rs)
            ' Dj_Copyinfo is Nothing when the order table has no rows with a nonzero bkid.
            If Not rs.HasRows Then Dj_Copyinfo = Nothing
            While rs.Read
                ' Rows whose bkid is 0 are skipped, and i advances only for kept rows, so
                ' Dj_Copyinfo stays dense. For example, with bkids 5, 0, 7 the array holds 8000005
                ' and 8000007 at indexes 0 and 1.
                If rs("bkid") <> 0 Then
                    i += 1
                    ReDim Preserve Dj_Copyinfo(i)
                    Dj_Copyinfo(i).Bkid = rs("bkid") + 8000000
                    Dj_Copyinfo(i).SL = OC_DbFiledVal_Ret_DecimalVal(rs("数量")) '数量 
                    Dj_Copyinfo(i).Dj = OC_DbFiledVal_Ret_DecimalVal(rs("单价"))
                    Dj_Copyinfo(i).Zk = OC_DbFiledVal_Ret_DecimalVal(rs("折扣")) '进货折扣 
                    Dj_Copyinfo(i).Bz = OC_DbFiledVal_Ret_StrVal(rs("备注"))       '备注
                End If
            End While
            ' Covers a table that has rows but none with a nonzero bkid. The HasRows check above
            ' does not catch that case.
            If i = -1 Then Dj_Copyinfo = Nothing

            ' Converts the last index to a count. For example, three goods rows leave Rn at 2, so
            ' the function returns 3.
            Return Rn + 1

        Catch ex As Exception
            ' Any failure, such as a missing column or a wrong password, ends the import here.
            ' Arrays may already be partly filled when this happens.
            MsgBox("读取导入mdb文件的商品信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return -1
        Finally
            ' Finally also runs on the early Return -1 paths inside Try, so the reader and the
            ' database are released in those cases too.
            If Not IsNothing(rs) Then rs.Close()
            mdb.Close()
        End Try
    End Function

End Class
