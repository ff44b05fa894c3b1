' Merges one product (the source id) into another (the target id) across the shop database, with
' text comparisons case-insensitive under Option Compare Text. SP_HB checks both ids, adds the
' source's stock and sales totals onto the target row, then works through each related table. Rows
' keyed per warehouse, supplier or customer are summed into a matching target row or moved to the
' target. History and document rows are repointed, and source-only rows are deleted. Every
' statement goes through CNmain.RunSql, which refills the two shared readers, and SqlQuote escapes
' the text keys placed in the SQL.
Option Compare Text

Imports System.IO.Ports
Imports System.Drawing.Printing
Imports LitJson
Imports System.Management
Imports Newtonsoft.Json
Imports F2FPayDll
Imports System.Web
Imports Aop.Api
Imports Aop.Api.Request
Imports Aop.Api.Response
Imports Aop.Api.Domain
Imports System.Security.Cryptography
Imports NPOI.HSSF.UserModel
Imports NPOI.HSSF.Util
Imports NPOI.SS.UserModel
Imports System.Web.Script.Serialization
Imports FastReport
Imports ZXing
Imports WindowsApplication1.MyProg


Partial Public Class Class_SP

    ''' <summary>
    ''' 合并图书信息
    ''' </summary>
    Public Function SP_HB(ByVal Soubkid As Long, ByVal Dsgbkid As Long) As Boolean
        ' Zero stands for "nothing selected", so both ids must be nonzero before any query runs.
        If Soubkid = 0 Or Dsgbkid = 0 Then
            MessageBox.Show("请先选择商品！")
            Return False
        End If
        ' Merging a product into itself would add its totals to itself and then delete the only
        ' row, so it is refused.
        If Soubkid = Dsgbkid Then
            MessageBox.Show("两个商品相同，无需合并!")
            Return False
        End If
        ' sou_DR walks the source product's rows and dsg_DR looks up the matching target row; both
        ' start as Nothing so the Finally block can test them.
        Dim sou_DR, dsg_DR As OleDb.OleDbDataReader
        sou_DR = Nothing
        dsg_DR = Nothing
        Dim d_数量 As Decimal
        d_数量 = 0

        Try
            ' Both products must exist before anything is changed; a missing id returns False
            ' before any update statement is issued.
            CNmain.RunSql("select bkid,数量,总销售数量,总进货数量 from bookinfo  where [bkid]=" & Soubkid, sou_DR)
            If Not sou_DR.HasRows Then
                CNmain.Rollback()
                MessageBox.Show("商品:" & Soubkid.ToString & " 不存在！")
                Return False
            End If
            CNmain.RunSql("select  bkid,数量,总销售数量,总进货数量 from bookinfo  where [bkid]=" & Dsgbkid, dsg_DR)
            If Not dsg_DR.HasRows Then
                CNmain.Rollback()
                MessageBox.Show("商品:" & Dsgbkid.ToString & " 不存在！")
                Return False
            End If
            sou_DR.Read()
            d_数量 = sou_DR("数量")
            ' The source's quantity, total sold and total purchased are added to the target's
            ' current values. For example, source 数量 3 and target 数量 5 leave the target at 8; the
            ' change time is stamped with OC_format_DateTime.
            SqlStr = "update bookinfo set 数量=数量 + " & sou_DR("数量") & ",总销售数量=总销售数量 + " & sou_DR("总销售数量") & ",总进货数量=总进货数量 + " & sou_DR("总进货数量") & ",最后变更时间='" & Now.ToString(OC_format_DateTime) & "'  where bkid=" & Dsgbkid
            CNmain.RunSql(SqlStr)
            ' The source product row is removed only after its totals have been carried onto the
            ' target.
            SqlStr = "delete * from bookinfo where  bkid=" & Soubkid
            CNmain.RunSql(SqlStr)

            ' Both readers are closed before RunSql refills them for the next query.
            If Not IsNothing(sou_DR) Then sou_DR.Close()
            If Not IsNothing(dsg_DR) Then dsg_DR.Close()

            ' Per-warehouse stock: if the target already has the warehouse, the source quantity is
            ' added to it; otherwise the source row is handed to the target by changing its bkid.
            ' For example, source A:2, B:4 and target A:5 give target A:7 and B:4.
            CNmain.RunSql("select 仓库,数量 from book仓库  where [bkid]=" & Soubkid, sou_DR)
            Do While sou_DR.Read
                ' dsg_DR is closed on every pass because each source row needs a fresh lookup of
                ' the target.
                If Not IsNothing(dsg_DR) Then dsg_DR.Close()
                CNmain.RunSql("select 仓库,数量 from book仓库  where [bkid]=" & Dsgbkid & " and 仓库='" & SqlQuote(sou_DR("仓库")) & "'", dsg_DR)
                If dsg_DR.HasRows Then
                    SqlStr = "update book仓库 set 数量=数量 + " & sou_DR("数量") & " where 仓库='" & SqlQuote(sou_DR("仓库")) & "' and bkid=" & Dsgbkid
                    CNmain.RunSql(SqlStr)
                Else
                    SqlStr = "update book仓库 set bkid=" & Dsgbkid & " where 仓库='" & SqlQuote(sou_DR("仓库")) & "' and bkid=" & Soubkid
                    CNmain.RunSql(SqlStr)
                End If
                ' After an add this removes the source row; after a bkid change the row no longer
                ' matches Soubkid, so nothing is deleted.
                SqlStr = "delete * from book仓库 where 仓库='" & SqlQuote(sou_DR("仓库")) & "' and bkid=" & Soubkid
                CNmain.RunSql(SqlStr)
            Loop

            If Not IsNothing(sou_DR) Then sou_DR.Close()
            If Not IsNothing(dsg_DR) Then dsg_DR.Close()

            ' The source's member discounts are dropped, not merged, so the target keeps only its
            ' own.
            SqlStr = "delete * from book会员折扣 where  bkid=" & Soubkid
            CNmain.RunSql(SqlStr)
            If Not IsNothing(sou_DR) Then sou_DR.Close()
            If Not IsNothing(dsg_DR) Then dsg_DR.Close()

            ' This is the same sum-or-move step, keyed by supplier number. Only 数量 is summed, and
            ' the target's existing discount and date stay as they are.
            CNmain.RunSql("select bkid,供应商编号,折扣,数量,日期 from book进货折扣  where [bkid]=" & Soubkid, sou_DR)
            Do While sou_DR.Read
                If Not IsNothing(dsg_DR) Then dsg_DR.Close()
                CNmain.RunSql("select 供应商编号,数量 from book进货折扣  where [bkid]=" & Dsgbkid & " and 供应商编号='" & SqlQuote(sou_DR("供应商编号")) & "'", dsg_DR)
                If dsg_DR.HasRows Then
                    SqlStr = "update book进货折扣 set 数量=数量 + " & sou_DR("数量") & " where 供应商编号='" & SqlQuote(sou_DR("供应商编号")) & "' and bkid=" & Dsgbkid
                    CNmain.RunSql(SqlStr)
                Else
                    SqlStr = "update book进货折扣 set bkid=" & Dsgbkid & " where 供应商编号='" & SqlQuote(sou_DR("供应商编号")) & "' and bkid=" & Soubkid
                    CNmain.RunSql(SqlStr)
                End If
                SqlStr = "delete * from book进货折扣 where 供应商编号='" & SqlQuote(sou_DR("供应商编号")) & "' and bkid=" & Soubkid
                CNmain.RunSql(SqlStr)
            Loop

            If Not IsNothing(sou_DR) Then sou_DR.Close()
            If Not IsNothing(dsg_DR) Then dsg_DR.Close()

            ' This is the same sum-or-move step for wholesale discounts, keyed by customer number.
            CNmain.RunSql("select bkid,客户编号,折扣,数量,日期 from book批发折扣  where [bkid]=" & Soubkid, sou_DR)
            Do While sou_DR.Read
                If Not IsNothing(dsg_DR) Then dsg_DR.Close()
                CNmain.RunSql("select 客户编号,数量 from book批发折扣  where [bkid]=" & Dsgbkid & " and 客户编号='" & SqlQuote(sou_DR("客户编号")) & "'", dsg_DR)
                If dsg_DR.HasRows Then
                    SqlStr = "update book批发折扣 set 数量=数量 + " & sou_DR("数量") & " where 客户编号='" & SqlQuote(sou_DR("客户编号")) & "' and bkid=" & Dsgbkid
                    CNmain.RunSql(SqlStr)
                Else
                    SqlStr = "update book批发折扣 set bkid=" & Dsgbkid & " where 客户编号='" & SqlQuote(sou_DR("客户编号")) & "' and bkid=" & Soubkid
                    CNmain.RunSql(SqlStr)
                End If
                SqlStr = "delete * from book批发折扣 where 客户编号='" & SqlQuote(sou_DR("客户编号")) & "' and bkid=" & Soubkid
                CNmain.RunSql(SqlStr)
            Loop

            If Not IsNothing(sou_DR) Then sou_DR.Close()
            If Not IsNothing(dsg_DR) Then dsg_DR.Close()

            ' The source's pictures are deleted; the target keeps only its own.
            CNmain.RunSql("delete * from book图片 where  bkid=" & Soubkid)

            ' Loss and overage documents, pending and approved, are repointed so their history
            ' follows the merged product.
            CNmain.RunSql("update 报损待审核单 set bkid=" & Dsgbkid & " where  bkid=" & Soubkid)
            CNmain.RunSql("update 报损单 set bkid=" & Dsgbkid & " where  bkid=" & Soubkid)

            CNmain.RunSql("update 报溢待审核单 set bkid=" & Dsgbkid & " where  bkid=" & Soubkid)
            CNmain.RunSql("update 报溢单 set bkid=" & Dsgbkid & " where  bkid=" & Soubkid)
            ' Frequent-item entries are deleted rather than repointed, while general documents
            ' (单据) are moved to the target.
            CNmain.RunSql("delete * from 常用类 where  bkid=" & Soubkid)
            CNmain.RunSql("update 单据 set bkid=" & Dsgbkid & " where  bkid=" & Soubkid)

            ' Branch prices and distribution rows for the source are discarded.
            CNmain.RunSql("delete * from 分店价格表 where  bkid=" & Soubkid)
            CNmain.RunSql("delete * from 分发客户 where  bkid=" & Soubkid)
            CNmain.RunSql("delete * from 分发客户的图书 where  bkid=" & Soubkid)
            CNmain.RunSql("delete * from 分发门店仓库 where  bkid=" & Soubkid)
            CNmain.RunSql("delete * from 分发门店仓库的图书 where  bkid=" & Soubkid)

            If Not IsNothing(sou_DR) Then sou_DR.Close()
            If Not IsNothing(dsg_DR) Then dsg_DR.Close()

            ' Settlement balances per warehouse are summed in both quantity and amount when the
            ' target has that warehouse; otherwise the row moves to the target.
            CNmain.RunSql("select 仓库,结余数量,结余金额 from 结帐表_商品  where [bkid]=" & Soubkid, sou_DR)
            Do While sou_DR.Read
                If Not IsNothing(dsg_DR) Then dsg_DR.Close()
                CNmain.RunSql("select 仓库,结余数量,结余金额 from 结帐表_商品  where [bkid]=" & Dsgbkid & " and 仓库='" & SqlQuote(sou_DR("仓库")) & "'", dsg_DR)
                If dsg_DR.HasRows Then
                    SqlStr = "update 结帐表_商品 set 结余数量=结余数量 + " & sou_DR("结余数量") & ",结余金额=结余金额 + " & sou_DR("结余金额") & " where 仓库='" & SqlQuote(sou_DR("仓库")) & "' and bkid=" & Dsgbkid
                    CNmain.RunSql(SqlStr)
                Else
                    SqlStr = "update 结帐表_商品 set bkid=" & Dsgbkid & " where 仓库='" & SqlQuote(sou_DR("仓库")) & "' and bkid=" & Soubkid
                    CNmain.RunSql(SqlStr)
                End If
                SqlStr = "delete * from 结帐表_商品 where 仓库='" & SqlQuote(sou_DR("仓库")) & "' and bkid=" & Soubkid
                CNmain.RunSql(SqlStr)
            Loop

            ' Purchase, stock-movement and retail records are repointed to the target without
            ' changing their amounts.
            CNmain.RunSql("update 进货待审核单明细表 set bkid=" & Dsgbkid & " where  bkid=" & Soubkid)
            CNmain.RunSql("update 进货明细表 set bkid=" & Dsgbkid & " where  bkid=" & Soubkid)

            CNmain.RunSql("update 库存动态表 set bkid=" & Dsgbkid & " where  bkid=" & Soubkid)
            ' Retail promotions refer to a product in two separate columns, so each column is
            ' repointed on its own.
            CNmain.RunSql("update 零售活动 set 满足bkid=" & Dsgbkid & " where  满足bkid=" & Soubkid)
            CNmain.RunSql("update 零售活动 set 活动bkid=" & Dsgbkid & " where  活动bkid=" & Soubkid)
            CNmain.RunSql("update 零售活动_捆绑销售 set 活动bkid=" & Dsgbkid & " where  活动bkid=" & Soubkid)
            CNmain.RunSql("update 零售明细表 set bkid=" & Dsgbkid & " where  bkid=" & Soubkid)

            ' Stock-count and wholesale records, pending and approved, follow the same repointing.
            CNmain.RunSql("update 盘点待审核单 set bkid=" & Dsgbkid & " where  bkid=" & Soubkid)
            CNmain.RunSql("update 盘点单 set bkid=" & Dsgbkid & " where  bkid=" & Soubkid)
            CNmain.RunSql("update 盘点过商品清单 set bkid=" & Dsgbkid & " where  bkid=" & Soubkid)

            CNmain.RunSql("update 批发待审核单明细表 set bkid=" & Dsgbkid & " where  bkid=" & Soubkid)
            CNmain.RunSql("update 批发明细表 set bkid=" & Dsgbkid & " where  bkid=" & Soubkid)
            If Not IsNothing(sou_DR) Then sou_DR.Close()
            If Not IsNothing(dsg_DR) Then dsg_DR.Close()

            ' Transfer counts are summed or moved per customer number, the same way as the
            ' discount tables.
            CNmain.RunSql("select 客户编号,数量 from 商品调拨数  where [bkid]=" & Soubkid, sou_DR)
            Do While sou_DR.Read
                If Not IsNothing(dsg_DR) Then dsg_DR.Close()
                CNmain.RunSql("select 客户编号,数量 from 商品调拨数  where [bkid]=" & Dsgbkid & " and 客户编号='" & SqlQuote(sou_DR("客户编号")) & "'", dsg_DR)
                If dsg_DR.HasRows Then
                    SqlStr = "update 商品调拨数 set 数量=数量 + " & sou_DR("数量") & " where 客户编号='" & SqlQuote(sou_DR("客户编号")) & "' and bkid=" & Dsgbkid
                    CNmain.RunSql(SqlStr)
                Else
                    SqlStr = "update 商品调拨数 set bkid=" & Dsgbkid & " where 客户编号='" & SqlQuote(sou_DR("客户编号")) & "' and bkid=" & Soubkid
                    CNmain.RunSql(SqlStr)
                End If
                SqlStr = "delete * from 商品调拨数 where 客户编号='" & SqlQuote(sou_DR("客户编号")) & "' and bkid=" & Soubkid
                CNmain.RunSql(SqlStr)
            Loop
            ' The remaining transfer, reservation, warehouse-move and rental records are
            ' repointed.
            CNmain.RunSql("update 调拨待审核单 set bkid=" & Dsgbkid & " where  bkid=" & Soubkid)
            CNmain.RunSql("update 调拨单 set bkid=" & Dsgbkid & " where  bkid=" & Soubkid)
            CNmain.RunSql("update 图书预订明细表 set bkid=" & Dsgbkid & " where  bkid=" & Soubkid)
            CNmain.RunSql("update 转仓待审核单 set bkid=" & Dsgbkid & " where  bkid=" & Soubkid)
            CNmain.RunSql("update 转仓单 set bkid=" & Dsgbkid & " where  bkid=" & Soubkid)
            CNmain.RunSql("update 租借记录表 set bkid=" & Dsgbkid & " where  bkid=" & Soubkid)
            ' The merge is logged with the current time and OC_Curr_Gh, and the log text includes
            ' both ids.
            Sysrec_Add(Now, OC_Curr_Gh, "合并商品:" & Soubkid.ToString & " 到会员:" & Dsgbkid.ToString)
            Return True
        Catch ex As Exception
            ' Any exception from the steps above shows its message and makes the merge report
            ' False.
            MessageBox.Show("合并商品操作失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            ' This runs on every exit, including the early returns, so neither reader is left
            ' open.
            If Not IsNothing(sou_DR) Then sou_DR.Close()
            If Not IsNothing(dsg_DR) Then dsg_DR.Close()
        End Try
    End Function

    ''' <summary>
    ''' Turns any value into text and doubles each single quote so it fits inside a '...' SQL
    ''' literal. For example, O'Brien becomes O''Brien, and Nothing or DBNull becomes an empty
    ''' string.
    ''' </summary>
    Private Shared Function SqlQuote(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

End Class
