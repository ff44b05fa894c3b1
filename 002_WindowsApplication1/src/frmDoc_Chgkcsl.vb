' Shows one product's stock quantity in each warehouse and its cost price, lets the user edit
' them, and writes the changes back. Load_Spxx reads the product through SP and fills the labels.
' It then builds a per-warehouse grid whose last row is a total, and Cmp_JE derives the amount as
' cost price times that total. Cell edits keep the total row current. Btnsave compares each
' warehouse row with its hidden original quantity, sends only changed rows to SP_KCSL_Chg, then
' updates the cost price. Option Compare Text makes string comparisons here, such as
' warehouse-name matching, ignore case.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal

Public Class frmDoc_Chgkcsl
  ''' <summary>
  ''' Holds the product last read, whose Spxx fields feed the labels.
  ''' </summary>
  Private SP As New Class_SP
  Private Dt As New DataTable
  Private SqlStr As New Text.StringBuilder
  ''' <summary>
  ''' Binds Dt to the grid and appends the total row.
  ''' </summary>
  Private Class_dgv As New Class_SQLRD_DT_DGV

  Public Sub New()
    InitializeComponent()
    SetIcon(Me)
    ' A product id of "0" is what Btnsave treats as no product selected.
    Clear_val()
  End Sub

  Private Sub Clear_val()
    lbbkid.Text = "0"
    lbtxm.Text = ""
    lbspmc.Text = ""
    lbdj.Text = ""
    Txtcbj.Text = ""
    lbje.Text = ""
    DGV.DataSource = Nothing

  End Sub

  Public Sub Load_Spxx(ByVal Bkid As Long)
    Me.Cursor = Cursors.WaitCursor
    Try
      ' A nonzero id converts to True; with 0 nothing is read and the labels show whatever SP.Spxx
      ' already holds.
      If Bkid Then
        SP.SP_Read(Bkid)
      End If

      lbbkid.Text = SP.Spxx.Bkid.ToString
      lbspmc.Text = SP.Spxx.Spmc
      lbtxm.Text = SP.Spxx.Txm
      lbdj.Text = SP.Spxx.Dj.ToString(LOA_Str_dj_xsd)
      Txtcbj.Text = SP.Spxx.Cbj.ToString(OC_CBJ_Xsd)

      ' The grid must exist before Cmp_JE, which reads its total row.
      Load_Spxx_dgv(Bkid)
      Call Cmp_JE()

    Catch ex As Exception
      MsgBox("读取商品信息失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
    Finally
      Me.Cursor = Cursors.Default
    End Try
  End Sub

  ''' <summary>
  ''' Builds one row per configured warehouse in SysVal_Ck_Info order, each starting at 0, so
  ''' warehouses with no stock record show zero.
  ''' </summary>
  Private Sub Load_Spxx_dgv(ByVal Bkid As Long)
    Dt = New DataTable
    Dt.Columns.Add("序号", GetType(Integer))
    Dt.Columns.Add("仓库名称", GetType(String))
    Dt.Columns.Add("库存数量", GetType(Decimal))
    Dt.Columns.Add("原库存数量", GetType(Decimal))

    Dim i, j As Integer

    For i = 0 To SysVal_Ck_Info.GetUpperBound(0)
      Dt.Rows.Add()
      Dt.Rows(i)("序号") = i + 1
      Dt.Rows(i)("仓库名称") = SysVal_Ck_Info(i).CkName
      Dt.Rows(i)("库存数量") = 0
      Dt.Rows(i)("原库存数量") = 0
    Next

    If Bkid Then
      Dim RD As OleDb.OleDbDataReader = Nothing

      Try

        SqlStr = New Text.StringBuilder
        SqlStr.Append("select [仓库] as [仓库名称],[数量] as [库存数量] " &
                          "from [book仓库] " &
                          " where [bkid]=" & Bkid)


        CNmain.RunSql(SqlStr.ToString, RD)

        If RD.HasRows Then
          While RD.Read
            ' Records with a null name or quantity are skipped.
            If Not IsDBNull(RD("库存数量")) And Not IsDBNull(RD("仓库名称")) Then
              For j = 0 To Dt.Rows.Count - 1
                ' A record naming no configured warehouse matches nothing and is dropped. Both
                ' columns get the value so save can detect changes.
                If Dt.Rows(j)("仓库名称") = RD("仓库名称") Then
                  Dt.Rows(j)("库存数量") = CDec(RD("库存数量"))
                  Dt.Rows(j)("原库存数量") = CDec(RD("库存数量"))
                End If
              Next
            End If
          End While
        End If
      Catch ex As Exception
        MsgBox("装入库存数据失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        ' Leaving here skips the rebinding below, so the grid keeps its previous contents.
        Exit Sub
      Finally
        If Not IsNothing(RD) Then RD.Close()
      End Try
    End If


    With Class_dgv
      .T_SQLreader = Nothing
      .T_Dt = Dt
      .T_Dgv = DGV
      .T_Add_NO = True
      .T_RowHeadersVisible = False
      .T_Sumcol_Text = "仓库名称"
      .T_Sumcol_hjcols = {"库存数量"}
      .T_table_Name = ""

      ' Appends a sum row labelled in the name column that totals 库存数量. Later code assumes the
      ' grid's last row is this total.
      .OC_DT_Add_SumRow(Nothing, Nothing, "", "")
      .OC_Dt_To_Dgv()

      .OC_Close_DGV_Sort(-1)
    End With

    DGV.ReadOnly = False

    DGV.Columns("序号").ReadOnly = True
    DGV.Columns("仓库名称").ReadOnly = True
    DGV.Columns("原库存数量").ReadOnly = True
    DGV.Columns("原库存数量").Visible = False

    ' The total row is kept read-only so only warehouse rows can be edited.
    DGV.Rows(DGV.Rows.Count - 1).ReadOnly = True

  End Sub

  Private Sub dgv_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
    ' Edits on the total row are not processed.
    If e.RowIndex = DGV.Rows.Count - 1 Then
    ElseIf DGV.Columns(e.ColumnIndex).Name.ToString = "库存数量" Then
      Try
        Dim QuanC As Decimal = CDec(e.FormattedValue.ToString)

        ' The total is adjusted by the difference. For example, a total of 10 with a row going
        ' from 4 to 7 gives 10-4=6, then 6+7=13. The cell is set early so Cmp_JE sees the new
        ' total.
        With DGV.Rows(DGV.Rows.Count - 1).Cells("库存数量")
          .Value -= DGV.Rows(e.RowIndex).Cells("库存数量").Value
          DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = QuanC
          .Value += DGV.Rows(e.RowIndex).Cells("库存数量").Value
        End With

        Call Cmp_JE()
      Catch ex As Exception
        MsgBox("要求录入数字！", MsgBoxStyle.Information)
        ' Cancelling keeps the user in the cell until a number is entered.
        e.Cancel = True
      End Try
    End If
  End Sub

  Private Sub Txtcbj_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txtcbj.KeyDown
    If e.KeyCode = Keys.Enter Then
      If DGV.DataSource Is Nothing Then Exit Sub
      If DGV.Rows.Count = 0 Then Exit Sub
      ' Pressing Enter in the cost-price box moves editing to the first warehouse quantity.
      DGV.CurrentCell = DGV.Rows(0).Cells("库存数量")
      DGV.Focus()
    End If
  End Sub

  Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
  End Sub

  Private Sub Btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnsave.Click
    If Not Check_JZ_Date(Now) Then Exit Sub

    If CLng(lbbkid.Text) = 0 Then
      MessageBox.Show("请先选择一个商品，再进行更改！")
      Exit Sub
    End If

    Dim I As Integer
    Dim Quan As Decimal

    Dim Dec_Old As Decimal


    ' Checks every row, including the total, against OC_Max_Val before anything is written.
    For I = 0 To DGV.Rows.Count - 1
      If IsNumeric(DGV.Rows(I).Cells("库存数量").Value) Then
        Quan = CDec(DGV.Rows(I).Cells("库存数量").Value)
      Else
        Quan = 0
      End If
      If Quan > OC_Max_Val Then
        MessageBox.Show("第 " & (I + 1).ToString & " 行的数量过大！")
        Exit Sub
      End If

      If IsNumeric(DGV.Rows(I).Cells("原库存数量").Value) Then
        Dec_Old = CDec(DGV.Rows(I).Cells("原库存数量").Value)
      Else
        Dec_Old = 0
      End If

    Next

    '更新成本单价
    Dim CBJ As Decimal = 0
    If IsNumeric(Txtcbj.Text) Then
      CBJ = CDec(Txtcbj.Text)
    End If
    If CBJ > OC_Max_Val Then
      MessageBox.Show("成本单价的数量过大！")
      Exit Sub
    End If

    '更新库存数量
    Me.Cursor = Cursors.WaitCursor

    ' Skips the last row, which is the total, not a warehouse.
    For I = 0 To DGV.Rows.Count - 1 - 1

      If IsNumeric(DGV.Rows(I).Cells("库存数量").Value) Then
        Quan = CDec(DGV.Rows(I).Cells("库存数量").Value)
      Else
        Quan = 0
      End If
      If Quan > OC_Max_Val Then
        MessageBox.Show("第 " & I.ToString & " 行的数量过大！")
        Exit Sub
      End If

      If IsNumeric(DGV.Rows(I).Cells("原库存数量").Value) Then
        Dec_Old = CDec(DGV.Rows(I).Cells("原库存数量").Value)
      Else
        Dec_Old = 0
      End If

      ' Only changed rows are sent, each with its new absolute quantity. If a call fails, the loop
      ' stops: rows already sent stay written and the cost price is not updated.
      If Quan <> Dec_Old Then
        '增加一条计入手工出入库单的记录（调整性质）
        If Not SP.SP_KCSL_Chg(CLng(lbbkid.Text), DGV.Rows(I).Cells("仓库名称").Value, Quan) Then
          Me.Cursor = Cursors.Default
          Exit Sub
        End If
      End If
    Next

    '更新成本单价
    CNmain.RunSql("update bookinfo set 成本单价=" & CBJ & " where bkid=" & CLng(lbbkid.Text))


    '--------------------------结束-------
    Me.Cursor = Cursors.Default
    MessageBox.Show("更改成功！")
    ' OK tells the caller the stock was changed.
    Me.DialogResult = Windows.Forms.DialogResult.OK
  End Sub

  ''' <summary>
  ''' Reformats the box to OC_CBJ_Xsd decimals; non-numeric text becomes 0.
  ''' </summary>
  Private Sub Txtcbj_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtcbj.LostFocus
    Dim JE As Decimal = 0
    If IsNumeric(Txtcbj.Text) Then
      JE = CDec(Txtcbj.Text)
    End If
    Txtcbj.Text = JE.ToString(OC_CBJ_Xsd)
  End Sub

  Private Sub Txtcbj_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtcbj.TextChanged
    Call Cmp_JE()
  End Sub

  Private Sub Cmp_JE()
    Dim Price As Decimal = 0

    If IsNumeric(Txtcbj.Text) Then
      Price = CDec(Txtcbj.Text)
    End If

    If DGV.Rows.Count > 0 Then
      ' The amount is price times the total row's quantity, for example 2.5 × 13 = 32.5. Nothing
      ' happens when the grid is empty.
      lbje.Text = CDec(Price * DGV.Rows(DGV.Rows.Count - 1).Cells("库存数量").Value).ToString(LOA_Str_dj_xsd)
    End If
  End Sub

  Private Sub frmDoc_Chgkcsl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    ' Reapplies the total row's lock and colour once the form loads.
    If DGV.Rows.Count > 0 Then
      DGV.Rows(DGV.Rows.Count - 1).ReadOnly = True
      Class_dgv.OC_Set_DGV_SumRow_Backcolor()
    End If
  End Sub

  Private Sub Btnrestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnrestore.Click
    ' Reloads from the database, discarding unsaved edits; with id 0 no product is read.
    Load_Spxx(CLng(lbbkid.Text))
  End Sub
End Class
