' Stand-in for System.Data.SqlClient as DBSqlServer calls it: the same SQLite-backed SQL Server
' catalogs as the OleDb stand-in (OleDb.vb), only the members the code calls. Readers come back
' as the OleDb stand-in's reader, so they can be handed back through ByRef IDataReader.
Imports System.Data.OleDb

Namespace Global.System.Data.SqlClient

    Public NotInheritable Class SqlConnection
        Friend ReadOnly Inner As OleDbConnection

        Public Sub New(ByVal connectionString As String)
            Inner = New OleDbConnection(connectionString)
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Function BeginTransaction() As SqlTransaction
            Return New SqlTransaction(Inner.BeginTransaction())
        End Function
    End Class

    Public NotInheritable Class SqlTransaction
        Private ReadOnly _inner As OleDbTransaction

        Friend Sub New(ByVal inner As OleDbTransaction)
            _inner = inner
        End Sub

        Public Sub Commit()
            _inner.Commit()
        End Sub

        Public Sub Rollback()
            _inner.Rollback()
        End Sub
    End Class

    Public NotInheritable Class SqlCommand
        Public Property CommandText As String
        Public Property Connection As SqlConnection
        Public Property Transaction As SqlTransaction
        Public Property CommandTimeout As Integer = 30

        ''' <summary>
        ''' Transaction and CommandTimeout are ignored, unlike SqlClient, which enlists the command
        ''' in Transaction and throws when the connection's open transaction is not set.
        ''' </summary>
        Private Function Command() As OleDbCommand
            Return New OleDbCommand(CommandText, Connection.Inner)
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return Command().ExecuteReader()
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Command().ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return Command().ExecuteScalar()
        End Function
    End Class

    Public NotInheritable Class SqlDataAdapter
        Public Property SelectCommand As SqlCommand

        ''' <summary>
        ''' Unlike SqlClient, this Fill never opens a closed connection.
        ''' </summary>
        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Dim table = dataSet.Tables.Add("Table")
            table.Load(SelectCommand.ExecuteReader())
            Return table.Rows.Count
        End Function
    End Class

End Namespace
