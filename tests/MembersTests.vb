Imports System.IO
Imports System.Reflection
Imports WindowsApplication1

''' <summary>
''' 002's customer and supplier files (客户信息/供应商信息) through frmkh/frmgys, as the main window
''' opens them after the seed operator logs in: a record is added, changed and deleted.
''' </summary>
Public Class MembersTests
    Implements IDisposable

    Public Sub New()
        TestData.ResetDataFiles()
        Program002.StartAndLogIn()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Program002.CloseDatabases()
    End Sub

    ''' <summary>A module member of 002 (its modules are Friend): the static method or field of that name.</summary>
    Private Shared Function Member(ByVal name As String) As MemberInfo
        For Each t In GetType(MyDB).Assembly.GetTypes()
            For Each m In t.GetMember(name, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static)
                Return m
            Next
        Next
        Throw New MissingMemberException(name)
    End Function

    Private Shared Function Run(ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return CType(Member(name), MethodInfo).Invoke(Nothing, args)
    End Function

    Private Shared Function Global_(ByVal name As String) As Object
        Return CType(Member(name), FieldInfo).GetValue(Nothing)
    End Function

    Private Shared Function Ctl(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Function Count(ByVal sql As String) As Integer
        Return CInt(CType(Global_("CNmain"), MyDB).GetOneData(sql))
    End Function

    ''' <summary>Types a code and a name, adds, loads it back, renames, changes, then deletes.</summary>
    Private Shared Sub AddChangeDelete(ByVal f As Form, ByVal table As String, ByVal bhCol As String, ByVal mcCol As String, ByVal bh As String)
        Using answers As New ToolDialogAnswers("Yes")
            f.Show()
            Application.DoEvents()
            Ctl(Of TextBox)(f, "Txtbh").Text = bh
            Ctl(Of TextBox)(f, "TxtMc").Text = "测试单位"
            Ctl(Of Button)(f, "BtnAdd").PerformClick()
            Assert.Equal(1, Count("select count(*) from [" & table & "] where [" & bhCol & "]='" & bh & "' and [" & mcCol & "]='测试单位'"))

            f.GetType().GetMethod(If(table = "客户信息", "Load_Khxx", "Load_gysxx")).Invoke(f, New Object() {bh, True})
            Ctl(Of TextBox)(f, "TxtMc").Text = "测试单位二"
            Ctl(Of Button)(f, "BtnChg").PerformClick()
            Assert.Equal(1, Count("select count(*) from [" & table & "] where [" & bhCol & "]='" & bh & "' and [" & mcCol & "]='测试单位二'"))

            Ctl(Of TextBox)(f, "Txtbh").Text = bh
            Ctl(Of Button)(f, "BtnDel").PerformClick()
            Assert.Equal(0, Count("select count(*) from [" & table & "] where [" & bhCol & "]='" & bh & "'"))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub CustomerIsAddedChangedAndDeleted()
        AddChangeDelete(New frmkh(""), "客户信息", "客户编号", "客户", "KHTEST1")
    End Sub

    <Fact>
    Public Sub SupplierIsAddedChangedAndDeleted()
        AddChangeDelete(New frmgys(""), "供应商信息", "供应商编号", "供应商", "GYSTEST1")
    End Sub
    ''' <summary>Raises Validated on a box, as leaving it does.</summary>
    Private Shared Sub Leave(ByVal f As Form, ByVal name As String, ByVal text As String)
        Dim t = Ctl(Of TextBox)(f, name)
        t.Text = text
        GetType(Control).GetMethod("OnValidated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(t, New Object() {EventArgs.Empty})
    End Sub

    Private Shared Function Val_(ByVal f As Form, ByVal name As String) As Decimal
        Return CDec(Ctl(Of TextBox)(f, name).Text)
    End Function

    <Fact>
    Public Sub ProductFileRecomputesPricesAndDiscountsOnLeavingEachField()
        Using answers As New ToolDialogAnswers()
            Dim f As FrmDOC = New Class_SP().OPEN_window_SP_Add(False, "", False)
            Leave(f, "txtdj", "40")
            Leave(f, "Txtlszk", "0.85")
            Assert.Equal(34D, Val_(f, "txtlsdj"))
            Leave(f, "txtpfdj1", "30")
            Assert.Equal(0.75D, Val_(f, "Txtpfzk1"))
            ' A new list price rebuilds every price from its discount.
            Leave(f, "txtdj", "50")
            Assert.Equal(42.5D, Val_(f, "txtlsdj"))
            Assert.Equal(37.5D, Val_(f, "txtpfdj1"))
            ' With no list price, a price gives discount 1.
            Leave(f, "txtdj", "0")
            Leave(f, "txthydj", "12")
            Assert.Equal(1D, Val_(f, "txthyzk"))
            f.Close()
        End Using
    End Sub
    ''' <summary>A product added in the product file (code 6900000000001, list price 10); returns its bkid.</summary>
    Private Shared Function AddProduct() As Long
        Dim d As FrmDOC = New Class_SP().OPEN_window_SP_Add(False, "", False)
        Ctl(Of TextBox)(d, "TxtTxm").Text = "6900000000001"
        Ctl(Of TextBox)(d, "txtspmc").Text = "测试商品"
        Ctl(Of Control)(d, "CmbLb").Text = "图书"
        Leave(d, "txtdj", "10")
        d.GetType().GetMethod("BtnAdd_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(d, New Object() {Nothing, EventArgs.Empty})
        d.Close()
        Return CLng(CType(Global_("CNmain"), MyDB).GetOneData("select bkid from bookinfo where 条形码='6900000000001'"))
    End Function

    ''' <summary>One line of Qty units as the import hands products to a document (MyInData's IN_ arrays).</summary>
    Private Shared Sub OneLine(ByVal bkid As Long, ByVal qty As Decimal)
        CType(Member("IN_Rec_num"), FieldInfo).SetValue(Nothing, 0)
        CType(Member("IN_bkid"), FieldInfo).SetValue(Nothing, New Long() {bkid})
        CType(Member("IN_SL"), FieldInfo).SetValue(Nothing, New Decimal() {qty})
        CType(Member("IN_DJ"), FieldInfo).SetValue(Nothing, New Decimal() {0D})
        CType(Member("IN_ZK"), FieldInfo).SetValue(Nothing, New Decimal() {1D})
    End Sub

    <Fact>
    Public Sub PurchaseAndWholesaleDocumentsAreSavedAndStockFollows()
        ' Replies: the new category is not kept, the opening phase ends on the first save.
        Using answers As New ToolDialogAnswers("No", "Yes")
            Dim g As New Class_GYS
            g.Gysxx.gysbh = "G1" : g.Gysxx.gysmc = "供应商一"
            Assert.True(g.Gys_Add("增加供应商"))
            Dim k As New Class_Kh
            k.Khxx.Khbh = "K1" : k.Khxx.Khmc = "客户一"
            Assert.True(k.KH_Add("增加客户"))
            Dim bkid = AddProduct()

            Dim jh = CType(Run("Creat_New_Windows_Cg_jh", "G1"), Frmjh)
            OneLine(bkid, 5D)
            Assert.True(jh.IN_Add_SP(False, False))
            Assert.Equal(50D, Val_(jh, "txthjsy"))
            Dim jhbh = jh.Djsh("")
            jh.Close()
            Assert.Equal(1, Count("select count(*) from [进货总表] where [单据编号]='" & jhbh & "' and [供应商编号]='G1' and [合计实洋]=50"))
            Assert.Equal(5, Count("select sum([数量]) from [book仓库] where [bkid]=" & bkid))

            Dim pf = CType(Run("Creat_New_Windows_pf_xs", "K1"), frmpf)
            OneLine(bkid, 2D)
            Assert.True(pf.IN_Add_SP(False, False))
            Assert.Equal(20D, Val_(pf, "txthjsy"))
            Dim pfbh = pf.Djsh("")
            pf.Close()
            Assert.Equal(1, Count("select count(*) from [批发总表] where [单据编号]='" & pfbh & "' and [客户编号]='K1' and [合计实洋]=20"))
            Assert.Equal(3, Count("select sum([数量]) from [book仓库] where [bkid]=" & bkid))
        End Using
    End Sub
End Class
