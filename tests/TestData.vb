Imports System.IO

''' <summary>The data files the programs open beside themselves, put back as the build wrote them.</summary>
Public Module TestData
    Public Sub ResetDataFiles()
        Dim here = System.Windows.Forms.Application.StartupPath
        For Each f In Directory.GetFiles(Path.Combine(here, "pristine"))
            File.Copy(f, Path.Combine(here, Path.GetFileName(f)), True)
        Next
    End Sub
End Module

''' <summary>002's module members (its modules are Friend) and its start as frmmain runs it.</summary>
Public Module Program002
    Public Function Member(ByVal name As String) As System.Reflection.MemberInfo
        Const Statics = System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Static
        Return GetType(WindowsApplication1.MyDB).Assembly.GetTypes().SelectMany(Function(t) t.GetMember(name, Statics)).First()
    End Function

    Public Function Run(ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return CType(Member(name), System.Reflection.MethodInfo).Invoke(Nothing, args)
    End Function

    ''' <summary>frmmain's start on the seed data, the main file in the given folder: settings, both databases, then the seed operator logs in.</summary>
    Public Sub StartAndLogIn(Optional ByVal mainDbFolder As String = Nothing)
        Run("System_Default_init")
        Assert.True(Run("DbSys_open"))
        Run("read_gsxx")
        CType(Member("LOC_Str_dbpath"), System.Reflection.FieldInfo).SetValue(Nothing, If(mainDbFolder, System.Windows.Forms.Application.StartupPath))
        Assert.True(Run("DbMain_open"))
        Run("read_gsxx")
        Run("Read_sysinfo")
        Run("SysVal_read", "员工")
        Using f As New WindowsApplication1.frmenter("进入系统")
            f.Show()
            ToolForms.Ctl(f, "Cmbgh").Text = "管理员"
            ToolForms.Ctl(f, "TxtPass").Text = "123"
            CType(ToolForms.Ctl(f, "BtnOk"), System.Windows.Forms.Button).PerformClick()
            Assert.Equal(System.Windows.Forms.DialogResult.OK, f.DialogResult)
        End Using
        Run("Read_sysinfo")
        Run("Read_DGV_Alig_Format_Width")
        Run("System_Init_Val")
    End Sub

    ''' <summary>Closes the two database links the start opened.</summary>
    Public Sub CloseDatabases()
        CType(CType(Member("CNmain"), System.Reflection.FieldInfo).GetValue(Nothing), WindowsApplication1.MyDB).Close()
        CType(CType(Member("CNsys"), System.Reflection.FieldInfo).GetValue(Nothing), WindowsApplication1.MyDB).Close()
    End Sub
End Module
