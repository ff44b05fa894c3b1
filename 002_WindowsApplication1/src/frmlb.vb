Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序

''' <summary>
''' The category tree of one 项目 of [类别] (商品, 客户, 供应商, 收入, 费用, 其它属性1, 其它属性2; 省市区
''' comes from its own table). With Allow_Edit the user adds, renames and deletes categories and
''' every change is written at once; otherwise the user picks one category, or with
''' allow_mult_select_flag ticks several, and confirms with OK.
''' </summary>
Public Class frmlb
    ''' <summary>
    ''' One picked category: its tree node, and its path from the node itself up to its level-1
    ''' category, so node_path(0) is the picked name.
    ''' </summary>
    Public Structure Select_Node_Info
        Dim select_node As TreeNode
        Dim node_path() As String
    End Structure

    Public select_nodes() As Select_Node_Info = New Select_Node_Info() {}
    Private Item_Type As String = ""
    Private _Allow_Edit As Boolean
    Private _Mult_Select As Boolean

    ''' <summary>
    ''' Setting this property is what loads the tree, so it must be set before the form is shown.
    ''' </summary>
    Property Set_Item_Type() As String
        Get
            Return Item_Type
        End Get
        Set(ByVal Value As String)
            Item_Type = Value
            Select Case Item_Type
                Case "其它属性1"
                    Me.Text = "微商城的商品分类"
                Case "其它属性2", "省市区"
                    Me.Text = Item_Type
                Case Else
                    Me.Text = Item_Type & "类别"
            End Select
            Me.LBmain.Text = Me.Text
            OC_Treeview_Load_lb(TVLB, Item_Type, Nothing)
        End Set
    End Property

    ''' <summary>
    ''' True shows the add, change and delete buttons and hides OK; False is the picker.
    ''' </summary>
    Property Allow_Edit() As Boolean
        Get
            Return _Allow_Edit
        End Get
        Set(ByVal Value As Boolean)
            _Allow_Edit = Value
            BtnAdd.Visible = Value
            BtnAdd_Son.Visible = Value
            BtnChg.Visible = Value
            BtnDel.Visible = Value
            BtnOk.Visible = Not Value
            ' Without the permission for this 项目 the tree can only be looked at.
            If Value AndAlso Lb_Ygqx() <> "" AndAlso MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx(Lb_Ygqx(), False, "") = False Then
                BtnAdd.Enabled = False
                BtnAdd_Son.Enabled = False
                BtnChg.Enabled = False
                BtnDel.Enabled = False
            End If
        End Set
    End Property

    Private Function Lb_Ygqx() As String
        Select Case Item_Type
            Case "商品", "客户", "供应商", "收入", "费用"
                Return "管理" & Item_Type & "类别"
            Case "其它属性1", "其它属性2"
                Return "管理商品辅助信息"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' True gives the tree check boxes, and OK returns every ticked category.
    ''' </summary>
    Property allow_mult_select_flag() As Boolean
        Get
            Return _Mult_Select
        End Get
        Set(ByVal Value As Boolean)
            _Mult_Select = Value
            TVLB.CheckBoxes = Value
        End Set
    End Property

    ''' <summary>
    ''' Ticks the categories named in Node_Text, so the picker opens with the caller's list. Names
    ''' not in the tree are ignored; Nothing ticks none.
    ''' </summary>
    Public Sub Set_node_select_state(ByVal Node_Text() As String)
        If Node_Text Is Nothing Then Exit Sub
        For Each s As String In Node_Text
            Dim nd As TreeNode = Find_Node(TVLB.Nodes, s)
            If nd Is Nothing Then Continue For
            nd.Checked = True
            If nd.Parent IsNot Nothing Then nd.Parent.Expand()
        Next
    End Sub

    ''' <summary>
    ''' The name of the category OK picked, else of the selected one, or "". The callers read it
    ''' after the dialog has closed, so OK keeps it.
    ''' </summary>
    Public ReadOnly Property Get_SelectNode_Text() As String
        Get
            If select_nodes.Length > 0 Then Return select_nodes(0).node_path(0)
            If TVLB.SelectedNode Is Nothing Then Return ""
            Return TVLB.SelectedNode.Text
        End Get
    End Property

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Dim Nodes As New List(Of TreeNode)
        If _Mult_Select Then
            Get_Checked_Nodes(TVLB.Nodes, Nodes)
        ElseIf TVLB.SelectedNode IsNot Nothing Then
            Nodes.Add(TVLB.SelectedNode)
        End If
        If Nodes.Count = 0 Then
            MessageBox.Show("请先选择类别！")
            Exit Sub
        End If

        ReDim select_nodes(Nodes.Count - 1)
        For i As Integer = 0 To Nodes.Count - 1
            select_nodes(i).select_node = Nodes(i)
            Dim Path As New List(Of String)
            Dim nd As TreeNode = Nodes(i)
            Do While nd IsNot Nothing
                Path.Add(nd.Text)
                nd = nd.Parent
            Loop
            select_nodes(i).node_path = Path.ToArray
        Next
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Get_Checked_Nodes(ByVal Node_Collection As TreeNodeCollection, ByVal Nodes As List(Of TreeNode))
        For Each nd As TreeNode In Node_Collection
            If nd.Checked Then Nodes.Add(nd)
            Get_Checked_Nodes(nd.Nodes, Nodes)
        Next
    End Sub

    Private Sub TVLB_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TVLB.NodeMouseDoubleClick
        ' A double click picks the category, as OK does, in the single-choice picker only.
        If BtnOk.Visible And Not _Mult_Select Then BtnOk_Click(sender, e)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#Region "编辑"

    ''' <summary>
    ''' Adds a category on the level of the selected one, or on level 1 when none is selected.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Dim Mc As String = Input_Mc("增加类别", "")
        If Mc Is Nothing Then Exit Sub
        If TVLB.SelectedNode Is Nothing Then
            Lb_Add(Mc, Nothing)
        Else
            Lb_Add(Mc, TVLB.SelectedNode.Parent)
        End If
    End Sub

    Private Sub BtnAdd_Son_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd_Son.Click
        If TVLB.SelectedNode Is Nothing Then
            MessageBox.Show("请先选择类别！")
            Exit Sub
        End If
        ' The tree loader places levels 1 to 10 only.
        If TVLB.SelectedNode.Level >= 9 Then
            MessageBox.Show("类别最多只能有10层！")
            Exit Sub
        End If
        Dim Mc As String = Input_Mc("增加子类", "")
        If Mc Is Nothing Then Exit Sub
        Lb_Add(Mc, TVLB.SelectedNode)
    End Sub

    Private Sub BtnChg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChg.Click
        If TVLB.SelectedNode Is Nothing Then
            MessageBox.Show("请先选择类别！")
            Exit Sub
        End If
        Dim Mc As String = Input_Mc("修改类别", TVLB.SelectedNode.Text)
        If Mc Is Nothing Then Exit Sub
        Lb_Chg(TVLB.SelectedNode, Mc)
    End Sub

    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        If TVLB.SelectedNode Is Nothing Then
            MessageBox.Show("请先选择类别！")
            Exit Sub
        End If
        Lb_Del(TVLB.SelectedNode)
    End Sub

    ''' <summary>
    ''' The name typed into frmlb_mc, or Nothing when the user cancels.
    ''' </summary>
    Private Function Input_Mc(ByVal Title As String, ByVal Mc As String) As String
        Dim f As New frmlb_mc
        If f Is Nothing OrElse f.IsDisposed Then Return Nothing
        f.Text = Title
        f.TxtMc.Text = Mc
        If f.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            f.Dispose()
            Return Nothing
        End If
        Mc = f.TxtMc.Text
        f.Dispose()
        Return Mc
    End Function

    ''' <summary>
    ''' Names are unique within one 项目, whatever their level, because the callers find a category
    ''' by its name alone.
    ''' </summary>
    Private Function Check_Mc(ByVal Mc As String, ByVal Self As TreeNode) As Boolean
        If Mc = "" Then
            MessageBox.Show("名称不可以为空！")
            Return False
        End If
        Dim nd As TreeNode = Find_Node(TVLB.Nodes, Mc)
        If nd IsNot Nothing AndAlso nd IsNot Self Then
            MessageBox.Show("类别名称已存在，不可以有重复！")
            Return False
        End If
        Return True
    End Function

    Private Function Lb_Add(ByVal Mc As String, ByVal Parent As TreeNode) As Boolean
        Mc = OC_Str_Rules(Mc)
        If Not Check_Mc(Mc, Nothing) Then Return False
        If Parent Is Nothing Then
            TVLB.Nodes.Add(Mc, Mc)
        Else
            Parent.Nodes.Add(Mc, Mc)
        End If
        Return Lb_Save("", Mc)
    End Function

    Private Function Lb_Chg(ByVal Node As TreeNode, ByVal Mc As String) As Boolean
        Mc = OC_Str_Rules(Mc)
        If Not Check_Mc(Mc, Node) Then Return False
        Dim Sou_Mc As String = Node.Text
        Node.Text = Mc
        Node.Name = Mc
        Return Lb_Save(Sou_Mc, Mc)
    End Function

    Private Function Lb_Del(ByVal Node As TreeNode) As Boolean
        If Node.Nodes.Count > 0 Then
            MessageBox.Show("此类别下还有子类，请先删除子类！")
            Return False
        End If
        If MessageBox.Show("您确认要删除类别【" & Node.Text & "】吗？", "删除提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Return False
        End If
        Node.Remove()
        Return Lb_Save("", "")
    End Function

    ''' <summary>
    ''' The tables and columns that hold a category of this 项目, rewritten when it is renamed.
    ''' </summary>
    Private Function Lb_Use_Cols() As String(,)
        Select Case Item_Type
            Case "商品"
                Return {{"bookinfo", "类别"}}
            Case "客户"
                Return {{"客户信息", "类别"}}
            Case "供应商"
                Return {{"供应商信息", "类别"}}
            Case "收入"
                Return {{"其它收入", "收入类别"}}
            Case "费用"
                Return {{"费用支出", "费用类别"}}
            Case "其它属性1"
                Return {{"bookinfo", "其它属性1"}}
            Case "其它属性2"
                Return {{"bookinfo", "其它属性2"}}
            Case Else
                Return New String(-1, 1) {}
        End Select
    End Function

    ''' <summary>
    ''' The whole tree of this 项目 is deleted and written again in one transaction, in tree order
    ''' (parents before their children, as the tree loader needs), with 类别层次 from the node level.
    ''' A rename (Sou_Mc to New_Mc) is carried into the tables that use the category. The tree is
    ''' then reloaded from the database, so after a failure it shows the stored categories again.
    ''' </summary>
    Private Function Lb_Save(ByVal Sou_Mc As String, ByVal New_Mc As String) As Boolean
        Dim Xh As Integer = 0
        Me.Cursor = Cursors.WaitCursor
        CNmain.BeginTransaction()
        Try
            CNmain.RunSql("delete * from [类别] where [项目]='" & Item_Type.Replace("'", "''") & "'")
            Lb_Save_Nodes(TVLB.Nodes, Xh)

            If Sou_Mc <> "" And New_Mc <> "" Then
                Dim Cols(,) As String = Lb_Use_Cols()
                For i As Integer = 0 To Cols.GetUpperBound(0)
                    CNmain.RunSql("update [" & Cols(i, 0) & "] set [" & Cols(i, 1) & "]='" & New_Mc.Replace("'", "''") & "' where [" & Cols(i, 1) & "]='" & Sou_Mc.Replace("'", "''") & "'")
                Next
            End If
            CNmain.Commit()
            Return True
        Catch ex As Exception
            CNmain.Rollback()
            MsgBox("保存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            OC_Treeview_Load_lb(TVLB, Item_Type, Nothing)
            If New_Mc <> "" Then TVLB.SelectedNode = Find_Node(TVLB.Nodes, New_Mc)
        End Try
    End Function

    Private Sub Lb_Save_Nodes(ByVal Node_Collection As TreeNodeCollection, ByRef Xh As Integer)
        For Each nd As TreeNode In Node_Collection
            Xh = Xh + 1
            CNmain.RunSql("insert into [类别] (顺序,类别,类别层次,项目) values (" & Xh & ",'" & nd.Text.Replace("'", "''") & "'," & (nd.Level + 1) & ",'" & Item_Type.Replace("'", "''") & "')")
            Lb_Save_Nodes(nd.Nodes, Xh)
        Next
    End Sub

#End Region

    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        Allow_Edit = False
    End Sub
End Class
