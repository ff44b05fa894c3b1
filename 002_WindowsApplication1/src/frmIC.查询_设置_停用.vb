' Searches and lists IC cards, keeps the card-reader settings, and stops or restores selected
' cards. On load, the combo boxes get fixed choices and then the saved global values. Save_Para
' writes the controls back to those globals and persists them through Write_sysinfo. Find_sp
' builds a SELECT from the filter controls and hands the reader to CLass_Dgv, which fills Dt,
' appends a total row and binds DGV. The stop and restore buttons update each selected row by 卡号
' and then call Find_sp to refresh the list.
Option Compare Text

Imports System.Data.OleDb
Imports System.Runtime.InteropServices.Marshal
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports Microsoft.VisualBasic                      '引入VB中的命名空间
Imports Microsoft.VisualBasic.DateInterval
Imports Microsoft.VisualBasic.CallType
Imports WindowsApplication1.MyProg.Mdl_公共子程序

Partial Public Class frmIC
    Inherits System.Windows.Forms.Form

#Region "生命周期"


#End Region

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Sorting is delegated to CLass_Dgv, which receives only the clicked column index.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub frmIC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.cmbreadertype.Items.Clear()
        Me.cmbreadertype.Items.Add("明华urf_r330")
        Me.cmbreadertype.SelectedIndex = 0

        Me.cmbcardtype.Items.Clear()
        Me.cmbcardtype.Items.Add("M1")
        Me.cmbcardtype.SelectedIndex = 0

        Me.comboPort.Items.Add("0")
        Me.comboPort.Items.Add("1")
        Me.comboPort.Items.Add("2")
        Me.comboPort.Items.Add("3")
        Me.comboPort.Items.Add("4")
        Me.comboPort.Items.Add("5")
        Me.comboPort.Items.Add("6")
        ' These lists are defaults; index 4 (115200) stays selected until the saved values are
        ' applied below.
        Me.comboPort.SelectedIndex = 0

        Me.comboBaud.Items.Add("9600")
        Me.comboBaud.Items.Add("19200")
        Me.comboBaud.Items.Add("38400")
        Me.comboBaud.Items.Add("57600")
        Me.comboBaud.Items.Add("115200")
        Me.comboBaud.SelectedIndex = 4

        Me.cmbreadertype.Text = Mdl_全局变量.LOA_Str_IC_ReaderType
        Me.cmbcardtype.Text = Mdl_全局变量.LOA_Str_IC_CardType
        Me.comboPort.Text = Mdl_全局变量.LOA_Int_IC_PortNO.ToString
        Me.comboBaud.Text = Mdl_全局变量.LOA_Int_IC_Baud.ToString
        Me.nudickhleng.Value = Mdl_全局变量.LOA_Int_IC_KH_Leng

        Me.cmbfind_stop.Items.Clear()
        Me.cmbfind_stop.Items.Add("所有")
        Me.cmbfind_stop.Items.Add("停用")
        Me.cmbfind_stop.Items.Add("正常")
        ' With "正常" as the default, the first search lists only cards that are not stopped.
        Me.cmbfind_stop.Text = "正常"
        Fill_StoreName(Me.cmbfind_storename, True, False, False)

        ' The issue and top-up settlement lists get the same ICcz filling followed by the same
        ' Cmb_Del_ICcard pass.
        Fill_JSFS(Me.cmbfk_jsfs, Mdl_全局变量.YwDj_Type.ICcz, False)
        Cmb_Del_ICcard(Me.cmbfk_jsfs)

        Fill_JSFS(Me.cmbcz_jsfs, Mdl_全局变量.YwDj_Type.ICcz, False)
        Cmb_Del_ICcard(Me.cmbcz_jsfs)
    End Sub

    Private Sub Btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnsave.Click
        If Save_Para() Then
            MessageBox.Show("保存完成！")
        End If
    End Sub


#Region "函数"
    ''' <summary>
    ''' CInt throws on non-numeric combo text. The Catch then shows the error and returns False, so
    ''' no completion message appears; the reader and card types assigned before the failure stay
    ''' changed, and Write_sysinfo is not called.
    ''' </summary>
    Private Function Save_Para() As Boolean
        Try
            Mdl_全局变量.LOA_Str_IC_ReaderType = Me.cmbreadertype.Text
            Mdl_全局变量.LOA_Str_IC_CardType = Me.cmbcardtype.Text

            Mdl_全局变量.LOA_Int_IC_Baud = CInt(Me.comboBaud.Text)
            Mdl_全局变量.LOA_Int_IC_PortNO = CInt(Me.comboPort.Text)
            Mdl_全局变量.LOA_Int_IC_KH_Leng = Convert.ToInt32(Me.nudickhleng.Value)

            Call Write_sysinfo()

            Return True
        Catch ex As Exception
            MessageBox.Show("保存参数失败！" + vbCrLf + ex.Message)
            Return False
        End Try

    End Function

    Private Sub Btnstop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnstop.Click
        If MsgBox("您确认要停用这些选中的卡吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim selectflag As Boolean = False
        Dim delRow As String() = {}
        Dim deletcolumns As Integer = -1


        Me.Cursor = Cursors.WaitCursor
        ' Only selected rows are updated, each by its 卡号 with quotes doubled; selectflag records
        ' whether any row was selected, and only then is the list refreshed.
        For itm As Integer = Me.DGV.Rows.Count - 1 To 0 Step -1
            If Me.DGV.Rows(itm).Selected = True Then
                CNmain.RunSql("update IC卡 set 停用 = true where 卡号='" & Replace(Me.DGV.Rows(itm).Cells("卡号").Value.ToString, "'", "''") & "'")
                selectflag = True
            End If
        Next

        If selectflag = False Then
            Me.Cursor = Cursors.Default
            MsgBox("您还没有选中IC卡，请点击表格进行选择")
        Else
            Me.Cursor = Cursors.Default
            MsgBox("停用操作完成！", vbInformation)
            Find_sp()
        End If

    End Sub

    Private Sub Btnnostop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNoStop.Click
        If MsgBox("您确认要取消停用这些选中的卡吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim selectflag As Boolean = False
        Dim delRow As String() = {}
        Dim deletcolumns As Integer = -1


        Me.Cursor = Cursors.WaitCursor
        For itm As Integer = Me.DGV.Rows.Count - 1 To 0 Step -1
            If Me.DGV.Rows(itm).Selected = True Then
                ' Works like the stop loop, setting 停用 back to false for each selected row.
                CNmain.RunSql("update IC卡 set 停用 =  false where 卡号='" & Replace(Me.DGV.Rows(itm).Cells("卡号").Value.ToString, "'", "''") & "'")
                selectflag = True
            End If
        Next

        If selectflag = False Then
            Me.Cursor = Cursors.Default
            MsgBox("您还没有选中IC卡，请点击表格进行选择")
        Else
            Me.Cursor = Cursors.Default
            MsgBox("取消停用操作完成！", vbInformation)
            Find_sp()
        End If

    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' The key Me.Name & "." & DGV.Name is the same one Find_sp gives CLass_Dgv as
        ' T_table_Name.
        Dim frm As New frmprndgv(Me.DGV, Me.Name & "." & Me.DGV.Name, "IC卡清单", "")
        If frm Is Nothing OrElse frm.IsDisposed Then
        Else

            frm.ShowDialog()
            frm.Dispose()
        End If
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim frm1 As frmDgvMenu
        frm1 = New frmDgvMenu(Me, Me.DGV, "", Nothing, Nothing)

        ' The column menu opens at the mouse position.
        frm1.Left = Control.MousePosition.X
        frm1.Top = Control.MousePosition.Y

        frm1.ShowDialog()
        frm1.Dispose()
    End Sub

    Private Sub BtnFind_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub

    Sub Find_sp()
        Dim SQLselect As String = ""
        Dim strWhere As String = ""
        Dim hjcols As String() = {"金额"}
        Dim strSumTextCol As String = "卡号"

        Dim dr As OleDbDataReader = Nothing
        Dim reChar As String = ""

        Me.Cursor = Cursors.WaitCursor
        Try
            SQLselect = "select 卡号,姓名,金额,停用,发卡日期,门店名称 as 发卡门店,机器编号 as 发卡机器,最新消费日期,备注,卡序号 from IC卡"

            ' Each condition starts with " and ", so Substring(4) later removes " and" from the
            ' first one: " and 卡号='A1'" becomes " 卡号='A1'".
            If txtfind_kh.Text <> "" Then
                strWhere = strWhere & " and 卡号='" & Replace(txtfind_kh.Text, "'", "''") & "'"
            End If
            If txtfind_xm.Text <> "" Then
                strWhere = strWhere & " and 姓名='" & Replace(txtfind_xm.Text, "'", "''") & "'"
            End If

            If Me.cmbfind_storename.Text <> "" And Me.cmbfind_storename.Text <> "所有门店" Then
                strWhere += " and 门店名称='" & Replace(Me.cmbfind_storename.Text, "'", "''") & "'"
            End If

            If Me.chkwxf_out_day.Checked Then
                ' The cutoff is midnight N days ago. With N = 30, this selects cards whose last
                ' consumption is at or before 00:00:00 on the date 30 days back, compared as a
                ' quoted text value.
                strWhere += " and [最新消费日期] <='" + Now.AddDays(CDbl(Me.NUDwxf_out_day.Value * -1)).ToString(Mdl_全局变量.OC_format_Date) + " 00:00:00" + "'"
            End If

            If Me.chkcreat_rq.Checked Then
                ' BETWEEN includes both bounds, and each bound carries the full date and time from
                ' its picker.
                strWhere += " and [发卡日期] between ###" + Me.DTPcreat_rq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) + "### and ###" + Me.DTPcreat_rq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) + "###"
            End If

            If Me.chkfind_je.Checked Then
                ' Both amount bounds are inclusive and are written into the SQL unquoted.
                strWhere += " and [金额]>=" & Me.nudfind_je1.Value & " and [金额] <=" & Me.nudfind_je2.Value
            End If

            ' "所有" adds no condition, so it lists both stopped and active cards.
            If Me.cmbfind_stop.Text = "停用" Then
                strWhere &= " and 停用=true"

            ElseIf Me.cmbfind_stop.Text = "正常" Then
                strWhere &= " and 停用=false"
            End If

            If strWhere <> "" Then
                SQLselect = SQLselect & " where " & strWhere.Substring(4, strWhere.Length - 4)
            End If
            SQLselect &= " order by 卡号 "

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            CNmain.RunSql(SQLselect.ToString, dr)

            ' Each search gets a new DataTable, shared through the form's Dt and CLass_Dgv. The
            ' total row sums 金额 and puts its label in the 卡号 column.
            Dt = New DataTable

            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = dr
            CLass_Dgv.T_Dgv = Me.DGV

            CLass_Dgv.T_Sumcol_Text = strSumTextCol
            CLass_Dgv.T_Sumcol_hjcols = hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True

            CLass_Dgv.T_table_Name = Me.Name & "." & Me.DGV.Name

            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")

            CLass_Dgv.OC_Dt_To_Dgv()
        Catch ex As Exception
            MsgBox("查找IC卡出错！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed even when the search fails, and the prompt shown before the
            ' query is closed here as well.
            If Not IsNothing(dr) Then
                dr.Close()
            End If
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
#End Region

End Class
