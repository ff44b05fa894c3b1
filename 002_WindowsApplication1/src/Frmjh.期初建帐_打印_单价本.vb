' Records supplier opening balances, prints purchase documents and saves remembered supplier
' prices for the Frmjh form. Save_QC_DJ writes the supplier total, removes any earlier
' opening-balance purchase header and payment record, and for a nonzero amount adds a new header
' plus a one-row payment record through MyDJ.Mdl_金额_收款单_付款单. Prn_Dj gathers form controls and grid
' rows into four named tables of a DataSet for a FastReport report, then either opens the designer
' or prints. jhdj_Add copies grid rows into Sp.Jhdj and passes the array to Sp.Gysdj_Save. Option
' Compare Text makes the string comparisons here ignore case.
Option Compare Text

Imports System.Data.SqlClient
Imports System.DateTime
Imports WindowsApplication1.Fastreport_Prn
Imports WindowsApplication1.MyProg

Partial Public Class Frmjh
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 生成供应商期初金额
    ''' </summary>
    ''' <param name="Sougysbh">供应商编号</param>
    ''' <param name="je">期初金额</param>
    ''' <remarks></remarks>
    Function Save_QC_DJ(ByVal Sougysbh As String, ByVal gysbh As String, ByVal je As Decimal) As Boolean
        Dim Loc_fkd_mx As MyDJ.Mdl_金额_收款单_付款单._DJStruct_Fkd_mx
        Dim Loc_fkd_Zb As MyDJ.Mdl_金额_收款单_付款单._DJStruct_Fkd_ZB
        Dim Loc_jhd_Zb As MyDJ.Mdl_金额_收款单_付款单._DJStruct_Jhd_ZB
        Try
            ' The supplier total is written first, so it changes even when je is zero and the
            ' function returns early below.
            CNmain.RunSql("update 供应商信息 set 总金额=" & je & " where 供应商编号='" & Replace(gysbh, "'", "''") & "'")
            Dim Loc_Djbh As String = "QCJZ_" & Sougysbh

            Call Mdl_数据库相关.CNmain.RunSql("delete * from 进货总表 where 单据编号='" & Replace(Loc_Djbh, "'", "''") & "'")
            Call MyDJ.Mdl_金额_收款单_付款单.fkd_Del(YwDj_Type.Jh_zsd, Loc_Djbh)

            ' A zero amount only clears the old opening entry; no new header or payment record is
            ' written.
            If je = 0 Then Return True
            '期初建帐
            With Loc_jhd_Zb

                .djbh = "QCJZ_" & gysbh
                .Dj_Type = YwDj_Type.Jh_zsd

                .gysbh = gysbh
                .gyslsh = 0
                .drlsh = 0

                .hjsl = 0
                ' The whole amount counts as owed: list, actual and payable totals are all je
                ' while paid and rounding are 0, so je = 500 gives a payable of 500.
                .hjmy = je
                .hjsy = je
                .hjyfje = 0
                .hjql = 0
                .hjyfzk = je

                ' The payment deadline is one year from today.
                .fkqx_date = Today.AddDays(365)

                .rq = Now
                .gh = OC_Curr_Gh
                .StoreName = OC_Curr_StoreName

                .djbz = "期初建帐"
                .Lhdh = ""
                .pc = ""
                .jhfs = ""
                .th = "进货"
                .zf = "有效"
                .jsfs = "现金"
                .ck = ""
                .JgType = "记忆价格"
                .Jqbh = OC_Curr_jqbh
                .Prn_times = 0
                .Prn_DateTime_Str = ""

                If Not MyDJ.Mdl_金额_收款单_付款单.JHD_ADD_ZB(Loc_jhd_Zb, YwDj_Type.Jh_zsd) Then Return False
            End With

            With Loc_fkd_Zb
                .djbh = ""      '单据编号（打开单据时读入）
                .Bz = "期初建帐"      '单据表头备注（打开单据时读入，若修改有值时也随之变化）
                .DjType = YwDj_Type.Jh_zsd            ''对应的业务单据类型
                .DjType_djbh = Loc_jhd_Zb.djbh      ''对应的业务单据编号
                .DwType = Mdl_全局变量.YwDj_DwType.Gys    ''业务对象(供应商/客户)(打开单据时读入)
                .DwType_Dwbh = gysbh    ''对应业务对象(供应商/客户)的编号
                .DjJe = je       '本次单据发生的金额（即由于一笔业务单据的发生而用办多少钱）
                .Fkje = 0       ''本次已发生实际付款金额（非原来的，加上本次的）
                .Qlje = 0       ''本次已发生去零金额（非原来的，加上本次的）
                .Dec_YFkje = 0
                .StoreName = OC_Curr_StoreName
                .Jsr = OC_Curr_Gh
                .Jsfs = "现金"            '''结算方式(打开单据时读入，若修改有值时也随之变化)
                .Rq = Now       ''制单日期(打开单据时读入，若修改有值时也随之变化)
                .Jqbh = OC_Curr_jqbh
                .ZF_state = Mdl_全局变量.YwDj_Zt.YXDJ     ''是否作废
                .cz_bz = ""
            End With
            With Loc_fkd_mx
                .djbh = ""
                .Xh = 1       '序号
                .rq = Loc_fkd_Zb.Rq      '日期：写入到货款类型表内的单据发生日期，默认为单据发生日期
                .Fkqx = ""        ''付款期限
                .Zje = Loc_fkd_Zb.DjJe         ''单据总金额（单据期初总金额）
                .Sou_Qkje = Loc_fkd_Zb.DjJe      ''原欠款金额（当存入到Fkd_Zywdj表时，该字段存入月结类型中的金额字段，用于决定单据是否已结清）
                .BcFkje = Loc_fkd_Zb.Fkje     ''本次付款金额
                .BcQlje = Loc_fkd_Zb.Qlje     ''本次去零金额
                ' With no payment and no rounding this equals the full amount, e.g. 500 - 0 - 0 =
                ' 500 still owed.
                .New_Qkje = .Zje - .BcFkje - .BcQlje ''欠款金额
                .Ywlx = Loc_fkd_Zb.DjType
                .Ywlx_djbh = Loc_fkd_Zb.DjType_djbh
            End With
            ' Fkd_Add takes an array of detail rows, so the single row is wrapped in a one-element
            ' array.
            Dim Loc_fkdmx(0) As MyDJ.Mdl_金额_收款单_付款单._DJStruct_Fkd_mx : Loc_fkdmx(0) = Loc_fkd_mx
            ' An empty string from Fkd_Add counts as failure.
            If MyDJ.Mdl_金额_收款单_付款单.Fkd_Add(Loc_fkd_Zb, Loc_fkdmx) = "" Then Return False
            Return True
        Catch ex As Exception
            ' Any exception is shown to the user and the function returns False.
            MessageBox.Show("生成供应商的期初金额有误！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    Public Sub Prn_Dj(ByVal Djtype As String, Optional ByVal _PrinterName As String = "", Optional ByVal _Edit_Flag As Boolean = False, Optional ByVal _FrxFilename As String = "")
        Using Report As FastReport.Report = New FastReport.Report
        Dim Loc_Ds As DataSet = New DataSet

        Dim Dt_Gsxx As New DataTable
        Dt_Gsxx.TableName = "公司信息"
        Loc_Ds.Tables.Add(Dt_Gsxx)

        Dim Dt_Gysxx As New DataTable
        Dt_Gysxx.TableName = "供应商信息"
        Loc_Ds.Tables.Add(Dt_Gysxx)

        Dim Dt_Zb As New DataTable
        Dt_Zb.TableName = "单据汇总"
        Loc_Ds.Tables.Add(Dt_Zb)

        Dim Dt_Mx As New DataTable
        Dt_Mx.TableName = "明细记录"
        Loc_Ds.Tables.Add(Dt_Mx)

        Call Prn_Fill_Gsxx(Dt_Gsxx)
        Call Prn_Fill_Gysxx(Dt_Gysxx, Uc_Gys1.GetBh())

        Call Dt_Add_ColAndVal_Str(Dt_Zb, "业务类型", Cur_Dj_Type)

        ' The document number is printed only for Jh_zsd documents or when Sou_djbh is set;
        ' otherwise the field is blank.
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "单据编号", IIf(Djtype = Mdl_全局变量.YwDj_Type.Jh_zsd Or Sou_djbh <> "", Txtdjbh.Text, ""))
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "供应商流水号", IIf(Djtype = Mdl_全局变量.YwDj_Type.Jh_zsd, Txtgyslsh.Text, ""))
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "当日流水号", IIf(Djtype = Mdl_全局变量.YwDj_Type.Jh_zsd, txtdrlsh.Text, ""))
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "制单工号", txtgh.Text)
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "门店名称", txtStoreName.Text)
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "机器编号", txtjqbh.Text)
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "是否退货", IIf(Not Me.TH_Flag, "", "退货"))
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "是否作废", IIf(Not Me.ZF_Flag, "", "作废"))
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "制单日期", Me.DTPrq.Value.ToString(Mdl_全局变量.OC_format_Date))
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "制单日期时间", Me.DTPrq.Value.ToString(Mdl_全局变量.OC_format_DateTime))
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "付款期限", Me.dtpfkqx.Value.ToString(Mdl_全局变量.OC_format_Date))
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "仓库", cmbck.Text)
        Dim Loc_yfje As Decimal = OC_DbFiledVal_Ret_DecimalVal(txtyfje.Text)
        ' The settlement method is left blank when nothing has been paid; the next field carries
        ' it regardless.
        Dim Loc_Str_Prn_jsfs As String = IIf(Loc_yfje = 0, "", cmbjsfs.Text)
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "结算方式", Loc_Str_Prn_jsfs)
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "结算方式_无结算金额也打印", cmbjsfs.Text)
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "单据备注", cmbdjbz.Text)
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "批次", txtpc.Text)
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "来货单号", txtlhdh.Text)
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "进货方式", cmbjhfs.Text)
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "合计数量", txthjsl.Text)

        Call Dt_Add_ColAndVal_Str(Dt_Zb, "合计码洋", txthjmy.Text)
        ' RMB_DX is given the parsed decimal of the text box, not the raw text.
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "合计码洋大写", RMB_DX(OC_DbFiledVal_Ret_DecimalVal(txthjmy.Text)))
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "合计实洋", txthjsy.Text)
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "合计实洋大写", RMB_DX(OC_DbFiledVal_Ret_DecimalVal(txthjsy.Text)))

        Call Dt_Add_ColAndVal_Str(Dt_Zb, "已付金额", txtyfje.Text)
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "去零金额", txtqlje.Text)
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "应付金额", txtyfzk.Text)
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "经手人", Me.cmbjsr.Text)
        Call Dt_Add_ColAndVal_Str(Dt_Zb, "打印次数", MyDJ.Mdl_金额_收款单_付款单.Ywdj_Prn_Flag_read(YwDj_Type.Jh_zsd, Me.Txtdjbh.Text) + 1)

        Call Prn_Fill_Dgv_To_DataTable(Dt_Mx, Me.DGV, True, True)

        ' The report reaches the data through the TableName values set above.
        Report.RegisterData(Loc_Ds)

        Report.PrintSettings.ShowDialog = False
        ' In edit mode the given template is opened in the designer, with no printing and no
        ' update to the print flag.
        If _Edit_Flag = True Then
            Report.Load(_FrxFilename)
            Report.Design()
        Else
            ' The default template is the jhtk file for jh_cjtzd documents, otherwise the return
            ' or normal purchase file depending on TH_Flag.
            Report.Load(Application.StartupPath & "\" & IIf(Cur_Dj_Type = Mdl_全局变量.YwDj_Type.jh_cjtzd, Mdl_全局变量.LOC_Str_PrnFile_jhtk, IIf(Not Me.TH_Flag, Mdl_全局变量.LOC_Str_PrnFile_jh, Mdl_全局变量.LOC_Str_PrnFile_jhth)))
            Report.PrintSettings.ShowDialog = False
            If _PrinterName = "" Then
                ' With no printer named, the dialog picks the template, printer and copies;
                ' cancelling returns without printing or setting the flag.
                Using frm_prn As New frmprndj(Me.DGV, IIf(Cur_Dj_Type = Mdl_全局变量.YwDj_Type.jh_cjtzd, Mdl_全局变量.LOC_Str_PrnFile_jhtk, IIf(Me.TH_Flag, Mdl_全局变量.LOC_Str_PrnFile_jhth, Mdl_全局变量.LOC_Str_PrnFile_jh)), Cur_Dj_Type)
                If frm_prn.ShowDialog <> Windows.Forms.DialogResult.OK Then Return
                ' This load replaces the default template loaded above with the file the user
                ' chose.
                Report.Load(Application.StartupPath & "\" & frm_prn.cmbprnfilename.Text)
                Report.PrintSettings.Printer = frm_prn.CmbPrinter.Text
                Report.PrintSettings.Copies = frm_prn.NUDcopierNum.Value
                ' Preview exits before the print flag is set, so previewing does not raise the
                ' print count.
                If frm_prn.Pre_Flag = True Then
                    Report.Show(True)
                    Exit Sub
                End If
                End Using
            Else
                ' A named printer prints the default template directly, without the dialog.
                Report.PrintSettings.Printer = _PrinterName
            End If
            Call MyDJ.Mdl_金额_收款单_付款单.Ywdj_Prn_Flag_Set(YwDj_Type.Jh_zsd, Me.Txtdjbh.Text)
            Report.Print()
        End If
        End Using
    End Sub

    Private Function jhdj_Add() As Boolean
        Try

            ' The array has one entry per grid row; with no rows, ReDim (0 To -1) leaves it empty.
            ReDim Sp.Jhdj(0 To DGV.Rows.Count - 1)
            For i As Integer = 0 To DGV.Rows.Count - 1
                Sp.Jhdj(i).Bkid = DGV.Rows(i).Cells("bkid").Value
                Sp.Jhdj(i).Gysbh = Uc_Gys1.GetBh
                Sp.Jhdj(i).Sl = DGV.Rows(i).Cells("数量").Value

                ' Grid discounts are kept only in memory-price mode; any other price type stores a
                ' discount of 1.
                If cmbJgType.Text = "记忆价格" Then
                    Sp.Jhdj(i).Zk = DGV.Rows(i).Cells("折扣").Value
                Else
                    Sp.Jhdj(i).Zk = 1
                End If
                Sp.Jhdj(i).Rq_Str = DTPrq.Value.ToString(OC_format_DateTime)

                ' Return documents store negative quantities, e.g. 5 becomes -5.
                If Me.TH_Flag Then Sp.Jhdj(i).Sl = Sp.Jhdj(i).Sl * -1
            Next
            If Not Sp.Gysdj_Save(Sp.Jhdj) Then Return False

            Return True
        Catch ex As Exception
            ' Errors from reading grid cells or from saving are reported here and the function
            ' returns False.
            MsgBox("更新供应商记忆单价时失败！" & vbCrLf & vbCrLf & ex.Message, vbCritical)
            Return False
        End Try
    End Function
End Class
