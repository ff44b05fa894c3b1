''' <summary>
''' Contract that MyDB forwards each of its database calls to, so the same SQL text can run over an
''' OLE DB or a SqlClient connection. The RunSql overloads differ only in the ByRef result they
''' fill: a reader, a filled DataSet, an affected-row count, or nothing. BeginTransaction, Commit
''' and Rollback bracket later calls on the same connection.
''' </summary>
Public Interface DBInterface

    Sub RunSql(ByVal sql As String, ByRef Reader As IDataReader)


    Sub RunSql(ByVal sql As String, ByRef pds As DataSet)


    Sub RunSql(ByVal sql As String, ByRef RowNum As Integer)

    Sub RunSql(ByVal sql As String)
    Function GetOneData(ByVal sql As String) As Object
    Function DB_Table_Check_exist(ByVal TabName As String) As Object
    Function DB_Table_add(ByVal TabName As String, ByVal Field_name As String(), ByVal Field_type As String()) As Object
    Function DB_Table_del(ByVal TabName As String) As Object
    Function DB_Field_Check_exist(ByVal TabName As String, ByVal Field_name As String) As Object
    Function DB_field_add(ByVal TabName As String, ByVal Field_name As String, ByVal Field_type As String) As Object
    Function DB_field_del(ByVal TabName As String, ByVal Field_name As String) As Object
    Function DB_Ret_ALL_TableName(ByRef TableName As String()) As Boolean
    Sub BeginTransaction()

    Sub Rollback()

    Sub Commit()
    Sub Close()


    Function Get_Oledb(ByRef Cn As OleDb.OleDbConnection) As Boolean
End Interface
