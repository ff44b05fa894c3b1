Imports System.IO
Imports System.Reflection
Imports WindowsApplication1

''' <summary>
''' Printing through the report renderer (its stand-in, stubs/FastReport, writes what the program
''' registered to a text file in the folder printout beside the program).
''' </summary>
Public Class ReportTests
    Implements IDisposable

    Private Shared ReadOnly PrintOut As String = Path.Combine(Application.StartupPath, "printout")

    Public Sub New()
        TestData.ResetDataFiles()
        If Directory.Exists(PrintOut) Then Directory.Delete(PrintOut, True)
        Program002.StartAndLogIn()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Program002.CloseDatabases()
    End Sub

    ''' <summary>A module member of 002 (its modules are Friend).</summary>
    Private Shared Function Member(ByVal name As String) As MemberInfo
        Return GetType(MyDB).Assembly.GetTypes().SelectMany(Function(t) t.GetMember(name, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static)).First()
    End Function

    Private Shared Function Run(ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return CType(Member(name), MethodInfo).Invoke(Nothing, args)
    End Function

    <Fact>
    Public Sub PurchaseDocumentPrintsItsRows()
        Using answers As New ToolDialogAnswers("No")
            Dim g As New Class_GYS
            g.Gysxx.gysbh = "G1" : g.Gysxx.gysmc = "供应商一"
            Assert.True(g.Gys_Add("增加供应商"))
            Dim d As FrmDOC = New Class_SP().OPEN_window_SP_Add(False, "", False)
            ToolForms.Ctl(d, "TxtTxm").Text = "6900000000001"
            ToolForms.Ctl(d, "txtspmc").Text = "测试商品"
            ToolForms.Ctl(d, "CmbLb").Text = "图书"
            ToolForms.Ctl(d, "txtdj").Text = "10"
            d.GetType().GetMethod("BtnAdd_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(d, New Object() {Nothing, EventArgs.Empty})
            d.Close()
            Dim bkid = CLng(CType(CType(Member("CNmain"), FieldInfo).GetValue(Nothing), MyDB).GetOneData("select bkid from bookinfo where 条形码='6900000000001'"))

            Dim jh = CType(Run("Creat_New_Windows_Cg_jh", "G1"), Frmjh)
            CType(Member("IN_Rec_num"), FieldInfo).SetValue(Nothing, 0)
            CType(Member("IN_bkid"), FieldInfo).SetValue(Nothing, New Long() {bkid})
            CType(Member("IN_SL"), FieldInfo).SetValue(Nothing, New Decimal() {3D})
            CType(Member("IN_DJ"), FieldInfo).SetValue(Nothing, New Decimal() {10D})
            CType(Member("IN_ZK"), FieldInfo).SetValue(Nothing, New Decimal() {1D})
            Assert.True(jh.IN_Add_SP(False, False))
            Dim ywdj = CType(Member("YwDj_Type"), FieldInfo).GetValue(Nothing)
            jh.Prn_Dj(CStr(ywdj.GetType().GetField("Jh_zsd").GetValue(ywdj)), "测试打印机")
            jh.Close()
        End Using

        Dim printed = File.ReadAllText(Directory.GetFiles(PrintOut).Single())
        Assert.Contains("打印格式" & vbTab & "打印格式_进货单_A4_210x297.frx", printed)
        Assert.Contains("打印机" & vbTab & "测试打印机", printed)
        Assert.Contains("供应商一", printed)
        Dim rows = printed.Substring(printed.IndexOf("[明细记录]")).Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Contains("测试商品", rows(2))
    End Sub
End Class
