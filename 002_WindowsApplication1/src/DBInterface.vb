' Declares a contract for running SQL against a database and handing back results through ByRef
' reader, DataSet or row-count arguments, along with table and field schema checks and changes,
' transaction control, closing, and access to the OleDb connection.
Imports System
Imports System.Data
Imports System.Data.OleDb
Public Interface DBInterface
    ''' <summary>
    ''' The RunSql overloads differ only in which ByRef argument receives the result, and the last
    ''' overload returns nothing.
    ''' </summary>
    Sub RunSql(ByVal sql As String, ByRef Reader As IDataReader)
    Sub RunSql(ByVal sql As String, ByRef pds As DataSet)
    Sub RunSql(ByVal sql As String, ByRef RowNum As Integer)
    Sub RunSql(ByVal sql As String)
    Function GetOneData(ByVal sql As String)
    '判断数据库中表是否已经存在
    Function DB_Table_Check_exist(ByVal TabName As String)
    '增加一个表
    Function DB_Table_add(ByVal TabName As String, ByVal Field_name() As String, ByVal Field_type() As String)
    '删除一个表
    Function DB_Table_del(ByVal TabName As String)
    '判断字段是否已经存在
    Function DB_Field_Check_exist(ByVal TabName As String, ByVal Field_name As String)
    Function DB_field_add(ByVal TabName As String, ByVal Field_name As String, ByVal Field_type As String)
    Function DB_field_del(ByVal TabName As String, ByVal Field_name As String)
    Function DB_Ret_ALL_TableName(ByRef TableName() As String) As Boolean
    Sub BeginTransaction()
    Sub Rollback()
    Sub Commit()
    Sub Close()
    ''' <summary>
    ''' Supplies the connection through the ByRef argument and reports success.
    ''' </summary>
    Function Get_Oledb(ByRef Cn As OleDbConnection) As Boolean
End Interface
