' Reads and deletes orders waiting in the import tables 单据待处理导入汇总 (headers) and 单据待处理导入明细 (items).
' read_dj loads one order's header and items into the module-level DJinfo, which callers read
' after a True result. deldj removes one order by number, or, when given an empty number, every
' order whose 业务类型 is not '自助下单'.
Option Compare Text

Imports WindowsApplication1.MyProg

Namespace Wxxcx
Module MDL_wxxcx
    Public Structure _djmx
        Public djbh As String
        Public bkid As Long
        Public txm As String
        Public sl As Decimal
        Public dj As Decimal
        Public zk As Decimal
        Public my As Decimal
        Public sy As Decimal
        Public bz As String
        Public sl2 As Decimal
    End Structure
    Public Structure _djzb
        Public send_rqsj As DateTime
        Public ywlx As String
        Public djbh As String
        Public hjsl As Decimal
        Public hjmy As Decimal
        Public hjsy As Decimal
        Public bz As String
        Public ckname As String
        Public send_id As String
        Public dwbh As String
        Public djmx() As _djmx
    End Structure
    ''' <summary>
    ''' Shared result of the latest read_dj call. A later call overwrites its fields, and a call
    ''' that fails partway can leave it partly overwritten.
    ''' </summary>
    Public DJinfo As _djzb

    Private Function Sql_Str(ByVal Val As String) As String
        Return Replace(Val, "'", "''")
    End Function

    Public Function deldj(ByVal djbh As String) As Boolean
        Try
            ' An empty djbh switches the filter from one order number to all rows except those
            ' with 业务类型 '自助下单', in both tables.
            CNmain.RunSql("delete * from 单据待处理导入汇总 " & IIf(djbh = "", " where 业务类型 <> '自助下单'", " where 单据编号='" & Sql_Str(djbh) & "'"))
            CNmain.RunSql("delete * from 单据待处理导入明细 " & IIf(djbh = "", " where 业务类型 <> '自助下单'", " where 单据编号='" & Sql_Str(djbh) & "'"))
            Return True
        Catch ex As Exception
            MessageBox.Show("传入单据删除失败!" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    Public Function read_dj(ByVal djbh As String) As Boolean
        Dim strsql As String
        Dim rs As OleDb.OleDbDataReader = Nothing
        Dim recnum As Integer
        Try
            ' An empty number is rejected before any query runs.
            If djbh = "" Then
                MessageBox.Show("请先选择表格中的单据！")
                Return False
            End If


            strsql = ""
            strsql = "select 传入时间,业务类型,单据编号,合计数量,合计码洋,合计金额,备注,仓库,传入帐号,单位编号"
            strsql = strsql & " from 单据待处理导入汇总 where 单据编号='" & Sql_Str(djbh) & "'"

            If Not IsNothing(rs) Then
                rs.Close()
            End If
            CNmain.RunSql(strsql, rs)

            ' A missing header returns False without a message and leaves DJinfo unchanged.
            If Not rs.HasRows Then
                Return False
            End If

            rs.Read()

            DJinfo.send_rqsj = OC_DbFiledVal_Ret_DateVal(rs("传入时间"))
            DJinfo.ywlx = rs("业务类型")
            DJinfo.djbh = rs("单据编号")
            ' These columns are assigned without the null helpers used for 备注 and 仓库, so a NULL
            ' value raises an exception and the Catch returns False.
            DJinfo.hjsl = rs("合计数量")
            DJinfo.hjsy = rs("合计金额")
            DJinfo.hjmy = rs("合计码洋")
            DJinfo.bz = OC_DbFiledVal_Ret_StrVal(rs("备注"))
            DJinfo.ckname = OC_DbFiledVal_Ret_StrVal(rs("仓库"))
            DJinfo.send_id = rs("传入帐号")
            DJinfo.dwbh = rs("单位编号")

            ' Items are read in ascending id order, so djmx keeps that order.
            strsql = "select 单据编号,[bkid],条形码,[数量],[单价],[折扣],[金额],[备注],数量2,码洋"
            strsql = strsql & " from 单据待处理导入明细 where 单据编号='" & Sql_Str(djbh) & "'  order by id"

            If Not IsNothing(rs) Then
                rs.Close()
            End If
            CNmain.RunSql(strsql, rs)


            ' Starts at -1 so the first item lands at index 0. djmx is cleared first, so an order
            ' with no item rows leaves it Nothing.
            recnum = -1
            DJinfo.djmx = Nothing
            Do While rs.Read()
                recnum = recnum + 1
                ReDim Preserve DJinfo.djmx(recnum)
                With DJinfo.djmx(recnum)
                    .djbh = rs("单据编号")
                    .bkid = rs("bkid")
                    .txm = rs("条形码")

                    .sl = rs("数量")
                    .dj = rs("单价")
                    .zk = rs("折扣")
                    .my = rs("码洋")
                    .sy = rs("金额")

                    .bz = OC_DbFiledVal_Ret_StrVal(rs("备注"))
                    .sl2 = rs("数量2")
                End With
            Loop
            Return True
        Catch ex As Exception
            MessageBox.Show("读取单据失败!" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(rs) Then
                rs.Close()
            End If
        End Try
    End Function

End Module
End Namespace
