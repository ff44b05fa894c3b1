' A chat board form that lists rows of 聊天记录 in DGV and records in 聊天当前ID the id of the last row
' shown. The constructor saves the stored id in Enter_Cur_id, and the Shown event then loads only
' messages newer than it. Every successful load writes the id of its last displayed row back, so
' the next time the form opens it starts after what was already seen. Sending a message inserts a
' row and reloads the same list, and the count button instead loads the latest N rows regardless
' of the stored id.
Option Compare Text
Public Class Frmtalk
    ''' <summary>
    ''' Fixed when the form is constructed and not changed by later loads, so every reload in one
    ''' session shows all messages since the form opened, not just those since the previous reload.
    ''' </summary>
    Dim Enter_Cur_id As Integer = 0
    Sub New()
        InitializeComponent()
        Enter_Cur_id = Cur_id_Read()
    End Sub
    Private Sub Frmtalk_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Disp_rec()
    End Sub
    ''' <summary>
    ''' Returns 0 when the table has no row or the read fails, which makes the default load show
    ''' every message.
    ''' </summary>
    Private Function Cur_id_Read() As Integer
        Dim dr As OleDb.OleDbDataReader = Nothing
        Try
            CNmain.RunSql("select 当前id from 聊天当前ID ", dr)
            If dr.HasRows Then
                dr.Read()
                Cur_id_Read = dr.Item("当前id")
                Exit Function
            Else
                Cur_id_Read = 0
                Exit Function
            End If
        Catch ex As Exception
            MessageBox.Show("不能读取到聊天当前ID")
            Cur_id_Read = 0
            Exit Function
        Finally
            If IsNothing(dr) = False Then dr.Close()
        End Try
    End Function

    ''' <summary>
    ''' Deletes before inserting so the table holds a single row, the one Cur_id_Read picks up.
    ''' </summary>
    Private Function Cur_id_Write(ByVal Alread_Look_id As Integer) As Boolean
        Try
            CNmain.RunSql("delete * from 聊天当前ID ")
            CNmain.RunSql("insert into 聊天当前ID (当前id) values (" & Alread_Look_id & ")")
            Cur_id_Write = True
        Catch ex As Exception
            MessageBox.Show("不能更新聊天当前ID")
            Cur_id_Write = False
        End Try
    End Function

    ''' <summary>
    ''' Set while a load runs so a nested call (for example from Send during a load) returns True at
    ''' once instead of binding the grid twice.
    ''' </summary>
    Dim Display_Rec_ing_Flag As Boolean = False
    Private Function Disp_rec(Optional ByVal RecNum As Integer = -1) As Boolean
        If Display_Rec_ing_Flag = True Then Return True '正在显示记录
        Display_Rec_ing_Flag = True

        Dim dr As OleDb.OleDbDataReader = Nothing
        Dim Sql As String = ""
        Dim dt As New DataTable
        Dim Zd As String = ""
        Try
            Dim Read_Max_id As Integer = Cur_id_Read()
            If RecNum = -1 Then
                Sql = "select 日期 as 发布时间,内容, 门店名称, 工号,机器编号, id from 聊天记录 where id>" & Enter_Cur_id & " order by id "
            Else
                ' The top rows come back newest first, e.g. N=3 gives ids 10,9,8.
                Sql = "select top " & RecNum.ToString & " 日期 as 发布时间,内容, 门店名称, 工号,机器编号, id from 聊天记录 order by id desc "
            End If
            CNmain.RunSql(Sql, dr)
            dt.Load(dr)
            ' Sorting the view ascending puts the rows back as 8,9,10 in that example, so the
            ' grid's last row is always the highest id in either mode.
            dt.DefaultView.Sort = "id ASC"
            DGV.DataSource = dt
            Zd = "发布时间"
            DGV.Columns(Zd).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGV.Columns(Zd).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGV.Columns(Zd).DefaultCellStyle.Format = "yyyy-MM-dd HH:mm:ss"
            DGV.Columns(Zd).Width = 200


            Zd = "内容"
            DGV.Columns(Zd).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DGV.Columns(Zd).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            DGV.Columns(Zd).Width = 200

            Zd = "门店名称"
            DGV.Columns(Zd).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGV.Columns(Zd).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGV.Columns(Zd).Width = 150

            Zd = "工号"
            DGV.Columns(Zd).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGV.Columns(Zd).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGV.Columns(Zd).Width = 80


            Zd = "机器编号"
            DGV.Columns(Zd).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGV.Columns(Zd).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGV.Columns(Zd).Width = 100

            Zd = "id"
            DGV.Columns(Zd).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGV.Columns(Zd).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGV.Columns(Zd).Visible = False
            ' Writes the last visible row's id, which is the largest loaded id because of the
            ' ascending sort; an empty result leaves the stored id unchanged.
            If DGV.Rows.Count > 0 Then
                Cur_id_Write(DGV.Rows(DGV.Rows.Count - 1).Cells("id").Value)
            End If

            ' Moves the current cell to the newest message so the grid scrolls to it.
            If DGV.RowCount > 0 Then DGV.CurrentCell = DGV.Rows(DGV.Rows.Count - 1).Cells(0)
            Return True
        Catch ex As Exception
            MessageBox.Show("显示聊天记录失败！" & vbCrLf & vbCrLf & ex.Message)
            Return False
        Finally
            ' Cleared in Finally so an error during loading does not block every later load.
            Display_Rec_ing_Flag = False
            If IsNothing(dr) = False Then dr.Close()
        End Try
    End Function
    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click

        Dim Mb As String = ""
        Dim Item_ As String = ""
        Item_ = InputBox("发布信息", "发布信息")

        ' An empty input, including Cancel on the InputBox, sends nothing.
        If Item_ = "" Then
            Exit Sub
        End If
        Try
            ' Single quotes in the message are doubled so they stay inside the SQL string literal.
            CNmain.RunSql("insert into 聊天记录 (日期,内容,门店名称,工号,机器编号) values ('" & Now().ToString("yyyy-MM-dd HH:mm:ss") & "','" & Replace(Item_, "'", "''") & "','" & OC_Curr_StoreName & "','" & OC_Curr_Gh & "','" & OC_Curr_jqbh & "')")
            Disp_rec()
        Catch ex As Exception
            MessageBox.Show("发布信息失败！" & vbCrLf & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Disp_rec()
    End Sub


    Private Sub btnlookmx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlookmx.Click
        Dim Ans As Integer = -1
        Dim retstr As String = ""
        ' Suggests the current row count as the default.
        retstr = InputBox("录入显示的记录数", "录入显示的记录数", DGV.Rows.Count)
        If IsNumeric(retstr) = False Then Exit Sub
        ' The range check runs before CInt, which would otherwise overflow on values such as 1e12.
        If CDbl(retstr) > Integer.MaxValue OrElse CDbl(retstr) < Integer.MinValue Then Exit Sub
        Ans = CInt(retstr)
        ' CInt rounds, so "0.4" becomes 0 and is rejected here, while "2.6" becomes 3 and loads
        ' three rows.
        If Ans <= 0 Then Exit Sub
        Disp_rec(Ans)
    End Sub
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click

        '打印
        Dim Fr = New frmprndgv(DGV, Me.Name & "." & DGV.Name, "聊天记录", "")
        ' The print dialog is shown modally and disposed once it closes.
        If Fr Is Nothing OrElse Fr.IsDisposed Then Exit Sub
        Fr.ShowDialog()
        Fr.Dispose()
    End Sub

End Class
