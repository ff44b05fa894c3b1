Option Compare Text
Imports WindowsApplication1.MyProg
''' <summary>
''' The records the book catalogues hold for a barcode that is not in the goods list; OK adds the
''' chosen record as a new item and keeps its bkid in Add_Ret_Bkid. With Edit_Flag the record can
''' be corrected in the grid first.
''' </summary>
Public Class frmDoc_splib
    Public Add_Ret_Bkid As Long = 0
    Private Txm As String = ""

    ''' <summary>
    ''' Shows the records of Dt; False when there are none.
    ''' </summary>
    Public Function Disp_xx(ByVal Txm As String, ByVal Dt As DataTable) As Boolean
        If Dt Is Nothing OrElse Dt.Rows.Count = 0 Then Return False
        Me.Txm = Txm
        lbtxm.Text = "条形码:" & Txm
        DGV.DataSource = Dt
        Return True
    End Function

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If DGV.CurrentRow Is Nothing Then
            MessageBox.Show("请先在表格中选择！")
            Exit Sub
        End If
        DGV.EndEdit()
        Dim R As DataGridViewRow = DGV.CurrentRow
        Dim SP As New Class_SP
        SP.SP_Init(SP.Spxx)
        SP.Spxx.Txm = IIf(Cell(R, "条形码") <> "", Cell(R, "条形码"), Txm)
        SP.Spxx.Spmc = Cell(R, "品名")
        SP.Spxx.Lb = Cell(R, "类别")
        SP.Spxx.ZZ = Cell(R, "著作")
        SP.Spxx.Cbs = Cell(R, "出版社")
        SP.Spxx.Ys = Cell(R, "页数")
        SP.Spxx.Spjj = Cell(R, "简介")
        If IsNumeric(Cell(R, "单价")) Then SP.Spxx.Dj = CDec(Cell(R, "单价"))
        Add_Ret_Bkid = SP.SP_Add("增加商品", True, 0)
        If Add_Ret_Bkid = 0 Then Exit Sub
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' The text of a column of the row, "" for a column the catalogue did not send.
    ''' </summary>
    Private Function Cell(ByVal R As DataGridViewRow, ByVal ColName As String) As String
        If Not DGV.Columns.Contains(ColName) Then Return ""
        Return OC_Str_Rules(R.Cells(ColName).Value.ToString)
    End Function

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Public Sub New(ByVal Edit_Flag As Boolean)
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        DGV.ReadOnly = Not Edit_Flag
    End Sub
End Class
