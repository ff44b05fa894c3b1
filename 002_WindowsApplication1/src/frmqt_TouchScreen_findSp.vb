' Touch-screen keypad that builds a string in its own text box and mirrors it, along with the
' chklike checkbox, into the frmqt passed to the constructor. Each key press edits the local text,
' then copies the text and the checkbox state to that form. The OK button only closes the keypad.
Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Public Class frmqt_TouchScreen_findSp

    Dim Fqt As frmqt

    Public Sub New(ByRef _Fqt As frmqt)
        InitializeComponent()
        SetIcon(Me)
        ' Every click handler writes through this reference, so it is set before any key can be
        ' pressed.
        Fqt = _Fqt
    End Sub

    Private Sub BtnNum7_Click(sender As Object, e As EventArgs) Handles BtnNum9.Click, BtnNum8.Click, BtnNum7.Click, BtnNum6.Click, BtnNum5.Click, BtnNum4.Click, BtnNum3.Click, BtnNum2.Click, BtnNum1.Click, BtnNum0.Click, BtnQ.Click, BtnW.Click, BtnNumDot.Click, BtnN.Click, BtnM.Click, BtnL.Click, BtnK.Click, BtnJ.Click, BtnI.Click, BtnH.Click, BtnG.Click, BtnF.Click, BtnE.Click, BtnD.Click, BtnC.Click, BtnB.Click, BtnA.Click, BtnV.Click, BtnU.Click, BtnT.Click, BtnS.Click, BtnR.Click, BtnP.Click, BtnO.Click, btninput_del.Click, btninput_cls.Click, BtnZ.Click, BtnY.Click, BtnX.Click
        Dim _Btn As New Button

        _Btn = CType(sender, System.Windows.Forms.Button)
        ' Clear and delete match either fixed captions or the buttons' current captions; Option
        ' Compare Text makes these matches case-insensitive.
        Select Case _Btn.Text
            Case "清空", Me.btninput_cls.Text
                txtcpbh.Text = ""
            Case "删除", Me.btninput_del.Text
                ' "AB7" becomes "AB"; a single character or an empty box leaves it empty.
                If txtcpbh.Text.Length > 1 Then
                    txtcpbh.Text = txtcpbh.Text.Substring(0, txtcpbh.Text.Length - 1)
                Else
                    txtcpbh.Text = ""
                End If
            Case Else
                ' When the whole text is selected, the key replaces it instead of appending; an
                ' empty box also matches here, with the same result.
                If txtcpbh.SelectedText = txtcpbh.Text Then
                    txtcpbh.Text = _Btn.Text
                Else
                    txtcpbh.Text = txtcpbh.Text + _Btn.Text
                End If
        End Select

        Fqt.chklike.Checked = Me.chklike.Checked
        Fqt.txtcpbh.Text = txtcpbh.Text
        Fqt.txtcpbh.Parent.Focus()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Btnok.Click
        '直接关闭窗体
        Me.Close()
    End Sub

    Private Sub chklike_Click(sender As Object, e As EventArgs) Handles chklike.Click
        ' Keeps the checkbox in sync even when no key is pressed.
        Fqt.chklike.Checked = Me.chklike.Checked
    End Sub
End Class
