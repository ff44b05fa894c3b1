' Restores a TreeView's expanded state by expanding each node whose name is in the stored expand
' list, walking the tree depth-first, and also saves the checkbox setting; Option Compare Text
' makes these name matches case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class frmDoc_Find
    Inherits System.Windows.Forms.Form

#Region "菜单设置"
#End Region

    Private Sub PrintRecursive_load(ByVal tns As TreeNode)
        Dim tn As TreeNode
        Dim i As Integer

        For Each tn In tns.Nodes
            For i = 0 To Doc_Find_Tree_expand_Nodes_num
                If tn.Name = Doc_Find_Tree_expand_Nodes_name(i) Then tn.Expand()
            Next
            ' Recursion goes into every child whether or not it matched, so listed nodes deep in
            ' the tree are also reached.
            PrintRecursive_load(tn)
        Next
    End Sub
    Private Sub Tvlb_load_expand(ByVal TV As System.Windows.Forms.TreeView)
        Dim tn As TreeNode
        Dim i As Integer
        ' A stored upper index of -1 means the list is empty; otherwise indices 0 through that
        ' value are all checked.
        If Doc_Find_Tree_expand_Nodes_num = -1 Then Exit Sub

        For Each tn In TV.Nodes
            For i = 0 To Doc_Find_Tree_expand_Nodes_num
                If tn.Name = Doc_Find_Tree_expand_Nodes_name(i) Then tn.Expand()
            Next
            PrintRecursive_load(tn)
        Next
    End Sub
    Private Sub chkdoc_find_dt_save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkdoc_find_dt_save.Click
        ' Stores 1 when checked and 0 otherwise, then persists that value as text under the same
        ' name.
        LOC_int_doc_find_dt_save = IIf(chkdoc_find_dt_save.Checked = True, 1, 0)
        write_gsxx_simp_para("LOC_int_doc_find_dt_save", CStr(LOC_int_doc_find_dt_save))

    End Sub

End Class
