Imports System.IO
Imports WindowsApplication1

''' <summary>
''' 002's 会员管理 and IC卡 menus, from the program's start and login: each job through its menu
''' item, the window's own controls and buttons, then what it leaves in the main file.
''' </summary>
Public Class MemberJobsTests
    Private Shared ReadOnly MainDb As String = Path.Combine(Application.StartupPath, "bkdata.mdb")

    <Fact>
    Public Sub IcCard_IssuedCardReadsBackWithItsRecord()
        TestData.ResetDataFiles()
        Dim card = Path.Combine(Application.StartupPath, "mwrf32_card.bin")
        File.WriteAllBytes(card, New Byte() {})
        Dim f = Program002.StartMain()
        Try
            Using u As New User()
                Program002.ClickMenu(f, "IC卡", "IC卡管理")
                Dim w = Application.OpenForms.OfType(Of frmIC)().Single()
                Try
                    ToolForms.Ctl(w, "cmbfk_jsfs").Text = "现金"
                    ToolForms.Ctl(w, "txtic_fk_kh").Text = "00000001"
                    ToolForms.Ctl(w, "txtic_fk_xm").Text = "张三"
                    CType(ToolForms.Ctl(w, "nudic_fk_je"), NumericUpDown).Value = 100
                    CType(ToolForms.Ctl(w, "nudic_fk_zs"), NumericUpDown).Value = 20
                    ToolForms.Click(w, "btnfk")
                    Assert.Equal({"发卡成功!"}, u.Messages)
                    ToolForms.Click(w, "btnread")
                    Assert.Equal({"发卡成功!"}, u.Messages)
                    Assert.Equal("120.00", ToolForms.Ctl(w, "txtic_read_je").Text)
                    Assert.Equal("张三", ToolForms.Ctl(w, "txtic_read_xm").Text)
                    Assert.Equal("正常", ToolForms.Ctl(w, "txtic_read_stop").Text)
                    Assert.Equal("总店", ToolForms.Ctl(w, "txtic_read_storename").Text)
                    Assert.Equal("【充值赠送:20.00】", ToolForms.Ctl(w, "txtic_read_bz").Text)
                    Assert.NotEqual("", ToolForms.Ctl(w, "txtic_read_xfrq").Text)
                Finally
                    w.Close()
                End Try
            End Using
        Finally
            Program002.CloseMain(f)
            File.Delete(card)
        End Try
        Assert.Equal(120D, CDec(ToolForms.ReadOne(MainDb, "select 金额 from IC卡 where 卡号=@p", "00000001")))
    End Sub
End Class
