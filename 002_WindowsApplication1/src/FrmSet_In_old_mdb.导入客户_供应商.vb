' Imports customer and supplier records from an old database (olddb) into the main database
' (CNmain), replacing what the main tables held. Each function empties its target table, counts
' the source rows and appends a progress row to the form's dt table shown in dgv. It then reads
' every source record joined to its category name, maps the fields into a Class_Kh or Class_GYS
' record and saves it through KH_Add or Gys_Add. Both functions share the form-level dr, dt and
' dgv and report failure by showing a message and returning False.
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg

Partial Public Class FrmSet_In_old_mdb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True once every customer row has been read and passed to KH_Add, and False after any
    ''' exception.
    ''' </summary>
    Private Function IN_kh(ByVal olddb As MyDB) As Boolean
        Dim rd As OleDbDataReader = Nothing
        Dim cnt As Integer = 0
        Try
            Dim khxx As New Class_Kh
            Dim sqltxt As String = ""

            ' The target table is cleared before the source is read. If a later step throws, the
            ' table stays empty or holds only the rows added so far.
            CNmain.RunSql("delete * from 客户信息")

            ' The count query returns one row whose spnum fills the 总数 column, so the user sees
            ' the total beside the running 进度 count.
            olddb.RunSql("select count(*) as spnum from 客户信息 ", rd)
            rd.Read()
            dr = dt.NewRow
            dr("项目") = "导入客户"
            dr("总数") = rd("spnum")
            dr("进度") = 0
            dt.Rows.Add(dr)
            ' Later progress updates address dgv.Rows(Count - 1). This relies on the row just
            ' added to dt being the grid's last row.
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)
            sqltxt = "select 类别编号,类别 from 类别 where 项目='客户'"
            ' The left join keeps customers whose 类别 has no matching category entry. For those
            ' rows 类别名称 comes back as a database null.
            sqltxt = "select kh.*,lb.类别 as 类别名称 from 客户信息 kh left join (" & sqltxt & ") lb on kh.类别=lb.类别编号   "


            ' The count reader is closed before rd is reassigned to the main query, so it is not
            ' left open.
            If Not IsNothing(rd) Then rd.Close()
            olddb.RunSql(sqltxt, rd)

            While rd.Read


                cnt = cnt + 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = cnt

                ' The division is floating-point, so the test holds only for multiples of 50. For
                ' example, 100/50 = 2 equals Int(2), while 101/50 = 2.02 does not equal 2. The UI
                ' is pumped every 50 records rather than on every row.
                If cnt / 50 = Int(cnt / 50) Then Application.DoEvents()


                ' A single khxx object is reused for every record, so it is reset here to keep
                ' values from the previous row from carrying over.
                khxx.KH_Init(khxx.Khxx)
                khxx.Khxx.Khbh = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("客户编号")))
                khxx.Khxx.Khmc = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("客户")))
                khxx.Khxx.Lb = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("类别名称")))
                khxx.Khxx.Lxr(0).Xm = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("客户联系人")))
                khxx.Khxx.Dh = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("客户电话")))
                khxx.Khxx.Sj = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("客户手机")))
                khxx.Khxx.Cz = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("客户传真")))
                khxx.Khxx.Email = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("客户email")))
                khxx.Khxx.Http = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("客户http")))
                khxx.Khxx.qq = ""
                khxx.Khxx.Yb = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("客户邮编")))
                khxx.Khxx.Dz = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("客户地址")))
                khxx.Khxx.Khh0 = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("客户开户行1")))
                khxx.Khxx.Khh1 = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("客户开户行2")))
                khxx.Khxx.Khh2 = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("客户开户行3")))
                khxx.Khxx.Khh3 = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("客户开户行4")))
                khxx.Khxx.Zh0 = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("客户帐号1")))
                khxx.Khxx.Zh1 = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("客户帐号2")))
                khxx.Khxx.Zh2 = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("客户帐号3")))
                khxx.Khxx.Zh3 = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("客户帐号4")))
                khxx.Khxx.Sh = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("客户税号")))
                khxx.Khxx.Lsh = 1
                khxx.Khxx.Bz = ""
                khxx.Khxx.Jsfs = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("货款结算方式")))
                khxx.Khxx.Fhfs = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("发货方式")))
                khxx.Khxx.Jyfw = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("经营范围")))
                khxx.Khxx.Xydj = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("信用等级")))
                ' The carried-over balance is the total minus receipts, prepayments and
                ' rounding-off. For example, 1000 - 600 - 100 - 5 = 295. The component totals are
                ' then zeroed and Zyis is set to that balance.
                khxx.Khxx.Zje = OC_DbFiledVal_Ret_DecimalVal(rd("总金额")) - OC_DbFiledVal_Ret_DecimalVal(rd("总收款")) - OC_DbFiledVal_Ret_DecimalVal(rd("总预收")) - OC_DbFiledVal_Ret_DecimalVal(rd("总去零"))
                khxx.Khxx.Zsk = 0
                khxx.Khxx.ZyUs = 0
                khxx.Khxx.Zql = 0
                khxx.Khxx.Zyis = khxx.Khxx.Zje
                khxx.Khxx.Qkqx = OC_DbFiledVal_Ret_DecimalVal(rd("欠款期限"))
                khxx.Khxx.Qksx = OC_DbFiledVal_Ret_DecimalVal(rd("欠款上限"))
                ' The price type, 是 flag and active status are fixed defaults, not values taken
                ' from the old data.
                khxx.Khxx.Dj_Val_type = "批发折扣1"
                khxx.Khxx.Dj_Val_Yxjy = "是"
                khxx.Khxx.Stop_Flag = False
                khxx.KH_Add("旧版导入")


            End While

            Return True

        Catch ex As Exception
            ' An exception from any row, including one raised by KH_Add, ends the loop. Customers
            ' already added stay in the main table.
            MessageBox.Show("导入客户信息失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            ' The reader is closed on success and on failure alike.
            If Not IsNothing(rd) Then rd.Close()
        End Try

    End Function

    ''' <summary>
    ''' Works step for step like IN_kh but for suppliers. The balance subtracts payments and
    ''' prepayments, and only the payment term is copied instead of the customer-specific defaults.
    ''' </summary>
    Private Function IN_gys(ByVal olddb As MyDB) As Boolean
        Dim rd As OleDbDataReader = Nothing
        Dim cnt As Integer = 0
        Try
            Dim gysxx As New Class_GYS
            Dim sqltxt As String = ""

            ' As with customers, the delete runs first and is not undone if the import fails
            ' partway.
            CNmain.RunSql("delete * from 供应商信息")

            olddb.RunSql("select count(*) as spnum from 供应商信息 ", rd)
            rd.Read()
            dr = dt.NewRow
            dr("项目") = "导入供应商"
            dr("总数") = rd("spnum")
            dr("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)
            sqltxt = "select 类别编号,类别 from 类别 where 项目='供应商'"
            ' Suppliers without a matching category still come through, with a null 类别名称.
            sqltxt = "select kh.*,lb.类别 as 类别名称 from 供应商信息 kh left join (" & sqltxt & ") lb on kh.类别=lb.类别编号  "


            If Not IsNothing(rd) Then rd.Close()
            olddb.RunSql(sqltxt, rd)

            While rd.Read


                cnt = cnt + 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = cnt

                ' Yields to the UI every 50 suppliers, using the same floating-point
                ' multiple-of-50 test.
                If cnt / 50 = Int(cnt / 50) Then Application.DoEvents()


                gysxx.GYS_Init(gysxx.Gysxx)
                gysxx.Gysxx.gysbh = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("供应商编号")))
                gysxx.Gysxx.gysmc = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("供应商")))
                gysxx.Gysxx.Lb = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("类别名称")))
                gysxx.Gysxx.Lxr(0).Xm = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("供应商联系人")))
                gysxx.Gysxx.Dh = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("供应商电话")))
                gysxx.Gysxx.Sj = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("供应商手机")))
                gysxx.Gysxx.Cz = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("供应商传真")))
                gysxx.Gysxx.Email = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("供应商email")))
                gysxx.Gysxx.Http = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("供应商http")))
                gysxx.Gysxx.qq = ""
                gysxx.Gysxx.Yb = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("供应商邮编")))
                gysxx.Gysxx.Dz = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("供应商地址")))
                gysxx.Gysxx.Khh0 = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("供应商开户行1")))
                gysxx.Gysxx.Khh1 = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("供应商开户行2")))
                gysxx.Gysxx.Khh2 = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("供应商开户行3")))
                gysxx.Gysxx.Khh3 = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("供应商开户行4")))

                gysxx.Gysxx.Zh0 = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("供应商帐号1")))
                gysxx.Gysxx.Zh1 = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("供应商帐号2")))
                gysxx.Gysxx.Zh2 = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("供应商帐号3")))
                gysxx.Gysxx.Zh3 = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("供应商帐号4")))
                gysxx.Gysxx.Sh = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("供应商税号")))
                gysxx.Gysxx.Lsh = 1
                gysxx.Gysxx.Bz = ""
                gysxx.Gysxx.Jsfs = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("货款结算方式")))
                gysxx.Gysxx.Fhfs = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("发货方式")))
                gysxx.Gysxx.Jyfw = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("经营范围")))
                gysxx.Gysxx.Xydj = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(rd("信用等级")))
                ' For example, a total of 800 with 500 paid, 200 prepaid and 0 rounding gives a
                ' balance of 100. That balance is also copied into Zyif.
                gysxx.Gysxx.Zje = OC_DbFiledVal_Ret_DecimalVal(rd("总金额")) - OC_DbFiledVal_Ret_DecimalVal(rd("总付款")) - OC_DbFiledVal_Ret_DecimalVal(rd("总预付")) - OC_DbFiledVal_Ret_DecimalVal(rd("总去零"))
                gysxx.Gysxx.Zfk = 0
                gysxx.Gysxx.Zyuf = 0
                gysxx.Gysxx.Zql = 0
                gysxx.Gysxx.Zyif = gysxx.Gysxx.Zje
                gysxx.Gysxx.Fkqx = OC_DbFiledVal_Ret_DecimalVal(rd("付款期限"))

                gysxx.Gysxx.Stop_Flag = False
                ' Saves the supplier under the same 旧版导入 label that the customer import uses.
                gysxx.Gys_Add("旧版导入")


            End While

            Return True

        Catch ex As Exception
            ' The supplier import stops at the first error and keeps the rows added before it.
            MessageBox.Show("导入供应商信息失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(rd) Then rd.Close()
        End Try

    End Function

End Class
