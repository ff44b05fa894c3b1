' Shows a member's details and lists the member's points history. The constructor takes a card
' number and a display flag and stores them. On load, the form hides the points tab when that
' feature is off, fills its lookup combos and clears the inputs. Find_sp queries the points
' records for one card, newest first. It passes the reader and the grid to the shared grid helper
' to fill the grid.
Option Compare Text

Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports System.Data.OleDb
Imports System.Text

Partial Public Class frmhyxx
    Inherits System.Windows.Forms.Form

#Region "变量声明"

    Dim SqlStr As New StringBuilder
    Dim Dt As New DataTable
    Dim HY As New Class_hy()
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim _Sou_hyKh As String = "", SP As New Class_SP()
    Dim _Disp_hykh_flag As Boolean = False
#End Region

    Public Sub New(ByVal hykh As String, Optional ByVal Disp_hykh_flag As Boolean = False)

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        '初始化
        _Sou_hyKh = hykh
        ' The values are kept in fields; nothing here reads data.
        _Disp_hykh_flag = Disp_hykh_flag

    End Sub

    Private Sub frmhyxx_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                ' Each key acts only while its target control is enabled and visible. F2 calls the
                ' button handler directly, passing Nothing as the EventArgs.
                If txthykh.Enabled And txthykh.Visible Then txthykh.Focus()
            Case Keys.F2
                If BtnSelect_hykh.Enabled And BtnSelect_hykh.Visible Then BtnSelect_hykh_Click(Me, Nothing)
        End Select
    End Sub

    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '原型
        If LOA_Int_hyjf_use = 0 Then Me.TabPage_hide(Me.TabPage_jf, "您没有启用此项功能！")

        Fill_hylb(Me.CmbLb)
        Fill_StoreName(Me.cmbstorename, True, True, False)
        ' The store is preselected only if the combo contains it.
        If Check_CMB_samp_strval(Me.cmbstorename, OC_Curr_StoreName) = True Then Me.cmbstorename.Text = OC_Curr_StoreName

        Fill_hyxx_xx(Me.cmbxx)
        Fill_hyxx_nj(Me.cmbnj)
        Fill_hyxx_bj(Me.cmbbj)

        Me.Clear_Val()

    End Sub

    Public Sub Find_sp(ByVal hykh As String)
        Dim CmdStr As String = ""
        Dim dv As DataView, RDT As DataTable = New DataTable, SumCol_Text As String = "", hjCols() As String = New String() {""}, Texret As String = "", SQLreader As OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim SumText As String = ""
            '构建SQL语句

            CmdStr = ""
            CmdStr = CmdStr & "select 日期,业务,积分变化,门店名称,机器编号,备注 "
            CmdStr = CmdStr & " from 会员积分表 "
            ' Quotes are doubled, so a card O'B becomes 'O''B' in the literal.
            CmdStr = CmdStr & " where 会员卡号 = '" & Replace(hykh, "'", "''") & "'"
            CmdStr = CmdStr & " order  by 日期 desc"


            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(CmdStr, SQLreader)
            RDT = New DataTable
            ' Every helper property must be set before the two OC_ calls below run.
            CLass_Dgv.T_Dt = RDT
            CLass_Dgv.T_SQLreader = SQLreader
            CLass_Dgv.T_Dgv = DGVhyjfmx
            CLass_Dgv.T_Sumcol_Text = SumCol_Text
            CLass_Dgv.T_Sumcol_hjcols = hjCols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & DGVhyjfmx.Name


            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_Dt_To_Dgv()
        Catch ex As Exception
            MsgBox("统计出错！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
        Finally
            ' This runs even after an error: it closes the reader, restores the cursor and closes
            ' the prompt opened above.
            If Not IsNothing(SQLreader) Then SQLreader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()

        End Try

    End Sub

End Class
