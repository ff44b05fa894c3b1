' Provides three helpers of the wholesale form frmpf: writing a customer's opening balance,
' printing the current document, and saving per-customer remembered prices. Save_QC_DJ first
' clears earlier opening-balance records. It then writes a wholesale header carrying the whole
' amount as receivable, plus a linked receipt with one unpaid detail line. Prn_Dj copies the
' form's controls and grid into a DataSet of four named tables for a FastReport template, then
' either opens the designer or prints and records the print in the document's print count.
' Pfdj_Add turns each grid row into a price entry for the customer selected in Uc_kh1.
Option Compare Text
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic
Imports System.IO.Ports
Imports System.Linq
Imports System.Xml.Serialization
Imports System.Windows.Forms.DataVisualization.Charting
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyDJ

Partial Public Class frmpf
    Inherits System.Windows.Forms.Form

    ''' <param name="je">保存的金额</param>
    Public Function Save_QC_DJ(ByVal Soukhbh As String, ByVal khbh As String, _
                             ByVal je As Decimal) As Boolean
        ' Rebuilds a customer's opening balance. Soukhbh names the customer whose earlier
        ' opening-balance records are removed, and khbh the one the new records are written under,
        ' so the same value is passed for both when the number is unchanged. Returns True on
        ' success or when je is 0, and False if either insert reports failure or anything throws.
        Try
            Dim Skd_Sou_Djbh As String
            Dim Skd As MyDJ.Mdl_金额_收款单_付款单._DJStruct_Skd_mx
            Dim New_Pfdj As MyDJ.Mdl_金额_收款单_付款单._DJStruct_Pfd_ZB
            Dim Curdate As Date
            Dim NewSkd As MyDJ.Mdl_金额_收款单_付款单._DJStruct_Skd_ZB
            Dim New_Skd_djbh As String
            Dim New_Skd_Mx(0) As MyDJ.Mdl_金额_收款单_付款单._DJStruct_Skd_mx

            ' Opening-balance documents use the prefix QCJZ_ plus the customer number, e.g.
            ' customer K001 gives QCJZ_K001, so deleting by this number makes a repeated save
            ' replace rather than duplicate.
            Skd_Sou_Djbh = "QCJZ_" & Soukhbh
            CNmain.RunSql("delete * from 批发总表 where 单据编号='" + Replace(Skd_Sou_Djbh, "'", "''") + "'")
            MyDJ.Mdl_金额_收款单_付款单.Skd_Del(YwDj_Type.Pf_zsd, Skd_Sou_Djbh)
            ' The customer's total is overwritten with je, not added to, and this happens before
            ' the zero check, so saving 0 leaves no opening documents and a total of 0.
            CNmain.RunSql("update 客户信息 set 总金额=" & je & " where 客户编号='" & Replace(khbh, "'", "''") & "'")
            If je = 0 Then Return True

            '先生成一笔批发单
            '********************************
            New_Pfdj = New MyDJ.Mdl_金额_收款单_付款单._DJStruct_Pfd_ZB
            With New_Pfdj
                ' Keyed on the new khbh, while the deletions above used Soukhbh.
                .djbh = "QCJZ_" & khbh
                .Dj_Type = Mdl_全局变量.YwDj_Type.Pf_zsd
                .khbh = khbh
                .khlsh = 0
                .drlsh = 0
                .hjsl = 0
                ' Nothing is received at opening, so face, net and receivable totals all equal je,
                ' e.g. je=500 gives hjmy=hjsy=hjyszk=500 with hjysje=0.
                .hjmy = je
                .hjsy = je
                .hjysje = 0
                .hjql = 0
                .hjyszk = je
                Curdate = Today
                ' The payment deadline is 365 days after today's date.
                .skqx_date = Curdate.AddDays(365)
                .rq = Now
                .gh = OC_Curr_Gh
                .StoreName = OC_Curr_StoreName
                .djbz = "期初建账"
                .Chfs = "" : .Pc = "" : .th = "销售" : .zf = "有效"
                .jsfs = "现金" : .ck = "" : .ywy = "" : .hjcbje = 0
                .hjtcje = 0 : .JgType = "记忆价格"
                .Jqbh = OC_Curr_jqbh
                .SHXX_dz = "" : .SHXX_lxr = "" : .SHXX_dh = "" : .SHXX_sj = ""
                .WLXX_fhsj = "" : .WLXX_dh = "" : .WLXX_gs = "" : .WLXX_bz = ""
                .WLXX_qssj = "" : .WLXX_qsr = "" : .SjDkrq = ""
                .Prn_times = 0 : .Prn_DateTime_Str = ""
            End With

            ' If the header insert fails, the method returns without creating the receipt, while
            ' the deletions and total update above have already run.
            If MyDJ.Mdl_金额_收款单_付款单.PFD_ADD_ZB(New_Pfdj, YwDj_Type.Pf_zsd, True) = False Then Return False

            '再生成一笔收款单
            '****************************

            New_Skd_djbh = ""
            NewSkd = New MyDJ.Mdl_金额_收款单_付款单._DJStruct_Skd_ZB
            With NewSkd
                ' djbh is left empty here; the only success signal used is Skd_Add's return value,
                ' where an empty string means failure.
                .djbh = "" : .Bz = "期初建帐"
                ' DjType_djbh links the receipt to the wholesale header just written.
                .DjType = Mdl_全局变量.YwDj_Type.Pf_zsd : .DjType_djbh = New_Pfdj.djbh
                .DwType = Mdl_全局变量.YwDj_DwType.Kh : .DwType_Dwbh = khbh
                .DjJe = je : .Skje = 0 : .Qlje = 0 : .Dec_YSkje = 0

                .StoreName = OC_Curr_StoreName : .Jsr = OC_Curr_Gh : .Jsfs = "现金"
                .Rq = Now : .Jqbh = OC_Curr_jqbh
                .ZF_state = Mdl_全局变量.YwDj_Zt.YXDJ
                .cz_bz = ""
            End With

            '再生成对应 收款明细
            '************************
            With Skd
                .djbh = ""
                .Xh = 1
                .Rq = NewSkd.Rq
                .Skqx = ""
                .Zje = NewSkd.DjJe
                .Sou_Qkje = NewSkd.DjJe
                .Bcskje = 0
                .BcQlje = 0
                ' Outstanding after this entry is total minus received minus rounded-off amount;
                ' with nothing received, e.g. 500 - 0 - 0 = 500.
                .New_Qkje = Skd.Zje - Skd.Bcskje - Skd.BcQlje
                .Ywlx = NewSkd.DjType
                .Ywlx_djbh = NewSkd.DjType_djbh
            End With


            New_Skd_Mx(0) = Skd
            If MyDJ.Mdl_金额_收款单_付款单.Skd_Add(NewSkd, New_Skd_Mx) = "" Then
                Return False
            Else
                Return True
            End If


            '***********************

        Catch ex As Exception
            ' Statements that ran before the exception are not reversed here.
            MessageBox.Show("生成客户的期初金额有误！" & vbNewLine & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Prints the current wholesale document. Djtype decides whether the document and serial
    ''' numbers appear. _Edit_Flag opens _FrxFilename in the FastReport designer instead of
    ''' printing. A non-empty _PrinterName prints straight to that printer; otherwise the print
    ''' dialog is shown.
    ''' </summary>
    Public Sub Prn_Dj(ByVal Djtype As String, Optional ByVal _PrinterName As String = "", _
                        Optional ByVal _Edit_Flag As Boolean = False, Optional ByVal _FrxFilename As String = "")
        ' The table names are the data source names the report templates refer to.
        Dim ds As New DataSet

        Dim DT_Gsxx As New DataTable
        DT_Gsxx.TableName = "公司信息"
        ds.Tables.Add(DT_Gsxx)

        Dim DT_khxx As New DataTable
        DT_khxx.TableName = "客户信息"
        ds.Tables.Add(DT_khxx)

        Dim DT_DJHZ As New DataTable
        DT_DJHZ.TableName = "单据汇总"
        ds.Tables.Add(DT_DJHZ)

        Dim DT_MX As New DataTable
        DT_MX.TableName = "明细记录"
        ds.Tables.Add(DT_MX)
        Fastreport_Prn.Mdl_prn.Prn_Fill_Gsxx(DT_Gsxx)

        Fastreport_Prn.Mdl_prn.Prn_Fill_khxx(DT_khxx, Uc_kh1.GetBh)

        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "业务类型", Cur_Dj_Type)

        ' The document number is printed only for type Pf_zsd or when Sou_djbh is set; the two
        ' serial numbers are printed only for Pf_zsd.
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "单据编号", IIf(Djtype = YwDj_Type.Pf_zsd Or Sou_djbh <> "", Txtdjbh.Text, ""))
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "客户流水号", IIf(Djtype = YwDj_Type.Pf_zsd, Txtkhlsh.Text, ""))
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "当日流水号", IIf(Djtype = YwDj_Type.Pf_zsd, txtdrlsh.Text, ""))
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "制单工号", txtgh.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "门店名称", txtStoreName.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "机器编号", txtjqbh.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "是否退货", IIf(TH_Flag = False, "", "退货"))
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "是否作废", IIf(ZF_Flag = False, "", "作废"))

        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "制单日期", DTPrq.Value.ToString(OC_format_Date))
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "制单日期时间", DTPrq.Value.ToString(OC_format_DateTime))
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "收款期限", dtpskqx.Value.ToString(OC_format_Date))
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "仓库", cmbck.Text)

        Dim Tmp_je As Decimal = OC_DbFiledVal_Ret_DecimalVal(txtysje.Text)
        ' The settlement method is blanked when the received amount is 0; the next field carries
        ' it unconditionally for templates that always show it.
        Dim Tmp_jsfs As String = IIf(Tmp_je <> 0, cmbjsfs.Text, "")
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "结算方式", Tmp_jsfs)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "结算方式_无结算金额也打印", cmbjsfs.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "单据备注", cmbdjbz.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "出货方式", cmbchfs.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "批次", txtpc.Text)

        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "合计数量", txthjsl.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "合计码洋", txthjmy.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "合计实洋", txthjsy.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "已收金额", txtysje.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "去零金额", txtqlje.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "应收金额", txtyszk.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "合计实洋大写", RMB_DX(OC_DbFiledVal_Ret_DecimalVal(txthjsy.Text)))
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "合计提成金额", txthjtcje.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "收货地址", txtshxx_dz.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "收货联系人", txtshxx_lxr.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "收货电话", txtshxx_dh.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "收货手机", txtshxx_sj.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "发货时间", txtwl_fhsj.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "物流公司", cmbwl_gs.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "物流单号", txtwl_dh.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "发货说明", txtwl_bz.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "签收日期", txtwl_qssj.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "签收人", txtwl_qsr.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "业务员", cmbywy.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "经手人", cmbjsr.Text)
        ' Stored print count plus one, so the sheet shows the count it will have after this print,
        ' e.g. a document printed twice before shows 3.
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(DT_DJHZ, "打印次数", MyDJ.Mdl_金额_收款单_付款单.Ywdj_Prn_Flag_read(YwDj_Type.Pf_zsd, Txtdjbh.Text) + 1)

        Fastreport_Prn.Mdl_prn.Prn_Fill_Dgv_To_DataTable(DT_MX, DGV, True, True)

        ' Using disposes the report on every exit, including the Exit Sub paths below.
        Using Report As New FastReport.Report
        Report.RegisterData(ds)
        Report.PrintSettings.ShowDialog = False


        If _Edit_Flag = True Then
            Report.Load(_FrxFilename)
            Report.Design()
        Else

            ' Template choice: Pf_cjtzd uses the pftk file, otherwise a return uses pfth and a
            ' normal sale uses pf, each relative to the application folder.
            Report.Load(Application.StartupPath + "\" & IIf(Cur_Dj_Type = YwDj_Type.Pf_cjtzd, Mdl_全局变量.LOC_Str_PrnFile_pftk, IIf(TH_Flag = False, Mdl_全局变量.LOC_Str_PrnFile_pf, Mdl_全局变量.LOC_Str_PrnFile_pfth)))
            Report.PrintSettings.ShowDialog = False

            If _PrinterName = "" Then
                Dim Myfrmprndj As New frmprndj(DGV, IIf(Cur_Dj_Type = YwDj_Type.Pf_cjtzd, Mdl_全局变量.LOC_Str_PrnFile_pftk, IIf(TH_Flag = False, Mdl_全局变量.LOC_Str_PrnFile_pf, Mdl_全局变量.LOC_Str_PrnFile_pfth)), Cur_Dj_Type)

                Myfrmprndj.Djbh = Txtdjbh.Text
                ' Cancelling the dialog prints nothing and leaves the print count unchanged.
                If Myfrmprndj.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
                ' The template chosen in the dialog replaces the one loaded above.
                Report.Load(Application.StartupPath + "\" + Myfrmprndj.cmbprnfilename.Text)
                Report.PrintSettings.Printer = Myfrmprndj.CmbPrinter.Text
                Report.PrintSettings.Copies = Convert.ToInt32(Myfrmprndj.NUDcopierNum.Value)

                ' Preview shows the report modally and exits before the print count is recorded.
                If Myfrmprndj.Pre_Flag = True Then Report.Show(True) : Exit Sub


            Else
                Report.PrintSettings.Printer = _PrinterName
            End If

            ' The print count is recorded before Print runs, so it is counted even if Print
            ' throws.
            MyDJ.Mdl_金额_收款单_付款单.Ywdj_Prn_Flag_Set(YwDj_Type.Pf_zsd, Txtdjbh.Text)
            Report.Print()
        End If
        End Using
    End Sub


    Private Function Pfdj_Add() As Boolean
        Try
            ' One entry per grid row; an empty grid gives an empty array.
            ReDim Sp.Pfdj(0 To DGV.Rows.Count - 1)
            For i As Integer = 0 To DGV.Rows.Count - 1
                Sp.Pfdj(i).Bkid = DGV.Rows(i).Cells("bkid").Value
                Sp.Pfdj(i).Khbh = Uc_kh1.GetBh
                Sp.Pfdj(i).Sl = DGV.Rows(i).Cells("数量").Value
                ' Only the 记忆价格 pricing mode keeps the grid's discount; other modes save 1.
                If cmbJgType.Text = "记忆价格" Then
                    Sp.Pfdj(i).Zk = DGV.Rows(i).Cells("折扣").Value
                Else
                    Sp.Pfdj(i).Zk = 1
                End If
                Sp.Pfdj(i).Rq_Str = DTPrq.Value.ToString(OC_format_DateTime)
                ' Return documents store negative quantities, e.g. 3 becomes -3.
                If TH_Flag = True Then Sp.Pfdj(i).Sl = Sp.Pfdj(i).Sl * -1
            Next
            ' A False result from Khdj_Save returns False with no message; only exceptions are
            ' reported to the user.
            If Sp.Khdj_Save(Sp.Pfdj) = False Then Return False

            Return True
        Catch ex As Exception
            MsgBox("更新客户记忆单价时失败！" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

End Class
