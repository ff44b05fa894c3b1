' A combo box whose drop-down shows a tree of names instead of a plain list, while typing filters
' a flat list of the same names. fill_data must run first: it loads the tree and the name array,
' sizes the drop-down and rebuilds both lists. Left clicks open or close the tree drop-down, and
' picking a node copies its text into the box. On validation, typed text that no tree node matches
' is either cleared or, when Allow_New_LB is set and the user agrees, added and the data reloaded.
' Option Compare Text makes the = and <> string tests and Select Case case-insensitive.
Option Compare Text
Imports System.ComponentModel.Design
Imports System.Runtime.InteropServices
Imports System.Security.Permissions

Imports System.ComponentModel

<SecurityPermission(SecurityAction.LinkDemand, Flags:=SecurityPermissionFlag.UnmanagedCode)> _
Public Class ComboBoxTreeView
    Inherits ComboBox
    Private Const WM_USER As Integer = &H400
    Private Const WM_REFLECT As Integer = WM_USER + &H1C00
    Private Const WM_COMMAND As Integer = &H111
    Private Const CBN_DROPDOWN As Integer = 7
    Private Const WM_LBUTTONDOWN As Integer = &H201
    Private Const WM_LBUTTONDBLCLK As Integer = &H203

    ''' <summary>
    ''' Holds _treeView so the ToolStripDropDown can show it; the TreeView property reads the
    ''' control back from here.
    ''' </summary>
    Private treeViewHost As ToolStripControlHost
    Private dropDown As ToolStripDropDown
    Dim _treeView As New TreeView()
    ''' <summary>
    ''' True while the tree drop-down is thought to be open; ShowDropDown uses it to choose between
    ''' showing and closing.
    ''' </summary>
    Dim disp_downitem_flag As Boolean = False

    Dim _Item_Type As String = ""
    ''' <summary>
    ''' listOnit is the full name list from the last fill_data; listNew holds the subset that
    ''' matches the typed text.
    ''' </summary>
    Dim listOnit As New List(Of String)
    Dim listNew As New List(Of String)
    Dim _Dwinfo() As String
    Dim _Allow_New_LB_Flag As Boolean
    Public Property Allow_New_LB() As Boolean
        Get
            Return Me._Allow_New_LB_Flag
        End Get
        Set(ByVal value As Boolean)
            _Allow_New_LB_Flag = value
        End Set
    End Property
    ''' <summary>
    ''' The drop-down is never narrower than 150 and is 1.5 times as tall as wide; a Width of 100
    ''' gives 150 by 225, a Width of 200 gives 200 by 300.
    ''' </summary>
    Private Sub init()
        Dim width As Integer = Me.Width
        If width < 150 Then
            width = 150
        End If

        dropDown.Width = width
        dropDown.Height = CInt(width * 1.5)

        treeViewHost.AutoSize = False
        treeViewHost.Width = width
        treeViewHost.Height = CInt(width * 1.5)
    End Sub
    Sub fill_data(ByVal Item_Type As String, ByVal _Allow_New_LB As Boolean)
        Try
            Me.Allow_New_LB = _Allow_New_LB
            _Item_Type = Item_Type
            ' _Dwinfo is passed in with the tree and is read below to build the flat list, so it
            ' must be set by the time this call returns.
            Call MyProg.Mdl_公共子程序.OC_Treeview_Load_lb(TreeView, Item_Type, _Dwinfo)
            init()
            TreeView.ExpandAll()
            ' New lists replace the old ones so names from an earlier item type do not remain
            ' after a reload.
            listOnit = New List(Of String)
            listNew = New List(Of String)
            Items.Clear()
            If Not IsNothing(_Dwinfo) Then
                For i = 0 To _Dwinfo.GetUpperBound(0)
                    listOnit.Add(_Dwinfo(i))
                Next
            End If
            Items.AddRange(listOnit.ToArray)
        Catch ex As Exception
            MessageBox.Show("fill_val err" & vbCrLf & ex.Message)
        End Try
    End Sub
    Private Sub cmb_TextUpdate(sender As Object, e As EventArgs) Handles Me.TextUpdate
        Try
            Items.Clear()
            listNew.Clear()
            For Each item In listOnit
                ' Case-insensitive substring match: typing "ab" keeps "CAB". Empty text keeps
                ' every name.
                If item.ToString.ToUpper.Contains(Text.ToUpper) Or Text = "" Then
                    listNew.Add(item)
                End If
            Next
            If listNew.Count <> 0 Then
                Items.AddRange(listNew.ToArray)

                ' Rebuilding Items can move the caret, so it is put back at the end to let typing
                ' continue.
                If Me.Text.Length > 0 Then Me.SelectionStart = Me.Text.Length

                Cursor = Cursors.Default
                If Text <> "" Then
                    DroppedDown = True
                Else
                    ' When the text has been cleared, the tree drop-down is toggled instead of the
                    ' plain list being opened.
                    ShowDropDown()
                End If
            Else
                ' With no match, the list holds a single empty entry.
                Items.Add("")
                Me.SelectionStart = Me.Text.Length
            End If


        Catch ex As Exception
            MessageBox.Show("textupdate err" & vbCrLf & ex.Message)
        End Try
    End Sub

    Public Sub SetVAl(ByVal mc As String)
        Try
            Dim dddm As String
            ' Returns the list's own spelling of a case-insensitive match, so "abc" becomes "ABC"
            ' if the list holds "ABC"; any other value is set as typed.
            For i = 0 To listOnit.ToArray.GetUpperBound(0)
                dddm = listOnit.Item(i)
                If dddm.ToUpper = mc.ToUpper Then
                    Me.Text = listOnit.Item(i)
                    Exit Sub
                End If
            Next
            Me.Text = mc
        Catch ex As Exception
            MessageBox.Show("SetVAl err" & vbCrLf & ex.Message)
            Me.Text = ""
        End Try
    End Sub
    Protected Overrides Sub OnValidated(ByVal e As System.EventArgs)
        Try
            Dim LBmc As String
            MyBase.OnValidated(e)
            ' Empty text is accepted without searching the tree.
            If (Me.Text = "") Then Exit Sub
            If CheckAllNodesFindName(Me.TreeView.Nodes, Me.Text) Then

            Else
                ' When new names are not allowed, unknown text is cleared and focus is returned,
                ' so the user cannot leave the box with an unknown name.
                If _Allow_New_LB_Flag = False Then
                    MsgBox("您录入的 【" & Me.Text & "】 不存在，请重新选择 ！", MsgBoxStyle.OkOnly)
                    Me.Text = ""
                    Me.Focus()
                    Exit Sub
                End If

                If MsgBox("您录入的 【" & Me.Text & "】 不存在，是否要新增加？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    LBmc = ""

                    ' Only these four item types map to a name for the check below; any other type
                    ' skips the check and goes straight to LB_Add.
                    Select Case _Item_Type
                        Case "商品"
                            LBmc = "管理商品类别"
                        Case "其它属性1"
                            LBmc = "管理商品辅助信息"
                        Case "客户"
                            LBmc = "管理客户类别"
                        Case "供应商"
                            LBmc = "管理供应商类别"
                    End Select


                    If LBmc = "" Then
                    Else
                        If LBmc <> "" Then
                            If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx(LBmc, True, "") = False Then
                                Exit Sub
                            End If
                        End If


                    End If
                    If MyProg.Mdl_公共子程序.LB_Add(Me.Text, _Item_Type) = False Then
                        Exit Sub
                    End If
                    ' After a successful add, the data is read again and fill_data rebuilds the
                    ' tree and lists so the new name can be found.
                    Call Mdl_填充.SysVal_read(_Item_Type)
                    fill_data(_Item_Type, _Allow_New_LB_Flag)
                    Me.Focus()
                    Exit Sub
                Else
                    Me.Text = ""
                    Me.Focus()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("onvalidated err:" & vbCrLf & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Depth-first search over every level, comparing lowercased text and stopping at the first
    ''' match; an empty collection gives False.
    ''' </summary>
    Private Function CheckAllNodesFindName(ByVal nodes As TreeNodeCollection, ByVal FindLBname As String) As Boolean
        Dim FindNodeName As String = FindLBname.ToLower
        Dim pNodeName As String
        Dim pNode As TreeNode
        For Each pNode In nodes
            pNodeName = pNode.Text.ToLower
            If pNodeName = FindNodeName Then
                Return True
            Else
                If CheckAllNodesFindName(pNode.Nodes, FindLBname) = True Then
                    Return True
                End If
            End If
        Next
        Return False
    End Function

    Public Sub New()

        _treeView.BorderStyle = BorderStyle.None
        AddHandler _treeView.AfterSelect, AddressOf treeview_AfterSelect
        AddHandler _treeView.DoubleClick, AddressOf treeView_DoubleClick
        AddHandler _treeView.KeyDown, AddressOf treeView_keydown
        treeViewHost = New ToolStripControlHost(_treeView)
        dropDown = New ToolStripDropDown()
        AddHandler dropDown.Closed, AddressOf dropDown_Closed

        ' AutoSize is off so the fixed sizes set in init are kept.
        dropDown.AutoSize = False
        dropDown.Items.Add(treeViewHost)
        dropDown.AutoClose = True
    End Sub

    Public ReadOnly Property TreeView() As System.Windows.Forms.TreeView
        Get
            Return DirectCast(treeViewHost.Control, TreeView)
        End Get
    End Property

    Public ReadOnly Property SelectedNode() As TreeNode
        Get
            Return Me.TreeView.SelectedNode
        End Get
    End Property

    Private Sub ShowDropDown()
        If dropDown IsNot Nothing Then
            If disp_downitem_flag = False Then
                ' Opens just below the box. If the drop-down is already open, a click on the box
                ' first closes it through AutoClose, and dropDown_Closed leaves the flag True, so
                ' this call then takes the Close branch.
                dropDown.Show(Me, 0, Me.Height)
                disp_downitem_flag = True
            Else
                dropDown.Close()
                disp_downitem_flag = False
            End If
        End If
    End Sub


    Public Sub treeView_keydown(sender As Object, e As KeyEventArgs)
        ' Enter closes the tree and puts focus back in the box; other keys are left to the tree.
        If e.KeyCode = Keys.Enter Then
            Me.dropDown.Close()
            Me.disp_downitem_flag = False
            Me.Focus()
        End If

    End Sub
    Public Sub treeView_DoubleClick(sender As Object, e As EventArgs)
        Me.dropDown.Close()
        disp_downitem_flag = False
    End Sub
    Private Sub dropDown_Closed(sender As Object, e As ToolStripDropDownClosedEventArgs)
        ' A click on the box itself keeps the flag so that click only closes the tree.
        If Not Me.RectangleToScreen(Me.ClientRectangle).Contains(Control.MousePosition) Then
            disp_downitem_flag = False
        End If
    End Sub
    Public Sub treeview_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs)
        ' Any selection, whether by mouse or arrow keys, copies the node's text into the box.
        Me.Text = TreeView.SelectedNode.Text
    End Sub

    Public Shared Function HIWORD(ByVal n As Integer) As Integer
        Return (n >> 16) And &HFFFF
    End Function

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Left clicks are not passed on to the base control, so the native list does not open;
        ' each click toggles the tree drop-down instead.
        If m.Msg = WM_LBUTTONDBLCLK OrElse m.Msg = WM_LBUTTONDOWN Then
            ShowDropDown()
        Else
            MyBase.WndProc(m)
        End If
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If dropDown IsNot Nothing Then
                ' TreeView returns the same control that got these handlers in the constructor.
                ' Setting dropDown to Nothing stops a second Dispose from repeating this work.
                RemoveHandler TreeView.AfterSelect, AddressOf treeview_AfterSelect
                RemoveHandler TreeView.DoubleClick, AddressOf treeView_DoubleClick
                RemoveHandler TreeView.KeyDown, AddressOf treeView_keydown
                RemoveHandler dropDown.Closed, AddressOf dropDown_Closed
                dropDown.Dispose()
                dropDown = Nothing
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
