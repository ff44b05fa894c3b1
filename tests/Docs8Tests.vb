Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports Mono.Data.Sqlite
Imports WindowsApplication1

''' <summary>
''' Issue 8's windows on the seed data, after the program's own start (data files, system values,
''' login as 管理员): the stock-loss document frmkcbs with its audit window Frmdjsh, and the daily
''' sales report frmreport_xsrbb.
''' </summary>
Public Class Docs8Tests
    Implements IDisposable
    Private Shared ReadOnly Program As Assembly = GetType(frmkcbs).Assembly
    Private Shared ReadOnly Main_Db As String = Path.Combine(Application.StartupPath, "bkdata.mdb")

    Public Sub New()
        TestData.ResetDataFiles()
        Program002.StartAndLogIn()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Program002.CloseDatabases()
    End Sub

    Private Shared Function Global_(ByVal ModuleName As String, ByVal Name As String) As Object
        Return Program.GetType("WindowsApplication1." & ModuleName).GetField(Name).GetValue(Nothing)
    End Function
    Private Shared Sub Exec(ByVal Sql As String)
        Using cn As New SqliteConnection("Data Source=" & Main_Db)
            cn.Open()
            Using cmd = cn.CreateCommand()
                cmd.CommandText = Sql
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    Private Shared Function Stock() As Decimal
        Return CDec(ToolForms.ReadOne(Main_Db, "select 数量 from [book仓库] where bkid=1 and 仓库='总店仓库'"))
    End Function

    ''' <summary>
    ''' Answers the dialogs of a save: the save type (pending), Yes to ending the opening period, to a void and to closing, No to the
    ''' print question, OK to the rest.
    ''' </summary>
    Private Class Answers
        Implements IDisposable
        Public ReadOnly Messages As New List(Of String)
        Private ReadOnly Done As New HashSet(Of Form)
        Private WithEvents Ticker As New Timer With {.Interval = 50}
        Public Sub New()
            Ticker.Start()
        End Sub
        Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
            For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso Not Done.Contains(x)).ToList()
                Done.Add(f)
                If TypeOf f Is Frmdjsavetype_select Then f.Controls.Find("BtnNo", True).Single().Select() : CType(f.Controls.Find("BtnNo", True).Single(), Button).PerformClick() : Continue For
                Dim text As String = f.GetType().GetField("msgbox_text", ToolForms.Hidden Or BindingFlags.DeclaredOnly)?.GetValue(f)
                Messages.Add(If(text, f.GetType().Name & ":" & f.Text))
                Dim buttons = f.Controls.OfType(Of Button)().ToList()
                Dim reply = If(buttons.Any(Function(b) b.Text = "Yes"), If(text IsNot Nothing AndAlso (text.Contains("作废") OrElse text.Contains("结束期初") OrElse text.Contains("关闭")), "Yes", "No"), "OK")
                buttons.First(Function(b) b.Text = reply OrElse b.Text = "Cancel").PerformClick()
            Next
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            Ticker.Dispose()
        End Sub
    End Class

    <Fact>
    Public Sub LossDocument_SavedPending_AuditedTakesStock_VoidPutsItBack()
        Exec("insert into bookinfo (bkid,条形码,品名,单位,类别,单价,成本单价,数量,库存提醒,停用,删除) values (1,'9787000000011','报损测试书','本','图书',10,6,10,0,0,0)")
        Exec("insert into [book仓库] (bkid,仓库,数量) values (1,'总店仓库',10)")
        Using answers As New Answers()
            Dim f As New frmkcbs(True)
            Assert.True(f.Set_Window_Work_State("新增"))
            f.Show()
            Dim Row As Object = Activator.CreateInstance(Program.GetType("WindowsApplication1.Mdl_全局变量+_Ret_Input_Val"))
            Row.Bkid = 1 : Row.sl = 3D : Row.Bz = ""
            Assert.True(GetType(frmkcbs).GetMethod("Add_row", ToolForms.Hidden).Invoke(f, New Object() {Row, False}))
            Dim Ydd As String = GetType(frmkcbs).GetMethod("Save_dj", ToolForms.Hidden).Invoke(f, New Object() {False})
            Assert.True(Ydd <> "", String.Join(" | ", answers.Messages))
            f.Close()
            ' A pending document moves no stock.
            Assert.Equal(10D, Stock())
            Assert.Equal(1L, ToolForms.ReadOne(Main_Db, "select count(*) from [报损待审核单] where 单据编号=@p", Ydd))

            Dim sh As New Frmdjsh(Global_("Mdl_全局变量", "YwDj_Type").Bs_zsd, New String() {Ydd})
            sh.Show()
            CType(sh.Controls.Find("Btnsh", True).Single(), Button).PerformClick()
            Assert.Equal(DialogResult.OK, sh.DialogResult)
            sh.Dispose()
            Dim Zsd As String = ToolForms.ReadOne(Main_Db, "select 单据编号 from [报损单] where bkid=1")
            Assert.True(Zsd IsNot Nothing, String.Join(" | ", answers.Messages))
            Assert.Equal(7D, Stock())
            Assert.Equal(0L, ToolForms.ReadOne(Main_Db, "select count(*) from [报损待审核单]"))

            Dim v As New frmkcbs(True)
            Assert.True(v.Dj_ZF(Zsd))
            v.Dispose()
            Assert.Equal(10D, Stock())
            Assert.Equal(Global_("Mdl_全局变量", "YwDj_Zt").ZFDJ, ToolForms.ReadOne(Main_Db, "select 作废 from [报损单] where 单据编号=@p", Zsd))
        End Using
    End Sub

    <Fact>
    Public Sub DailySalesReport_TotalsTakeReturnsOffTheSales()
        Dim Day As String = Today.ToString("yyyy-MM-dd")
        Exec("insert into 零售总表 (单据编号,日期,门店名称,退货,合计金额,合计成本金额,合计毛利金额,工号) values ('LS1','" & Day & " 09:00:00','总店','销售',100,60,40,'管理员')")
        Exec("insert into 零售总表 (单据编号,日期,门店名称,退货,合计金额,合计成本金额,合计毛利金额,工号) values ('LS2','" & Day & " 10:00:00','总店','退货',-20,-12,-8,'管理员')")
        Exec("insert into 批发总表 (单据编号,日期,门店名称,退货,合计实洋,合计成本金额,合计毛利金额,工号,作废) values ('PF1','" & Day & " 11:00:00','总店','销售',50,30,20,'管理员','" & Global_("Mdl_全局变量", "YwDj_Zt").YXDJ & "')")
        Exec("insert into 零售总表 (单据编号,日期,门店名称,退货,合计金额,合计成本金额,合计毛利金额,工号) values ('LS3','2000-01-01 10:00:00','总店','销售',999,1,1,'管理员')")
        Dim f As New frmreport_xsrbb
        f.Show()
        CType(ToolForms.Ctl(f, "dtprq"), DateTimePicker).Value = Today
        ToolForms.Ctl(f, "cmbStoreName").Text = "" : ToolForms.Ctl(f, "cmbgh").Text = "" : ToolForms.Ctl(f, "cmbywtype").Text = "所有业务"
        f.Find_sp()
        Dim Dgv = CType(ToolForms.Ctl(f, "DGV"), DataGridView)
        Dim Total = Dgv.Rows(Dgv.Rows.Count - 1)
        Assert.Equal(4, Dgv.Rows.Count)
        Assert.Equal(150D, CDec(Total.Cells("销售货款").Value))
        Assert.Equal(20D, CDec(Total.Cells("销售退货").Value))
        Assert.Equal(130D, CDec(Total.Cells("实际销售").Value))
        Assert.Equal(52D, CDec(Total.Cells("销售毛利").Value))
        f.Dispose()
    End Sub
End Class
