Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports WindowsApplication1

''' <summary>
''' The daily sales report frmreport_xsrbb on the seed data, after the program's own start
''' (data files, system values, login as 管理员).
''' </summary>
Public Class DailySalesReportTests
    Implements IDisposable
    ''' <summary>
    ''' Global_ resolves module types by name from this assembly, the one that holds the report
    ''' form.
    ''' </summary>
    Private Shared ReadOnly Program As Assembly = GetType(frmreport_xsrbb).Assembly
    Private Shared ReadOnly Main_Db As String = Path.Combine(Application.StartupPath, "bkdata.mdb")

    ''' <summary>
    ''' xUnit builds a fresh instance for each fact, so every test starts from reset seed files and
    ''' a completed start-up and login.
    ''' </summary>
    Public Sub New()
        TestData.ResetDataFiles()
        Program002.StartAndLogIn()
    End Sub

    ''' <summary>
    ''' This runs after each fact and closes the databases the login opened, so the next constructor
    ''' can reset the files.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Program002.CloseDatabases()
    End Sub

    ''' <summary>
    ''' This reads a shared field of a program module by reflection; GetValue(Nothing) only works
    ''' for Shared fields, and the type name gets the WindowsApplication1 namespace prefixed.
    ''' </summary>
    Private Shared Function Global_(ByVal ModuleName As String, ByVal Name As String) As Object
        Return Program.GetType("WindowsApplication1." & ModuleName).GetField(Name).GetValue(Nothing)
    End Function
    Private Shared Sub Exec(ByVal Sql As String)
        ToolForms.ReadOne(Main_Db, Sql)
    End Sub
    <Fact>
    Public Sub DailySalesReport_TotalsTakeReturnsOffTheSales()
        Dim Day As String = Today.ToString("yyyy-MM-dd")
        ' Today's rows give sales of 100 (LS1) plus 50 (PF1), which makes 150; the LS2 return of
        ' -20 shows as 20, leaving 130 actual; gross profit is 40 - 8 + 20 = 52.
        Exec("insert into 零售总表 (单据编号,日期,门店名称,退货,合计金额,合计成本金额,合计毛利金额,工号) values ('LS1','" & Day & " 09:00:00','总店','销售',100,60,40,'管理员')")
        Exec("insert into 零售总表 (单据编号,日期,门店名称,退货,合计金额,合计成本金额,合计毛利金额,工号) values ('LS2','" & Day & " 10:00:00','总店','退货',-20,-12,-8,'管理员')")
        ' 作废 is given the program's own YwDj_Zt.YXDJ value, so the test uses whatever state the
        ' program itself writes.
        Exec("insert into 批发总表 (单据编号,日期,门店名称,退货,合计实洋,合计成本金额,合计毛利金额,工号,作废) values ('PF1','" & Day & " 11:00:00','总店','销售',50,30,20,'管理员','" & Global_("Mdl_全局变量", "YwDj_Zt").YXDJ & "')")
        ' LS3 is dated 2000-01-01, outside the chosen day, so it must stay out of both the rows
        ' and the totals.
        Exec("insert into 零售总表 (单据编号,日期,门店名称,退货,合计金额,合计成本金额,合计毛利金额,工号) values ('LS3','2000-01-01 10:00:00','总店','销售',999,1,1,'管理员')")
        Dim f As New frmreport_xsrbb
        f.Show()
        CType(ToolForms.Ctl(f, "dtprq"), DateTimePicker).Value = Today
        ' A blank store and blank 工号 together with 所有业务 leave both the retail and the wholesale
        ' rows in the query.
        ToolForms.Ctl(f, "cmbStoreName").Text = "" : ToolForms.Ctl(f, "cmbgh").Text = "" : ToolForms.Ctl(f, "cmbywtype").Text = "所有业务"
        f.Find_sp()
        Dim Dgv = CType(ToolForms.Ctl(f, "DGV"), DataGridView)
        Dim Total = Dgv.Rows(Dgv.Rows.Count - 1)
        ' Four rows are today's LS1, LS2 and PF1 plus the total row, which is the last one.
        Assert.Equal(4, Dgv.Rows.Count)
        Assert.Equal(150D, CDec(Total.Cells("销售货款").Value))
        Assert.Equal(20D, CDec(Total.Cells("销售退货").Value))
        Assert.Equal(130D, CDec(Total.Cells("实际销售").Value))
        Assert.Equal(52D, CDec(Total.Cells("销售毛利").Value))
        f.Dispose()
    End Sub
End Class
