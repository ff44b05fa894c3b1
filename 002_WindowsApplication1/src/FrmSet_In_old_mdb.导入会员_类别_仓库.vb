' Copies members, member categories, category lists, settlement methods and warehouses from an
' older database (olddb) into the current one (CNmain). Each import routine empties its target
' table, counts the source rows, and adds a progress row to the form's table dt. It then reads the
' source rows and writes each one to CNmain, updating the 进度 cell of the last dgv row as it goes.
' Each routine returns True on success; on an exception it shows a message and returns False, and
' a target table emptied at the start stays empty or partly filled.
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyVal.Mdl_全局常量

Partial Public Class FrmSet_In_old_mdb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the reused mhy.Hyxx from each old member row and saves it with HY_Add, then rebuilds
    ''' 会员类别 from the old category table.
    ''' </summary>
    Private Function IN_hy(olddb As MyDB) As Boolean
        ' This local reader shares its name with the form's DataRow field, so the progress row is
        ' always reached through Me.dr and the reader through plain dr.
        Dim dr As OleDbDataReader = Nothing
        Dim receive_count As Integer = 0
        Dim jfds As Decimal
        Try
            Dim mhy As New Class_hy
            Dim sql As String = ""
            ''打开会员信息数据表
            CNmain.RunSql("delete * from 会员信息")
            ' The spnum count only fills the 总数 column; the loop below does not depend on it.
            olddb.RunSql("select count(*) as spnum from 会员信息 ", dr)
            dr.Read()
            Me.dr = dt.NewRow
            Me.dr("项目") = "导入会员"
            Me.dr("总数") = dr("spnum")
            Me.dr("进度") = 0
            dt.Rows.Add(Me.dr)
            ' Moving the current cell to the new last row keeps it in view; every progress update
            ' below writes to that last row.
            Me.dgv.CurrentCell = Me.dgv.Rows(Me.dgv.Rows.Count - 1).Cells(0)

            sql = "select  * from 会员信息   "
            ' The count reader is closed before the same variable receives the full select.
            If Not IsNothing(dr) Then dr.Close()
            olddb.RunSql(sql, dr)

            Do While dr.Read
                receive_count += 1
                Me.dgv.Rows(Me.dgv.Rows.Count - 1).Cells("进度").Value = receive_count
                ' Yields to the UI once every 50 rows, e.g. 100/50 = 2 = Int(2) pumps messages,
                ' while 101/50 = 2.02 does not.
                If receive_count / 50 = Int(receive_count / 50) Then System.Windows.Forms.Application.DoEvents()
                ' The same Class_hy instance serves every row, and HY_Init is applied to Hyxx
                ' before any field is set.
                mhy.HY_Init(mhy.Hyxx)
                mhy.Hyxx.Hykh = OC_DbFiledVal_Ret_StrVal(dr("会员卡号"))
                mhy.Hyxx.Xm = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(dr("姓名")))
                mhy.Hyxx.Zk = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(dr("优惠折扣")))
                mhy.Hyxx.Zjh = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(dr("证件号")))
                ' A birth date on the same day as 1978-1-1 leaves the Sr_ fields unset here; any
                ' other date is formatted as yyyy-MM-dd and its year, month and day are read back
                ' from that string.
                If DateDiff(DateInterval.Day, OC_DbFiledVal_Ret_DateVal(dr("出生日期")), CDate("1978-1-1")) = 0 Then
                Else
                    mhy.Hyxx.Sr_Disp = OC_DbFiledVal_Ret_DateVal(dr("出生日期")).ToString("yyyy-MM-dd")
                    mhy.Hyxx.Sr_Year = CDate(mhy.Hyxx.Sr_Disp).Year
                    mhy.Hyxx.Sr_Month = CDate(mhy.Hyxx.Sr_Disp).Month
                    mhy.Hyxx.Sr_Day = CDate(mhy.Hyxx.Sr_Disp).Day
                End If
                mhy.Hyxx.Dh = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(dr("联系电话")))
                mhy.Hyxx.Sj = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(dr("手机")))
                mhy.Hyxx.Dz = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(dr("联系地址")))
                mhy.Hyxx.Email = ""
                mhy.Hyxx.Qq = ""
                mhy.Hyxx.Lb = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(dr("会员类别")))
                ' A null card password becomes an empty string; otherwise the stored text is
                ' passed through EDcode.
                If IsDBNull(dr("卡密码")) Then
                    mhy.Hyxx.Pass = ""
                Else
                    mhy.Hyxx.Pass = EDcode(CStr(dr("卡密码")))
                End If
                ' These flag columns give True only when the value is exactly 1; 0, 2 or a null
                ' mapped to another number all give False.
                mhy.Hyxx.Stop_Flag = IIf(OC_DbFiledVal_Ret_DecimalVal(dr("停用")) = 1, True, False)
                mhy.Hyxx.Noyh_Flag = IIf(OC_DbFiledVal_Ret_DecimalVal(dr("不使用折扣")) = 1, True, False)
                mhy.Hyxx.Knye = OC_DbFiledVal_Ret_DecimalVal(dr("卡内余额"))
                mhy.Hyxx.JE_LsWfQk = 0
                ' When overdraft is allowed (value 1) the limit is the 透支金额 amount; otherwise the
                ' Boolean False is assigned through IIf's Object result.
                mhy.Hyxx.JE_Allow_TzXf_Sx = IIf(OC_DbFiledVal_Ret_DecimalVal(dr("允许透支消费")) = 1, OC_DbFiledVal_Ret_DecimalVal(dr("透支金额")), False)
                mhy.Hyxx.Bz = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(dr("备注")))
                mhy.Hyxx.Creat_Rq = OC_DbFiledVal_Ret_DateVal(dr("建卡日期"))
                ' Xfcs_AlreadyUse is True only when the old consumption count is exactly 1, not
                ' for any count above it.
                mhy.Hyxx.Xfcs_AlreadyUse = IIf(OC_DbFiledVal_Ret_DecimalVal(dr("消费次数")) = 1, True, False)
                mhy.Hyxx.NewSale_Rq = OC_DbFiledVal_Ret_DateVal(dr("最新消费日期"))
                mhy.Hyxx.SaleTotalJe = OC_DbFiledVal_Ret_DecimalVal(dr("消费累计金额"))
                mhy.Hyxx.MaxJe = OC_DbFiledVal_Ret_DecimalVal(dr("最高消费金额"))
                ' Remaining points are earned minus used, e.g. 500 earned and 120 used gives 380.
                jfds = OC_DbFiledVal_Ret_DecimalVal(dr("积分点数")) - OC_DbFiledVal_Ret_DecimalVal(dr("已用积分点数"))
                mhy.Hyxx.Jfds = jfds
                mhy.Hyxx.Xfcs_Flag = IIf(OC_DbFiledVal_Ret_DecimalVal(dr("设有消费次数")) = 1, True, False)
                mhy.Hyxx.Xfcs = OC_DbFiledVal_Ret_IntegetVal(dr("允许消费次数"))
                mhy.Hyxx.Xfsj_Flag = IIf(OC_DbFiledVal_Ret_DecimalVal(dr("设有消费时间")) = 1, True, False)
                mhy.Hyxx.Xfsj_Start = OC_DbFiledVal_Ret_DateVal(dr("起始消费时间"))
                mhy.Hyxx.Xfsj_End = OC_DbFiledVal_Ret_DateVal(dr("终止消费时间"))
                ' Fields with no source column get fixed values: password check mode, not a WeChat
                ' member, and empty WeChat identifiers.
                mhy.Hyxx.Pass_Check_Mode = Class_hy.Hy_Pass_Check_Mode.Pass
                mhy.Hyxx.wxhy = "否"
                mhy.Hyxx.wxopenid = ""
                mhy.Hyxx.wxsession_key = ""
                mhy.Hyxx.fwh_openid = ""
                ' Each member is saved with the 旧版导入 tag.
                mhy.HY_Add("旧版导入")
            Loop

            ''导入会员类别
            CNmain.RunSql("delete * from 会员类别")
            sql = "select * from 会员类别   "
            If Not IsNothing(dr) Then dr.Close()
            olddb.RunSql(sql, dr)
            Do While dr.Read
                ' Each old category name is inserted with discount 1. Concatenating with "" turns
                ' a null name into an empty string, and single quotes are doubled for the SQL
                ' literal.
                CNmain.RunSql("insert into 会员类别 (类别名称,折扣) values ('" & Replace(dr("类别名称") & "", "'", "''") & "'," & 1 & ")")
            Loop

            IN_hy = True
        Catch ex As Exception
            MessageBox.Show("导入会员信息失败！" & vbCrLf & "请从网站 " & OCEAN_http_url & " 下载升级包，进行升级！" & vbCrLf & ex.Message)
            IN_hy = False
        Finally
            If Not IsNothing(dr) Then dr.Close()
        End Try
    End Function

    ''' <summary>
    ''' Fills 类别 in two passes: first the old 类别 rows, skipping duplicates, then each 进出货方式 name
    ''' under 项目 进货出货方式.
    ''' </summary>
    Private Function IN_LB(olddb As MyDB) As Boolean
        Dim dr As OleDbDataReader = Nothing
        Dim dr1 As OleDbDataReader = Nothing
        Dim i As Integer
        Dim receive_count As Integer = 0
        Try
            Dim mlb As New Class_hy
            Dim sql As String = ""
            CNmain.RunSql("delete * from 类别")
            olddb.RunSql("select count(*) as spnum from 类别 ", dr)
            dr.Read()
            Me.dr = dt.NewRow
            Me.dr("项目") = "导入类别"
            Me.dr("总数") = dr("spnum")
            Me.dr("进度") = 0
            dt.Rows.Add(Me.dr)
            Me.dgv.CurrentCell = Me.dgv.Rows(Me.dgv.Rows.Count - 1).Cells(0)
            receive_count = 0
            sql = "select * from 类别   "
            If Not IsNothing(dr) Then dr.Close()
            olddb.RunSql(sql, dr)
            Do While dr.Read
                receive_count += 1
                Me.dgv.Rows(Me.dgv.Rows.Count - 1).Cells("进度").Value = receive_count
                If receive_count / 50 = Int(receive_count / 50) Then System.Windows.Forms.Application.DoEvents()

                ' The lookup reader from the previous row is closed before dr1 is reused.
                If Not IsNothing(dr1) Then dr1.Close()
                ' Looks up the target table by 项目 and 类别. A source row whose pair is already
                ' present is skipped, so only the first row of a duplicate pair is kept, with its
                ' id as 顺序.
                CNmain.RunSql("select top 1 类别 from 类别 where 项目='" & Replace(dr("项目") & "", "'", "''") & "' and 类别='" & Replace(dr("类别") & "", "'", "''") & "'", dr1)
                If dr1.HasRows = False Then
                    ' 类别层次 and id are concatenated without quotes, so they must hold numeric text.
                    CNmain.RunSql("insert into 类别 (顺序,类别,类别层次,项目) values (" & dr("id") & ",'" & Replace(dr("类别") & "", "'", "''") & "'," & dr("类别层次") & ",'" & Replace(dr("项目") & "", "'", "''") & "')")
                End If
            Loop

            If Not IsNothing(dr) Then dr.Close()
            olddb.RunSql("select count(*) as spnum from 进出货方式 ", dr)
            dr.Read()
            Me.dr = dt.NewRow
            Me.dr("项目") = "导入进出货方式"
            Me.dr("总数") = dr("spnum")
            Me.dr("进度") = 0
            dt.Rows.Add(Me.dr)
            Me.dgv.CurrentCell = Me.dgv.Rows(Me.dgv.Rows.Count - 1).Cells(0)
            receive_count = 0
            sql = "select * from 进出货方式   "
            If Not IsNothing(dr) Then dr.Close()
            olddb.RunSql(sql, dr)
            i = 0
            Do While dr.Read
                receive_count += 1
                Me.dgv.Rows(Me.dgv.Rows.Count - 1).Cells("进度").Value = receive_count
                ' This loop yields to the UI on every row rather than every 50.
                System.Windows.Forms.Application.DoEvents()
                i = i + 1
                ' Each name is stored at level 1 with 顺序 counting 1, 2, 3… in read order.
                CNmain.RunSql("insert into 类别 (顺序,类别,类别层次,项目) values (" & "" & i & ",'" & Replace(dr("名称") & "", "'", "''") & "',1,'" & "进货出货方式" & "')")
            Loop

            IN_LB = True
        Catch ex As Exception
            MessageBox.Show("导入类别信息失败！" & vbCrLf & ex.Message)
            IN_LB = False
        Finally
            If Not IsNothing(dr) Then dr.Close()
            If Not IsNothing(dr1) Then dr1.Close()
        End Try
    End Function

    ''' <summary>
    ''' Copies each old 银行帐户 row into 结算方式, numbering 顺序 by read order and converting 金额 through the
    ''' decimal helper.
    ''' </summary>
    Private Function IN_jsfs(olddb As MyDB) As Boolean
        Dim dr As OleDbDataReader = Nothing
        Dim receive_count As Integer = 0
        Try
            Dim miml As New Class_hy
            Dim sql As String = ""
            CNmain.RunSql("delete * from 结算方式")
            olddb.RunSql("select count(*) as spnum from 银行帐户 ", dr)
            dr.Read()
            Me.dr = dt.NewRow
            Me.dr("项目") = "导入结算方式"
            Me.dr("总数") = dr("spnum")
            Me.dr("进度") = 0
            dt.Rows.Add(Me.dr)
            Me.dgv.CurrentCell = Me.dgv.Rows(Me.dgv.Rows.Count - 1).Cells(0)

            sql = "select * from 银行帐户   "
            If Not IsNothing(dr) Then dr.Close()
            olddb.RunSql(sql, dr)

            Do While dr.Read
                receive_count += 1
                Me.dgv.Rows(Me.dgv.Rows.Count - 1).Cells("进度").Value = receive_count
                System.Windows.Forms.Application.DoEvents()
                ' The 金额 value is concatenated unquoted, so it enters the SQL as its decimal text.
                CNmain.RunSql("insert into 结算方式 (顺序,名称,金额) values (" & "" & receive_count & ",'" & Replace(dr("名称") & "", "'", "''") & "'," & OC_DbFiledVal_Ret_DecimalVal(dr("金额")) & ")")
            Loop

            IN_jsfs = True
        Catch ex As Exception
            MessageBox.Show("导入结算方式失败！" & vbCrLf & ex.Message)
            IN_jsfs = False
        Finally
            If Not IsNothing(dr) Then dr.Close()
        End Try
    End Function

    ''' <summary>
    ''' Copies warehouses tagged with the current store name, then replaces 默认机器信息 with one row that
    ''' sets the first warehouse as the default for all four uses.
    ''' </summary>
    Private Function IN_ck(olddb As MyDB) As Boolean

        Dim dr As OleDbDataReader = Nothing
        Dim receive_count As Integer = 0
        Try
            Dim mck As New Class_hy
            Dim sql As String = ""
            CNmain.RunSql("delete * from 仓库信息")
            olddb.RunSql("select count(*) as spnum from 仓库信息 ", dr)
            dr.Read()
            Me.dr = dt.NewRow
            Me.dr("项目") = "导入仓库"
            Me.dr("总数") = dr("spnum")
            Me.dr("进度") = 0
            dt.Rows.Add(Me.dr)
            Me.dgv.CurrentCell = Me.dgv.Rows(Me.dgv.Rows.Count - 1).Cells(0)
            sql = "select * from 仓库信息   "
            If Not IsNothing(dr) Then dr.Close()
            olddb.RunSql(sql, dr)

            Do While dr.Read
                receive_count += 1
                Me.dgv.Rows(Me.dgv.Rows.Count - 1).Cells("进度").Value = receive_count
                System.Windows.Forms.Application.DoEvents()
                ' Only the first source warehouse sets the retail, wholesale, purchase and rental
                ' defaults. With no source rows, those globals keep their earlier values and are
                ' still written below.
                If receive_count = 1 Then
                    OC_Curr_CK_Default_LS = dr("仓库")
                    OC_Curr_CK_Default_PF = dr("仓库")
                    OC_Curr_CK_Default_JH = dr("仓库")
                    OC_Curr_CK_Default_ZJ = dr("仓库")
                End If
                ' 顺序 takes the old id, and every warehouse is assigned to OC_Curr_StoreName.
                CNmain.RunSql("insert into 仓库信息 (顺序,名称,门店名称) values (" & dr("id") & ",'" & Replace(dr("仓库") & "", "'", "''") & "','" & Replace(OC_Curr_StoreName, "'", "''") & "')")
            Loop

            ' Clears the table so the insert below leaves exactly one row, for OC_Curr_jqbh.
            CNmain.RunSql("delete * from 默认机器信息")
            CNmain.RunSql("insert into 默认机器信息 (机器编号,门店名称,零售仓库,批发仓库,进货仓库,租借仓库) values ('" & Replace(OC_Curr_jqbh, "'", "''") & "','" & Replace(OC_Curr_StoreName, "'", "''") & "' ,'" _
                          & Replace(OC_Curr_CK_Default_LS, "'", "''") & "','" _
                          & Replace(OC_Curr_CK_Default_PF, "'", "''") & "','" _
                          & Replace(OC_Curr_CK_Default_JH, "'", "''") & "','" _
                          & Replace(OC_Curr_CK_Default_ZJ, "'", "''") & "')")

            IN_ck = True
        Catch ex As Exception
            MessageBox.Show("导入仓库信息失败！" & vbCrLf & ex.Message)
            IN_ck = False
        Finally
            If Not IsNothing(dr) Then dr.Close()
        End Try
    End Function
End Class
