' Provides a grid editor for the publisher table 出版社信息, where each row has a code (编号) and a name
' (名称). Setting Set_Item_Type is the entry point: it sets the titles, checks permissions, and
' loads the grid. Saving first checks both columns for duplicates. It then replaces the whole
' table inside one transaction, refreshes system values and reloads the grid. Option Compare Text
' makes the string comparisons here, such as the Select Case tests, ignore case.
Option Compare Text
Imports System.Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg.Mdl_公共子程序

Public Class Frmcbs
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    Private SqlStr As New StringBuilder()
    Private Dt As New DataTable
    Private Item_Type As String
    ''' <summary>
    ''' The setter drives the form's setup. Only the value "商品出版社" triggers the permission check, so
    ''' any other value keeps saving enabled; the load always reads 出版社信息 whatever the value.
    ''' </summary>
    Property Set_Item_Type() As String
        Get
            Return Item_Type
        End Get
        Set(ByVal Value As String)
            Item_Type = Value
            Me.Text = Item_Type
            Me.LBmain.Text = Item_Type

            Select Case Item_Type
                Case "商品出版社"
                    If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("管理商品辅助信息", False, "") = False Then
                        Set_Enabled_False()
                    End If
            End Select

            Load_info_dgv()
        End Set
    End Property
    Private Sub Set_Enabled_False()
        Me.BtnSave.Enabled = False
    End Sub

    ''' <summary>
    ''' Fills Dt from the reader through the helper class, then appends blank rows so new entries
    ''' can be typed in. The reader is closed in Finally even when filling fails.
    ''' </summary>
    Private Sub Load_info_dgv()
        Dim Obj_sdr As OleDbDataReader = Nothing
        Try
            SqlStr = New StringBuilder
            SqlStr.Append("select 编号, [名称] from [出版社信息] order by [编号] ")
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

            Dim Dr As DataRow
            ' Adds 100 empty rows. Their "" values keep Value.ToString from failing later, and
            ' saving skips them because empty code or name rows are never inserted.
            For i As Integer = 1 To 100
                Dr = Dt.Rows.Add()
                Dr!编号 = ""
                Dr!名称 = ""
            Next
            CLass_Dgv.OC_Dt_To_Dgv()
            DGV.ReadOnly = False

            ' Column 0 is 编号, following the select column order.
            DGV.Columns(0).Width = 250

        Catch ex As Exception
            MsgBox("读取" & Item_Type & "出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(Obj_sdr) Then
                Obj_sdr.Close()
            End If

        End Try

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

    ''' <summary>
    ''' For the code and name columns only, passes the typed text through OC_Str_Rules and writes
    ''' the result back into the current cell.
    ''' </summary>
    Private Sub DGV_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        Dim Col_name As String = DGV.Columns(e.ColumnIndex).Name.ToString
        Select Case Col_name
            Case "名称", "编号"
                DGV.CurrentCell.Value = MyProg.Mdl_公共子程序.OC_Str_Rules(e.FormattedValue.ToString)
            Case Else

        End Select
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If Not Check_DGv_RepeatVal() Then
            Exit Sub
        End If
        _Save()
    End Sub
    ''' <summary>
    ''' Checks the name column and then the code column, skipping blank cells. The first duplicate
    ''' found shows a message and returns False, which stops BtnSave_Click before anything is
    ''' deleted.
    ''' </summary>
    Private Function Check_DGv_RepeatVal() As Boolean
        Dim ColName As String = "名称"
        Dim SearchValue As String = ""
        For i As Integer = 0 To DGV.Rows.Count - 1
            SearchValue = DGV.Rows(i).Cells(ColName).Value.ToString
            If SearchValue = "" Then Continue For

            If Is_Exist_Dgv_Have_Val(DGV, ColName, SearchValue, i) Then
                MsgBox(ColName & ":" & SearchValue & " 重复了！")
                Return False
            End If
        Next

        ColName = "编号"
        For i As Integer = 0 To DGV.Rows.Count - 1
            SearchValue = DGV.Rows(i).Cells(ColName).Value.ToString
            If SearchValue = "" Then Continue For

            If Is_Exist_Dgv_Have_Val(DGV, ColName, SearchValue, i) Then
                MsgBox(ColName & ":" & SearchValue & " 重复了！")
                Return False
            End If
        Next

        Return True
    End Function
    ''' <summary>
    ''' Deletes every row and re-inserts the grid's rows inside one transaction, so a failure rolls
    ''' back to the previous table contents. Finally always reloads, so after a failure the grid
    ''' shows the database again and the unsaved edits are gone.
    ''' </summary>
    Private Function _Save(Optional ByVal Prompt_Falg As Boolean = True) As Boolean
        Dim Obj_sdr As OleDbDataReader = Nothing

        Me.Cursor = Cursors.WaitCursor
        CNmain.BeginTransaction()

        Try
            '第1步、先清空数据
            SqlStr = New StringBuilder
            SqlStr.Append("delete * from  [出版社信息] ")
            CNmain.RunSql(SqlStr.ToString)

            '第2步、保存新数据
            Dim xbh As String, Xmc As String    '编号；名称；
            For i As Integer = 0 To DGV.Rows.Count - 1
                xbh = DGV.Rows(i).Cells("编号").Value.ToString
                Xmc = DGV.Rows(i).Cells("名称").Value.ToString

                ' A row is dropped when either cell is empty; for example, a name with a blank
                ' code is not saved.
                If Xmc = "" Or xbh = "" Then
                    Continue For
                Else
                    SqlStr = New StringBuilder
                    ' Both values are upper-cased, and single quotes are doubled so a value like
                    ' A'B stays inside the SQL string literal.
                    SqlStr.Append("insert into [出版社信息] (编号,名称) values ('").Append(xbh.ToUpper.Replace("'", "''")).Append("','").Append(Xmc.ToUpper.Replace("'", "''")).Append("')")
                    CNmain.RunSql(SqlStr.ToString)
                End If
            Next
            CNmain.Commit()
            If Prompt_Falg = True Then
                MsgBox("信息已保存！")
            End If
            ' Runs only after a successful commit, so the stored values are reread from the newly
            ' saved table.
            SysVal_read(Item_Type)
            Return True
        Catch ex As Exception
            CNmain.Rollback()
            MsgBox("保存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Obj_sdr) Then
                Obj_sdr.Close()
            End If
            Me.Cursor = Cursors.Default
            Load_info_dgv()
        End Try
    End Function


End Class
