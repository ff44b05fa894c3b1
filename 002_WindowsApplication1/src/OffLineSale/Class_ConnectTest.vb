Option Compare Text

Namespace OffLineSale

    ''' <summary>
    ''' Tests whether a database can be opened, giving up after the given number of
    ''' seconds so an unreachable server does not hang the caller.
    ''' </summary>
    Public Class Class_ConnectTest

        Public Function ConnectTest(ByVal DBType As String, ByVal DBName As String, ByVal DBUser As String, ByVal DBPwd As String, ByVal DBServer As String, ByVal TimeOut_Seconds As Integer) As Boolean
            Dim Ok As Boolean = False
            Dim Db As New MyDB
            Dim T As New System.Threading.Thread(Sub()
                                                     Try
                                                         ' MyDB opens the connection at once and throws when it can't.
                                                         Ok = Db.OpenDb(DBType, DBName, DBUser, DBPwd, DBServer)
                                                     Catch ex As Exception
                                                         Ok = False
                                                     End Try
                                                 End Sub)
            T.IsBackground = True
            T.Start()
            If Not T.Join(TimeOut_Seconds * 1000) Then Return False
            Try
                Db.Close()
            Catch ex As Exception
            End Try
            Return Ok
        End Function

    End Class

End Namespace
