' Implements an on-screen numeric keypad that edits the Text of whatever object is assigned to
' Input_Box, with one shared click handler that clears, deletes or appends.
Option Compare Text

Public Class Uc_input_Num

    ''' <summary>
    ''' Late-bound, so it must be assigned before any key is clicked.
    ''' </summary>
    Private _Input_Box = Nothing
    Public Property Input_Box() As Object
        Get
            Return _Input_Box
        End Get
        Set(ByVal value As Object)
            _Input_Box = value
        End Set
    End Property
    Private Sub BtnNum7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNumDel.Click, BtnNumDot.Click, BtnNum00.Click, BtnNum0.Click, BtnNum3.Click, BtnNum2.Click, BtnNum1.Click, BtnNum6.Click, BtnNum5.Click, BtnNum4.Click, BtnNumCls.Click, BtnNum9.Click, BtnNum8.Click, BtnNum7.Click
        Dim Btnx As New Button '声明按钮类
        Btnx = CType(sender, Button) '强制转换（将发送者类型转换为按钮类型）
        ' Keys are matched by caption, case-insensitively under Option Compare Text.
        Select Case Btnx.Text
            Case "清空", BtnNumCls.Text
                _Input_Box.Text = "" '清空显示框
            Case "删除", BtnNumDel.Text '删除按钮
                ' "12" becomes "1"; a one-character or empty text becomes empty.
                If _Input_Box.Text.Length > 1 Then
                    _Input_Box.Text = _Input_Box.Text.Substring(0, _Input_Box.Text.Length - 1)
                Else '当长度小于到第一个数字时
                    _Input_Box.Text = ""
                End If
            Case Else
                ' Digit, "00" and dot keys append their caption, so "1" then "00" gives "100".
                _Input_Box.Text &= Btnx.Text
        End Select
    End Sub
End Class
