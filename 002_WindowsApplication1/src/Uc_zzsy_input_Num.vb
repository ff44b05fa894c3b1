' A numeric keypad control that edits the text of whatever object is assigned to Input_Box. A
' single click handler serves every keypad button and either appends the button's caption, removes
' the last character or clears the text.
Option Compare Text
Option Explicit On

Imports System.Windows.Forms

Public Class Uc_zzsy_input_Num
    ''' <summary>
    ''' Untyped, so it is late-bound and must be assigned before any key is pressed.
    ''' </summary>
    Dim _Input_Box = Nothing
    Public Property Input_Box()
        Get
            Return _Input_Box
        End Get
        Set(vValue)
            _Input_Box = vValue
        End Set
    End Property
    Private Sub BtnNum7_Click(sender As Object, e As EventArgs) Handles BtnNum7.Click, BtnNum6.Click, BtnNum5.Click, BtnNum4.Click, BtnNum9.Click, BtnNum8.Click, BtnNumDel.Click, BtnNumCls.Click, BtnNumDot.Click, BtnNum00.Click, BtnNum3.Click, BtnNum2.Click, BtnNum1.Click, BtnNum0.Click
        Dim butui As New Button

        Dim bustr As String
        butui = sender
        bustr = butui.Text
        If bustr = "清空" Or bustr = BtnNumCls.Text Then
            _Input_Box.Text = ""
        ElseIf bustr = "删除" Or bustr = BtnNumDel.Text Then
            ' With one character or none, the text becomes empty, so Substring never gets a
            ' negative length.
            If _Input_Box.Text.Length > 1 Then
                _Input_Box.Text = _Input_Box.Text.Substring(0, _Input_Box.Text.Length - 1)
            Else
                _Input_Box.Text = ""
            End If
        Else
            ' Any other caption is appended as it is, so the 00 key adds two characters.
            _Input_Box.Text = _Input_Box.Text & butui.Text


        End If


    End Sub
End Class
