Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
''' <summary>
''' A product counted in a stocktake is marked in 盘点过商品清单 for its warehouse, so that the
''' stocktake can bring in the products not yet counted. Clearing a warehouse's marks starts its
''' next stocktake afresh.
''' </summary>
Public Class frmkcpd_cls_pd_flag
    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
    End Sub

    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Fill_Ck(cmbck, Mdl_全局变量.YwDj_Type.Pd_zsd, False, True, True)
        Load_Dgv()
    End Sub

    ''' <summary>The number of marked products in each warehouse.</summary>
    Private Sub Load_Dgv()
        DGV.DataSource = Get_CNmain_Dt("select 仓库,count(*) as 已盘点商品数 from 盘点过商品清单 group by 仓库 order by 仓库")
    End Sub

    Private Sub BtnCls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCls.Click
        If cmbck.Text = "" Then MsgBox("请先选择仓库！") : Exit Sub
        If MsgBox("您确认要清除仓库【" & cmbck.Text & "】中所有商品的盘点标记吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim Cn As OleDb.OleDbConnection = Nothing
        Try
            CNmain.Get_Oledb(Cn)
            Dim Cmd As New OleDb.OleDbCommand("delete from 盘点过商品清单 where 仓库=?", Cn)
            Cmd.Parameters.AddWithValue("?", cmbck.Text)
            Dim n As Integer = Cmd.ExecuteNonQuery()
            MsgBox("已清除 " & n & " 个商品的盘点标记！")
        Catch ex As Exception
            MsgBox("清除盘点标记失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
        Load_Dgv()
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
End Class
