' Makes string comparisons case-insensitive and adds a public string array field to frmhyxx_find.
Option Compare Text
Imports System.Data.OleDb
Imports System.Text
Partial Public Class frmhyxx_find
    ''' <summary>
    ''' Declared without a size, so it stays Nothing until assigned.
    ''' </summary>
    Public Select_HY_2() As String
End Class
