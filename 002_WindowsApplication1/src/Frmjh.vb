Option Compare Text

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports sql_cmd = System.Data.SqlClient.SqlCommand
Imports sql_da = System.Data.SqlClient.SqlDataAdapter
Imports sql_dr = System.Data.SqlClient.SqlDataReader
Imports sql_con = System.Data.SqlClient.SqlConnection

Imports WindowsApplication1.Class_CKQX

Partial Public Class Frmjh

    ''' <summary>
    ''' Option Compare Text is set, so string comparisons of this mode written in this file ignore
    ''' case.
    ''' </summary>
    Private _Cur_Dj_Type As String '当前单据model:新增、修改、只读



    '显示区域的字段信息

    Private _Th_Flag As Boolean
    Private _Zf_Flag As Boolean
    ''' <summary>
    ''' Declared without bounds, so it stays Nothing until assigned or ReDim'd, and indexing it
    ''' earlier throws.
    ''' </summary>
    Private Check_Kcsl_Bkid() As Long
    Private Check_Kcsl_SL() As Decimal

End Class
