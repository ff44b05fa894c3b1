Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Reflection

''' <summary>
''' 002's category and information lists as the main window's 基础数据维护 menu opens them
''' (MyProg's Set_Lb with frmlb, Set_info and Select_info with Frminfo) on the seed data, with the
''' dialogs answered as a user answers them.
''' </summary>
Public Class DialogsTests
    Private Shared ReadOnly Program As Assembly = GetType(WindowsApplication1.frmlb).Assembly
    Private ReadOnly Bkdata As String = Path.Combine(Application.StartupPath, "bkdata.mdb")

    Private Shared Function Run(ByVal moduleName As String, ByVal name As String, ByVal ParamArray args As Object()) As Object
        Return Program.GetType("WindowsApplication1." & moduleName).GetMethod(name, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, args)
    End Function

    ''' <summary>The pristine data files, opened as the program's start opens them.</summary>
    Private Shared Sub OpenData()
        TestData.ResetDataFiles()
        Run("Mdl_数据库相关", "DbSys_open")
        Run("Mdl_读系统表", "read_gsxx")
        ' The seed's first run keeps the main database beside the program, as frmmain's start does.
        Program.GetType("WindowsApplication1.Mdl_全局变量").GetField("LOC_Str_dbpath").SetValue(Nothing, Application.StartupPath)
        Run("Mdl_数据库相关", "DbMain_open")
    End Sub

    Private Function Category(ByVal name As String) As Object
        Return ToolForms.ReadOne(Bkdata, "select 类别层次 || ',' || 顺序 from 类别 where 项目='商品' and 类别=@p", name)
    End Function

    Private Shared Sub TypeName(ByVal f As Form, ByVal name As String)
        ToolForms.Ctl(f, "TxtMc").Text = name
        ToolForms.Click(f, "BtnSave")
    End Sub

    Private Shared Sub Pick(ByVal f As Form, ByVal name As String)
        Dim tv = CType(ToolForms.Ctl(f, "TVLB"), TreeView)
        tv.SelectedNode = tv.Nodes.Find(name, True).Single()
    End Sub

    <Fact>
    Public Sub Categories_AddRenameDelete_RefuseEmptyAndRepeatedNames()
        OpenData()
        Using u As New User()
            u.On("frmlb", Sub(f) ToolForms.Click(f, "BtnAdd"))
            u.On("frmlb_mc", Sub(f) TypeName(f, ""))
            u.On("frmlb_mc", Sub(f) TypeName(f, "文具"))
            u.On("frmlb", Sub(f)
                              Pick(f, "文具")
                              ToolForms.Click(f, "BtnAdd_Son")
                          End Sub)
            u.On("frmlb_mc", Sub(f) TypeName(f, "笔"))
            u.On("frmlb", Sub(f) ToolForms.Click(f, "BtnAdd"))
            u.On("frmlb_mc", Sub(f) TypeName(f, "文具"))
            u.On("frmlb", Sub(f)
                              Pick(f, "文具")
                              ToolForms.Click(f, "BtnChg")
                          End Sub)
            u.On("frmlb_mc", Sub(f) TypeName(f, "办公用品"))
            u.On("frmlb", Sub(f) ToolForms.Click(f, "Btnclose"))
            Run("MyProg.Mdl_公共子程序", "Set_Lb", "商品")
            Assert.Equal({"名称不可以为空！", "类别名称已存在，不可以有重复！"}, u.Messages)
        End Using
        Assert.Null(Category("文具"))
        Dim parent = CStr(Category("办公用品")).Split(","c)
        Dim child = CStr(Category("笔")).Split(","c)
        Assert.Equal({"1", "2"}, {parent(0), child(0)})
        Assert.Equal(CInt(parent(1)) + 1, CInt(child(1)))

        Using u As New User()
            u.Replies.Enqueue("Yes")
            u.On("frmlb", Sub(f)
                              Pick(f, "办公用品")
                              ToolForms.Click(f, "BtnDel")
                          End Sub)
            u.On("frmlb", Sub(f)
                              Pick(f, "笔")
                              ToolForms.Click(f, "BtnDel")
                          End Sub)
            u.On("frmlb", Sub(f) ToolForms.Click(f, "Btnclose"))
            Run("MyProg.Mdl_公共子程序", "Set_Lb", "商品")
            Assert.Equal("此类别下还有子类，请先删除子类！", u.Messages(0))
        End Using
        Assert.Null(Category("笔"))
        Assert.NotNull(Category("办公用品"))
    End Sub

    Private Shared Sub Rows(ByVal f As Form, ByVal ParamArray names As String())
        Dim dgv = CType(ToolForms.Ctl(f, "DGV"), DataGridView)
        Dim first = dgv.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("名称").Value) = "").Index
        For i = 0 To names.Length - 1
            dgv.Rows(first + i).Cells("名称").Value = names(i)
        Next
    End Sub

    Private Shared Sub PickRow(ByVal f As Form, ByVal name As String)
        Dim dgv = CType(ToolForms.Ctl(f, "DGV"), DataGridView)
        dgv.CurrentCell = dgv.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("名称").Value) = name).Cells("名称")
        ToolForms.Click(f, "Btnselect")
    End Sub

    <Fact>
    Public Sub InfoList_SavedAndPicked_RefusesRepeatedNameAndEmptyRow()
        OpenData()
        Using u As New User()
            u.On("Frminfo", Sub(f)
                                Rows(f, "甲级", "乙级", "甲级")
                                ToolForms.Click(f, "BtnSave")
                            End Sub)
            u.On("Frminfo", Sub(f)
                                Dim dgv = CType(ToolForms.Ctl(f, "DGV"), DataGridView)
                                dgv.Rows.Cast(Of DataGridViewRow)().Last(Function(r) CStr(r.Cells("名称").Value) = "甲级").Cells("名称").Value = ""
                                ToolForms.Click(f, "BtnSave")
                            End Sub)
            u.On("Frminfo", Sub(f) ToolForms.Click(f, "Btnclose"))
            Run("MyProg.Mdl_公共子程序", "Set_info", "信用等级")
            Assert.Equal({"名称:甲级 重复了！", "信息已保存！"}, u.Messages)
        End Using
        Assert.Equal(1L, ToolForms.ReadOne(Bkdata, "select count(*) from 类别 where 项目='信用等级' and 类别=@p", "甲级"))

        Dim picked As Object
        Using u As New User()
            u.On("Frminfo", Sub(f) PickRow(f, ""))
            u.On("Frminfo", Sub(f) PickRow(f, "乙级"))
            picked = Run("MyProg.Mdl_公共子程序", "Select_info", "信用等级")
        End Using
        Assert.Equal("乙级", picked)
    End Sub
End Class
