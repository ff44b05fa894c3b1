' Shows the rows of [门店信息] in an editable grid and writes the edits back to the database in one
' transaction. Load_Store_dgv reads each store's name twice, keeping a hidden copy in 原名称, and
' adds 20 blank rows for new stores. When saving, Check_DGv_RepeatVal runs first, then _Save
' compares 原名称 with 名称 on each row to decide whether to delete, insert or rename, and it renumbers
' 顺序 from the grid order. Every path through _Save ends by reloading the grid. Option Compare Text
' makes the string comparisons = and <> in this file ignore case.
Option Compare Text

Imports System
Imports System.Collections.Generic
Imports System.Drawing.Printing
Imports System.Text
Imports System.Data.OleDb
Imports System.Windows.Forms.DataVisualization.Charting
Imports WindowsApplication1.MyDataGridPrint
Imports WindowsApplication1.MyProg.Mdl_打印详细信息设置
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Imports D2
Imports WindowsApplication1.Mdl_表体通用

Public Class FrmStoreInfo

    ''' <summary>
    ''' Shared grid-fill helper; Load_Store_dgv sets its properties again on every reload.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Replaced with a new builder before each statement, so no earlier SQL is carried over.
    ''' </summary>
    Dim SqlStr As New System.Text.StringBuilder '-- 查询语句字符串
    Dim Dt As New DataTable

    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me) '--设置窗体标题栏图表为公司图表

        ' If the 管理门店信息 permission check fails, the constructor calls Close and returns.
        If Not OC_Check_Ygqx("管理门店信息", True, "") Then
            Close()
            Exit Sub
        End If
    End Sub

    Private Sub my_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Load_Store_dgv()
    End Sub

    Private Sub Load_Store_dgv()
        Dim SQLreader As OleDb.OleDbDataReader = Nothing

        Try

            SqlStr = New System.Text.StringBuilder
            ' 名称 is selected twice: 原名称 keeps the name as loaded and 名称 is the editable copy, and
            ' _Save compares the two to classify each row.
            SqlStr.Append("select [名称] as [原名称],[名称],[编号] from [门店信息]  ")
            SqlStr.Append(" order by [顺序] ")
            ' The reader passed to RunSql is read by OC_SQLreader_fill_DT and closed in Finally,
            ' on success and on failure alike.
            CNmain.RunSql(SqlStr.ToString(), SQLreader)

            Dt = New DataTable
            CLass_Dgv.T_Add_NO = False
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader
            CLass_Dgv.T_RowHeadersVisible = False


            CLass_Dgv.T_Sumcol_hjcols = {} '用于在后面整列求和的列名数组
            CLass_Dgv.T_Sumcol_Text = ""

            CLass_Dgv.OC_SQLreader_fill_DT()
            Dim NewRow_DT As DataRow
            ' Blank rows set only 名称 and 编号, so 原名称 reads as empty and _Save treats a name typed
            ' there as a new store.
            For I As Integer = 1 To 20
                NewRow_DT = Dt.Rows.Add()
                NewRow_DT("名称") = ""
                NewRow_DT("编号") = ""
            Next

            CLass_Dgv.OC_Dt_To_Dgv()

            ' Hidden so the loaded name cannot be edited and stays the key for update and delete.
            DGV.Columns("原名称").Visible = False
            DGV.ReadOnly = False

            DGV.Columns("名称").Width = 250
            DGV.Columns("编号").Width = 150


        Catch ex As Exception
            MsgBox("读取门店信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally
            If Not IsNothing(SQLreader) Then
                SQLreader.Close() '--用完后必须关闭
            End If
        End Try

    End Sub

    Private Sub Btnclose_Click(sender As System.Object, e As System.EventArgs) Handles Btnclose.Click
        ' Setting DialogResult to Cancel closes the form when it is shown as a dialog.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub BtnPrn_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrn.Click
        ' The second argument, form name plus grid name, is the key passed to the print dialog.
        Dim FrmPrndgv As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "门店信息", "")

        If FrmPrndgv Is Nothing OrElse FrmPrndgv.IsDisposed Then
            Exit Sub
        End If

        FrmPrndgv.ShowDialog()
        FrmPrndgv.Dispose()

    End Sub


    Private Sub DGV_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating

        Dim ColName As String = DGV.Columns(e.ColumnIndex).Name.ToString
        Select Case ColName
            Case "名称", "编号"
                ' The adjusted text goes to the editor while editing, since the commit takes the editor's text.
                If DGV.IsCurrentCellInEditMode AndAlso DGV.EditingControl IsNot Nothing Then
                    DGV.EditingControl.Text = OC_Str_Rules(e.FormattedValue.ToString())
                Else
                    DGV.CurrentCell.Value = OC_Str_Rules(e.FormattedValue.ToString()) '检验是否有中英文逗号，隔开的逗号 ， ,
                End If
        End Select


    End Sub

    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click
        ' Duplicates are checked before _Save, so a duplicate stops the save before the
        ' transaction opens; True makes _Save show its confirmation.
        If Not Check_DGv_RepeatVal() Then Exit Sub
        If Not _Save(True) Then Exit Sub
    End Sub


    ''' <summary>
    ''' Checks every non-empty 名称 value first, then every 编号 value, with Is_Exist_Dgv_Have_Val and
    ''' the row index; the first duplicate found shows a message and returns False. Two rows both
    ''' named A stop it at 名称.
    ''' </summary>
    Private Function Check_DGv_RepeatVal() As Boolean

        Dim CheckColName As String = "名称"
        Dim StrV As String = ""


        For J As Integer = 0 To DGV.Rows.Count - 1
            StrV = DGV.Rows(J).Cells(CheckColName).Value.ToString()
            If StrV = "" Then Continue For
            If Is_Exist_Dgv_Have_Val(DGV, CheckColName, StrV, J) Then
                MsgBox(StrV & " 的名称重复了！")
                Return False
            End If
        Next


        CheckColName = "编号"
        For J As Integer = 0 To DGV.Rows.Count - 1
            StrV = DGV.Rows(J).Cells(CheckColName).Value.ToString()
            If StrV = "" Then Continue For
            If Is_Exist_Dgv_Have_Val(DGV, CheckColName, StrV, J) Then
                MsgBox(StrV & " 的编号重复了！")
                Return False
            End If
        Next


        Return True
    End Function

    Private Function _Save(ByVal Prompt_Falg As Boolean) As Boolean
        Dim Bh As String, Mc As String, OldMc As String
        Dim PendingSql As New List(Of String)
        Dim SQLreader As OleDb.OleDbDataReader = Nothing

        Me.Cursor = Cursors.WaitCursor
        ' The transaction starts before Try, so the Catch can roll back every statement of this
        ' save, the placeholder renames included.
        CNmain.BeginTransaction()

        Try
            SqlStr = New System.Text.StringBuilder
            ' Marks every store as not yet processed. Update and delete below match only 顺序=-1, so
            ' a row already rewritten in this pass is never matched again. Grid row 2 ends with
            ' 顺序=2.
            SqlStr.Append("update  [门店信息] set [顺序]=-1")
            CNmain.RunSql(SqlStr.ToString())

            For I As Integer = 0 To DGV.Rows.Count - 1
                OldMc = DGV.Rows(I).Cells("原名称").Value.ToString()
                Mc = DGV.Rows(I).Cells("名称").Value.ToString()
                Bh = DGV.Rows(I).Cells("编号").Value.ToString()

                ' Old name with blank new name means delete; blank old with a new name means
                ' insert; both filled means update. A row where both are blank is skipped.
                If OldMc <> "" And Mc = "" Then
                    '--删除门店
                    If Not IsNothing(SQLreader) Then SQLreader.Close()
                    SqlStr = New System.Text.StringBuilder
                    ' The 顺序=-1 filter matters when another row was already renamed to this name.
                    ' If row 0 renames A to B and row 3 clears B, only the original B, still at
                    ' -1, is deleted.
                    SqlStr.Append("delete * from [门店信息] where [名称]='").Append(SqlText(OldMc)).Append("' and [顺序]=-1")
                    CNmain.RunSql(SqlStr.ToString())
                    SqlStr = New System.Text.StringBuilder
                    SqlStr.Append("delete * from [分店价格表] where [门店名称]='").Append(SqlText(OldMc)).Append("'")
                    CNmain.RunSql(SqlStr.ToString())
                ElseIf OldMc = "" And Mc <> "" Then
                    '--新增门店
                    SqlStr = New System.Text.StringBuilder
                    ' Name and code are stored uppercased, and 顺序 takes the grid index I.
                    SqlStr.Append("insert into [门店信息] (顺序,名称,编号) values (").Append(I).Append(",'").Append(SqlText(Mc.ToUpper())).Append("','").Append(SqlText(Bh.ToUpper())).Append("')")
                    CNmain.RunSql(SqlStr.ToString())
                    SqlStr = New System.Text.StringBuilder
                    ' Adds a price row for the new store for each bkid in bookinfo, with both
                    ' discounts at 1, 有效 false and an empty 货架号.
                    SqlStr.Append("insert into 分店价格表 select bkid,'" & SqlText(Mc.ToUpper()) & "' as 门店名称,1 as 零售折扣,false as 有效,'' as 货架号,1 as 会员折扣 from bookinfo")
                    CNmain.RunSql(SqlStr.ToString())
                ElseIf OldMc <> "" And Mc <> "" Then
                    '--修改门店
                    SqlStr = New System.Text.StringBuilder
                    ' Matched by the old name and 顺序=-1, like the delete.
                    SqlStr.Append("update [门店信息] set [名称]='").Append(SqlText(Mc.ToUpper())).Append("',[编号]='").Append(SqlText(Bh.ToUpper())).Append("',[顺序]=").Append(I).Append(" where [名称]='").Append(SqlText(OldMc)).Append("' and [顺序]=-1")
                    CNmain.RunSql(SqlStr.ToString())

                    ' A change in case only, such as abc to ABC, needs no rename in the related
                    ' tables.
                    If OldMc.ToUpper() = Mc.ToUpper() Then Continue For

                    ' Slot 0 is unused. The list fills slots 1 to 27, which the loop below walks.
                    Dim TableNames(100) As String
                    Dim TableCount As Integer = 0
                    TableCount += 1 : TableNames(TableCount) = "报损待审核单"
                    TableCount += 1 : TableNames(TableCount) = "报损单"
                    TableCount += 1 : TableNames(TableCount) = "报溢待审核单"
                    TableCount += 1 : TableNames(TableCount) = "报溢单"
                    TableCount += 1 : TableNames(TableCount) = "出入金记录"
                    TableCount += 1 : TableNames(TableCount) = "单据操作历史"
                    TableCount += 1 : TableNames(TableCount) = "费用支出"
                    TableCount += 1 : TableNames(TableCount) = "分店价格表"
                    TableCount += 1 : TableNames(TableCount) = "会员充值记录表"
                    TableCount += 1 : TableNames(TableCount) = "进货待审核单总表"
                    TableCount += 1 : TableNames(TableCount) = "进货总表"
                    TableCount += 1 : TableNames(TableCount) = "库存动态表"
                    TableCount += 1 : TableNames(TableCount) = "聊天记录"
                    TableCount += 1 : TableNames(TableCount) = "零售总表"
                    TableCount += 1 : TableNames(TableCount) = "盘点待审核单"
                    TableCount += 1 : TableNames(TableCount) = "盘点单"
                    TableCount += 1 : TableNames(TableCount) = "批发待审核单总表"
                    TableCount += 1 : TableNames(TableCount) = "其它收入"
                    TableCount += 1 : TableNames(TableCount) = "收款单"
                    TableCount += 1 : TableNames(TableCount) = "调拨待审核单"
                    TableCount += 1 : TableNames(TableCount) = "调拨单"
                    TableCount += 1 : TableNames(TableCount) = "系统日志"
                    TableCount += 1 : TableNames(TableCount) = "转仓单"
                    TableCount += 1 : TableNames(TableCount) = "转仓待审核单"
                    TableCount += 1 : TableNames(TableCount) = "默认机器信息"
                    TableCount += 1 : TableNames(TableCount) = "会员积分表"
                    TableCount += 1 : TableNames(TableCount) = "仓库信息"

                    ' Related records first move to a per-row placeholder name; the new names are
                    ' set after all rows are processed, so swapped or chained names stay apart.
                    Dim TempMc As String = ChrW(1) & I.ToString()
                    ' In each listed table, records of the old store move to the placeholder now;
                    ' the statement moving them to the new name is queued in PendingSql.
                    For J As Integer = 1 To TableCount
                        SqlStr = New System.Text.StringBuilder
                        SqlStr.Append("update [").Append(TableNames(J)).Append("] set [门店名称]='").Append(SqlText(TempMc)).Append("' where [门店名称]='").Append(SqlText(OldMc)).Append("'")
                        CNmain.RunSql(SqlStr.ToString())
                        PendingSql.Add("update [" & TableNames(J) & "] set [门店名称]='" & SqlText(Mc) & "' where [门店名称]='" & SqlText(TempMc) & "'")
                    Next

                    SqlStr = New System.Text.StringBuilder
                    ' Only an 活动范围 equal to exactly :OldName: is moved, for example :A:. A value
                    ' listing several stores does not match.
                    SqlStr.Append("update [").Append("零售活动").Append("] set [活动范围]=':").Append(SqlText(TempMc)).Append(":' where [活动范围]=':").Append(SqlText(OldMc)).Append(":'")
                    CNmain.RunSql(SqlStr.ToString())
                    PendingSql.Add("update [零售活动] set [活动范围]=':" & SqlText(Mc) & ":' where [活动范围]=':" & SqlText(TempMc) & ":'")

                    SqlStr = New System.Text.StringBuilder
                    ' Same rule for the 促销门店 setting: its 值 matches only when it is exactly
                    ' :OldName:.
                    SqlStr.Append("update [").Append("新系统设置").Append("] set [值]=':").Append(SqlText(TempMc)).Append(":' where [参数名]='促销门店' and 值=':").Append(SqlText(OldMc)).Append(":'")
                    CNmain.RunSql(SqlStr.ToString())
                    PendingSql.Add("update [新系统设置] set [值]=':" & SqlText(Mc) & ":' where [参数名]='促销门店' and 值=':" & SqlText(TempMc) & ":'")
                End If
            Next

            ' Runs after all rows, inside the same transaction. If A and B swap names, A's records
            ' go to ChrW(1)&"0", B's to ChrW(1)&"1", and only then become B and A.
            For Each PSql As String In PendingSql
                CNmain.RunSql(PSql)
            Next

            CNmain.Commit()
            If Prompt_Falg Then MsgBox("信息已保存！")
            ' These run only after a successful commit.
            SysVal_read("门店名称")
            Read_Jqbh_Default_Info()
            Return True

        Catch ex As Exception
            ' Rolling back also undoes the placeholder names, so none of them stays in the tables.
            CNmain.Rollback()
            MsgBox("保存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(SQLreader) Then SQLreader.Close()
            Me.Cursor = Cursors.Default
            ' Reloads after success and failure alike; after a failure the grid shows the database
            ' again and the unsaved edits are dropped.
            Load_Store_dgv()
        End Try

    End Function

    ''' <summary>
    ''' Doubles single quotes for SQL string literals, so O'Neil becomes O''Neil; Nothing gives an
    ''' empty string.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        If Value Is Nothing Then Return ""
        Return Value.Replace("'", "''")
    End Function

End Class
