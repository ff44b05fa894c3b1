' Asks how to handle a new quantity for an item that already sits in grid row R. The constructor
' stores the row number, the earlier quantity and the new quantity, then builds the labels and
' button captions from them. Each button only sets DialogResult, which closes the form when it is
' shown as a dialog and leaves the caller to act: OK adds, Yes replaces, Abort adds a new row,
' Cancel does nothing.
Option Compare Text
Imports WindowsApplication1.MyProg

Public Class frminput_samp_sp_proc
    Dim Dgv As DataGridView
    Dim bkid As Int64
    Dim SL, SouSL As Decimal
    Dim R As Int32
    Sub New(ByVal _R As Int32, ByVal _SouSL As Decimal, ByVal _bkid As Int64, ByVal _SL As Decimal, ByVal Add_NewRow_Flag As Boolean)

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Call SetIcon(Me)
        Me.R = _R
        Me.SouSL = _SouSL
        Me.bkid = _bkid
        Me.SL = _SL
        ' This must follow the field assignments, because the captions are built from R, SouSL and
        ' SL.
        Call disp_info()
        If Not Add_NewRow_Flag Then
            Call Hide_AddNew_Btn()
        End If


    End Sub

    Sub Hide_AddNew_Btn()
        '隐藏新增行按钮
        Me.Height = Me.Height - Me.BtnNoProc.Height / 2
        Me.BtnNewRow.Visible = False
        Me.BtnNoProc.Location = Me.BtnNewRow.Location

    End Sub

    Private Sub disp_info()
        Me.lb1.Text = "在表格的第 " & R & " 行有相同的商品:"
        Me.lb2.Text = "已录入数量:" & Me.SouSL.ToString(OC_format_Num)
        Me.lb3.Text = "新录入数量:" & Me.SL.ToString(OC_format_Num)
        ' For example, with 3 already entered and 2 new, the F1 caption shows the sum 5, while the
        ' F2 caption shows 2.
        Me.Btnadd.Text = "F1  数量累加 = " & Decimal.Add(Me.SouSL, Me.SL).ToString(OC_format_Num)
        Me.Btnreplace.Text = "F2  用新数量替换 = " & Me.SL.ToString(OC_format_Num)

    End Sub

    Private Sub Btnadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnadd.Click
        '数量累计到原来的一行
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Btnreplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnreplace.Click
        '数量替换到原来的一行
        Me.DialogResult = System.Windows.Forms.DialogResult.Yes
    End Sub

    Private Sub BtnNewRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNewRow.Click
        '新增加一行
        Me.DialogResult = System.Windows.Forms.DialogResult.Abort
    End Sub

    Private Sub BtnNoProc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNoProc.Click
        '取消不处理
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub frminput_samp_sp_proc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            ' Each key fires its button only while that button is visible, so F3 does nothing once
            ' the new-row button is hidden.
            Case Keys.F1
                If Me.Btnadd.Visible = True Then
                    Me.Btnadd_Click(Me.Btnadd, e)

                End If
            Case Keys.F2
                If Me.Btnreplace.Visible Then
                    Me.Btnreplace_Click(Me.Btnreplace, e)

                End If
            Case Keys.F3
                If Me.BtnNewRow.Visible Then
                    Me.BtnNewRow_Click(Me.BtnNewRow, e)

                End If
            Case Keys.F4
                If Me.BtnNoProc.Visible Then
                    Me.BtnNoProc_Click(Me.BtnNewRow, e)

                End If

            Case Keys.F5
                Me.chkAll.Checked = Not Me.chkAll.Checked

        End Select


    End Sub
End Class
