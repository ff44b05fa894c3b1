Option Compare Text
Imports System.Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序

''' <summary>
''' One list of names kept in [类别] under 项目 = the info type (商品单位, 信用等级, 经营范围, 货款结算方式,
''' 发货方式, 业务单据的备注, 进货出货方式, 物流公司 ...), edited in the grid like the publisher list.
''' Set_Select_Mode turns it into a picker whose OK hands back the name in the current row.
''' </summary>
Public Class Frminfo
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    Private SqlStr As New StringBuilder()
    Private Dt As New DataTable
    Private Item_Type As String
    ''' <summary>
    ''' Setting this property is what loads the grid, so it must be set before the form is shown,
    ''' and before Set_Select_Mode, because loading makes the grid editable again.
    ''' </summary>
    Property Set_Item_Type() As String
        Get
            Return Item_Type
        End Get
        Set(ByVal Value As String)
            Item_Type = Value
            Me.Text = Item_Type
            Me.LBmain.Text = Item_Type

            ' The goods' own lists need the goods-information permission to be saved, as the
            ' publisher list does.
            If Item_Type.StartsWith("商品") Then
                If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("管理商品辅助信息", False, "") = False Then
                    Me.BtnSave.Enabled = False
                End If
            End If

            Load_info_dgv()
        End Set
    End Property

    Private Sub Load_info_dgv()
        Dim Obj_sdr As OleDb.OleDbDataReader = Nothing
        Try
            SqlStr = New StringBuilder
            SqlStr.Append("select [类别] as [名称] from [类别] where [项目]='").Append(Item_Type.Replace("'", "''")).Append("' order by [顺序] ")
            CNmain.RunSql(SqlStr.ToString, Obj_sdr)

            Dt = New DataTable

            CLass_Dgv.T_Add_NO = False
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = Obj_sdr
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_Sumcol_hjcols = {}
            CLass_Dgv.T_Sumcol_Text = ""
            CLass_Dgv.OC_SQLreader_fill_DT()

            ' The grid does not let users add rows, so 50 blank rows are the entry space; blank
            ' rows are skipped on save.
            For i As Integer = 1 To 50
                Dt.Rows.Add()("名称") = ""
            Next
            CLass_Dgv.OC_Dt_To_Dgv()
            DGV.ReadOnly = False

            DGV.Columns(0).Width = 250

        Catch ex As Exception
            MsgBox("读取" & Item_Type & "出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(Obj_sdr) Then
                Obj_sdr.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Select mode hides saving and makes the grid read-only; 选取 takes the current row and 编辑
    ''' opens the list for editing.
    ''' </summary>
    Public Sub Set_Select_Mode()
        BtnSave.Visible = False
        Lb.Visible = False
        Btnselect.Visible = True
        btnedit.Visible = True
        DGV.ReadOnly = True
    End Sub

    ''' <summary>
    ''' The name in the current row, "" when there is none or the row is one of the blank rows.
    ''' </summary>
    Public Function get_select_val() As String
        If DGV.CurrentRow Is Nothing Then Return ""
        Return DGV.CurrentRow.Cells("名称").Value.ToString
    End Function

    Private Sub Btnselect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnselect.Click
        If get_select_val() <> "" Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        If Btnselect.Visible And e.RowIndex >= 0 Then Btnselect_Click(sender, e)
    End Sub

    Private Sub btnedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnedit.Click
        Set_info(Item_Type)
        ' Assigning the property again reloads the grid with what was saved; the reload makes it
        ' editable, so it is set back to read-only.
        Set_Item_Type = Item_Type
        DGV.ReadOnly = True
    End Sub

    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim f As New frmprndgv(DGV, Me.Name & "." & DGV.Name, Item_Type, "")
        If f Is Nothing OrElse f.IsDisposed Then Exit Sub

        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub DGV_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        If DGV.ReadOnly Then Exit Sub
        If DGV.Columns(e.ColumnIndex).Name = "名称" Then
            DGV.CurrentCell.Value = OC_Str_Rules(e.FormattedValue.ToString)
        End If
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If Not Check_DGv_RepeatVal() Then
            Exit Sub
        End If
        _Save()
    End Sub
    ''' <summary>
    ''' The first repeated name stops the save; empty cells are the unused rows and never count.
    ''' </summary>
    Private Function Check_DGv_RepeatVal() As Boolean
        Dim SearchValue As String = ""
        For i As Integer = 0 To DGV.Rows.Count - 1
            SearchValue = DGV.Rows(i).Cells("名称").Value.ToString
            If SearchValue = "" Then Continue For

            If Is_Exist_Dgv_Have_Val(DGV, "名称", SearchValue, i) Then
                MsgBox("名称:" & SearchValue & " 重复了！")
                Return False
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' The whole list of this 项目 is deleted and written again in grid order inside one
    ''' transaction, so a failure keeps the old list. The grid is reloaded either way.
    ''' </summary>
    Private Function _Save() As Boolean
        Dim Xmc As String
        Me.Cursor = Cursors.WaitCursor
        CNmain.BeginTransaction()
        Try
            CNmain.RunSql("delete * from [类别] where [项目]='" & Item_Type.Replace("'", "''") & "'")

            For i As Integer = 0 To DGV.Rows.Count - 1
                Xmc = DGV.Rows(i).Cells("名称").Value.ToString
                If Xmc = "" Then Continue For
                SqlStr = New StringBuilder
                SqlStr.Append("insert into [类别] (顺序,类别,类别层次,项目) values (").Append(i + 1).Append(",'").Append(Xmc.Replace("'", "''")).Append("',1,'").Append(Item_Type.Replace("'", "''")).Append("')")
                CNmain.RunSql(SqlStr.ToString)
            Next
            CNmain.Commit()
            MsgBox("信息已保存！")
            SysVal_read(Item_Type)
            Return True
        Catch ex As Exception
            CNmain.Rollback()
            MsgBox("保存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            Load_info_dgv()
        End Try
    End Function

End Class
