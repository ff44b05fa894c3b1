' Lets the user filter products, loads the matching bookinfo ids and barcodes into parallel public
' arrays, and hands them to the caller when the dialog closes with OK. The constructor shows the
' stocktake panel only for the two stocktake document types. When that panel is visible, Find_sp
' passes the warehouse name to the filter control and can limit rows to products already counted,
' or not yet counted, in that warehouse. BtnFind_Click runs Find_sp and asks for confirmation. The
' caller then reads Rec_num and the arrays. Option Compare Text makes the string comparisons below
' ignore case.
Option Compare Text
Imports System.Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal
Public Class frmselect_sp
    Dim Ywlx As String = ""
    ''' <summary>
    ''' Holds the last filled index, not a count. Three rows give 2, and -1 means nothing was found,
    ''' even though each array still has one element.
    ''' </summary>
    Public Rec_num As Integer = -1
    ''' <summary>
    ''' Bkid, Txm, SL, Dj, ZK and Sou_Text are parallel, with index i describing the same row in
    ''' each.
    ''' </summary>
    Public Bkid() As Long
    Public Txm() As String
    Public SL() As Decimal
    Public Dj() As Decimal
    Public ZK() As Decimal
    Public Sou_Text() As String
    Private DjType As String
    Sub New(ByVal _DjType As String, ByVal Ckname As String)

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)

        DjType = _DjType
        ' The panel starts hidden, and Find_sp later uses its visibility to decide whether
        ' stocktake filtering applies.
        Me.PanPd.Visible = False
        
        Select Case DjType
            Case YwDj_Type.Pd_zsd, YwDj_Type.Pd_ydd
                Me.LBSLName.Text = "盘点数量:"
                Me.cmbpdstate.Items.Clear()
                Me.cmbpdstate.Items.Add("所有商品")
                Me.cmbpdstate.Items.Add("已盘点过的商品")
                Me.cmbpdstate.Items.Add("未盘点过的商品")
                Me.cmbpdstate.Text = "所有商品"
                Me.LbPdCkName.Text = Ckname
                Me.PanPd.Visible = True
        End Select
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Dim re As Integer

        ' Find_sp returns True with Rec_num still -1 when the query succeeded but returned no
        ' rows.
        If Find_sp() Then
            If Me.Rec_num = -1 Then
                MessageBox.Show("没有找到符号条件的商品！")
            Else
                re = MessageBox.Show("找到符号条件的商品:" & (Me.Rec_num + 1).ToString & "种，您确认要导入吗？", "导入", MessageBoxButtons.YesNo)
                ' Declining clears the results and keeps the dialog open, so the user can search
                ' again without stale data reaching the caller.
                If re = DialogResult.No Then
                    Me.Rec_num = -1
                    ReDim Me.Bkid(0)
                    ReDim Me.Txm(0)
                    ReDim Me.SL(0)
                    ReDim Me.Dj(0)
                    ReDim Me.ZK(0)
                    ReDim Me.Sou_Text(0)
                    Exit Sub
                End If
                ' Setting DialogResult closes the modal dialog and signals the caller to read the
                ' arrays.
                Me.DialogResult = DialogResult.OK
            End If
        End If

    End Sub
    Private Function Find_sp() As Boolean
        Dim SelWhere_sp As String = ""
        Dim sqlstr As StringBuilder
        Dim RS_temp As OleDb.OleDbDataReader
        Dim CL_num As Decimal
        Dim sp_DmWh As String

        Me.Rec_num = -1
        ReDim Me.Bkid(0)
        ReDim Me.Txm(0)
        ReDim Me.SL(0)
        ReDim Me.Dj(0)
        ReDim Me.ZK(0)
        ReDim Me.Sou_Text(0)

        sqlstr = New StringBuilder

        sqlstr.Append("select [bkid],条形码 ")
        sqlstr.Append(" from [bookinfo] ")

        ' The warehouse name is passed only when the stocktake panel is shown; otherwise an empty
        ' string is sent.
        SelWhere_sp = UC_find_windows_sp1.Get_SQLstr("", IIf(Me.PanPd.Visible, Me.LbPdCkName.Text, ""))
        If SelWhere_sp <> "" Then
            sqlstr.Append(" where " & SelWhere_sp)
        End If

        If Me.PanPd.Visible And Me.cmbpdstate.Text <> "所有商品" Then
            If Me.LbPdCkName.Text = "" Then
                MessageBox.Show("请先在盘点窗口选择一个要进行盘点的仓库名称！")
                Return False
            End If
            ' Single quotes are doubled so the warehouse name can sit inside the SQL string
            ' literal.
            sp_DmWh = "" : sp_DmWh = sp_DmWh & "select [bkid] from [盘点过商品清单] " & " where [仓库]='" & Replace(Me.LbPdCkName.Text, "'", "''") & "'"
            ' The stocktake condition either joins the filter clause with "and" or starts the
            ' where clause itself.
            If SelWhere_sp <> "" Then
                sqlstr.Append(" and ")
            Else
                sqlstr.Append(" where ")
            End If
            Select Case Me.cmbpdstate.Text
                Case "已盘点过的商品"
                    sqlstr.Append(" [bkid] in (" & sp_DmWh & ")")
                Case "未盘点过的商品"
                    sqlstr.Append(" [bkid] not in (" & sp_DmWh & ")")
                Case Else

            End Select
        End If

        RS_temp = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try

            CL_num = 0
            ' This early return still runs the Finally block, so the cursor is restored.
            If Not IsNumeric(Me.txtsl.Text) Then
                MessageBox.Show("数量填写有误，请检查！")
                Return False
            End If
            ' The text is converted implicitly to Decimal, and every found row gets this same
            ' quantity.
            CL_num = Me.txtsl.Text
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            Application.DoEvents()
            CNmain.RunSql(sqlstr.ToString, RS_temp)

            While RS_temp.Read()
                Me.Rec_num += 1
                ' All six arrays grow together by one element per row, which keeps them the same
                ' length.
                ReDim Preserve Me.Bkid(Me.Rec_num)
                ReDim Preserve Me.Txm(Me.Rec_num)
                ReDim Preserve Me.SL(Me.Rec_num)
                ReDim Preserve Me.Dj(Me.Rec_num)
                ReDim Preserve Me.ZK(Me.Rec_num)
                ReDim Preserve Me.Sou_Text(Me.Rec_num)

                Me.Bkid(Me.Rec_num) = RS_temp.Item("bkid")
                Me.Txm(Me.Rec_num) = RS_temp.Item("条形码")
                Me.SL(Me.Rec_num) = CL_num
                ' Dj and ZK are filled with Con_NotVal rather than a real value.
                Me.Dj(Me.Rec_num) = Con_NotVal
                Me.ZK(Me.Rec_num) = Con_NotVal
                ' Sou_Text copies the barcode just read for the row.
                Me.Sou_Text(Me.Rec_num) = Me.Txm(Me.Rec_num)

            End While

            Return True
        Catch ex As Exception
            ' On any error the message is shown and False is returned, so BtnFind_Click does
            ' nothing further.
            MsgBox("导入失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Prompt_Proc_Close()
            If Not IsNothing(RS_temp) Then
                RS_temp.Close()
            End If
            Me.Cursor = Cursors.Default
        End Try
    End Function
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub frmselect_sp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)

        UC_find_windows_sp1.PanLSJ.Visible = False
        UC_find_windows_sp1.ChkFind_LSJ.Checked = False

        ' Sizes the panel to reach the bottom of the filter control; the Resize handler below
        ' repeats this whenever the control changes size.
        Me.Pan_find.Height = UC_find_windows_sp1.Height + UC_find_windows_sp1.Top
    End Sub


    Private Sub UC_find_windows_sp1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles UC_find_windows_sp1.Resize
        Me.Pan_find.Height = UC_find_windows_sp1.Height + UC_find_windows_sp1.Top
    End Sub


End Class
