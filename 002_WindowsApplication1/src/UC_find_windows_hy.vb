' Provides a member search panel with three text fields and a category combo. A shared key handler
' moves focus between these fields and records the control last typed in, exposed through
' Cur_Focus_Object. Get_SQLstr turns the filled-in fields into a condition fragment for a query.
' Before building that fragment it rewrites each field's text through OC_Str_Rules, so calling it
' also changes what the user sees.
Option Compare Text

Public Class UC_find_windows_hy
    Private _Cur_Focus_Object = Nothing
    Property Cur_Focus_Object()
        Get
            Return Me._Cur_Focus_Object
        End Get
        Set(ByVal value)
            Me._Cur_Focus_Object = value
        End Set
    End Property
    ''' <summary>
    ''' Enter on a field with text selects that text and passes the key on to this control's own
    ''' OnKeyDown, which raises its KeyDown event. Enter on an empty field jumps to the next control
    ''' in tab order.
    ''' </summary>
    Private Sub Txtbh_KeyDown(sender As Object, e As KeyEventArgs) Handles CmbhyLb.keydown, txthykh.KeyDown, txthyxm.KeyDown, txthysj.KeyDown
        Cur_Focus_Object = sender

        With sender
            If e.KeyCode = Keys.Enter Then
                If .Text <> "" Then
                    .SelectAll()
                    .Focus()
                    MyBase.OnKeyDown(e)
                Else
                    Me.SelectNextControl(sender, True, True, True, True)
                End If
            End If
            If TypeOf (sender) Is TextBox Then
                If e.KeyCode = Keys.Up Then
                    Me.SelectNextControl(sender, False, True, True, True)
                End If
                If e.KeyCode = Keys.Down Then
                    Me.SelectNextControl(sender, True, True, True, True)
                End If
            End If
            ' Left and Right leave the combo only when the caret is already at the start or end of
            ' its text, so caret movement inside the text still works.
            If TypeOf (sender) Is ComboBox Then
                If e.KeyCode = Keys.Left Then
                    If DirectCast(sender, ComboBox).SelectionStart = 0 Then
                        Me.SelectNextControl(sender, False, True, True, True)
                    End If
                End If
                If e.KeyCode = Keys.Right Then
                    If DirectCast(sender, ComboBox).SelectionStart = DirectCast(sender, ComboBox).Text.Length Then
                        Me.SelectNextControl(sender, True, True, True, True)
                    End If
                End If
            End If
        End With
    End Sub
    Public Function Get_SQLstr() As String
        Dim str As String
        txthykh.text = MyProg.Mdl_公共子程序.OC_Str_Rules(txthykh.text)
        txthyxm.text = MyProg.Mdl_公共子程序.OC_Str_Rules(txthyxm.text)
        txthysj.text = MyProg.Mdl_公共子程序.OC_Str_Rules(txthysj.text)
        cmbhylb.text = MyProg.Mdl_公共子程序.OC_Str_Rules(cmbhylb.text)


        ' Each filled field adds one " and ..." clause. The text fields match anywhere in the
        ' column through LIKE '%x%', while the category must match exactly.
        str = ""
        If txthykh.text <> "" Then
            str = str & " and [会员信息].[会员卡号] like '%" & Sql_Literal(txthykh.text) & "%'"
        End If
        If txthyxm.text <> "" Then
            str = str & " and [会员信息].[姓名] like '%" & Sql_Literal(txthyxm.text) & "%'"
        End If
        If txthysj.text <> "" Then
            str = str & " and [会员信息].[手机] like '%" & Sql_Literal(txthysj.text) & "%'"
        End If
        If cmbhylb.text <> "" Then
            str = str & " and [会员信息].[会员类别] = '" & Sql_Literal(cmbhylb.text) & "'"
        End If

        ' Drops the first " and" but keeps the space after it, so a phone entry of 138 alone
        ' yields " [会员信息].[手机] like '%138%'". When every field is empty, the result is an empty
        ' string.
        If str.StartsWith(" and") Then
            str = str.Substring(4)
        End If
        Return str


    End Function
    ''' <summary>
    ''' Doubles single quotes so the value stays inside its quoted literal, turning it's into it''s.
    ''' Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function Sql_Literal(ByVal value As String) As String
        If value Is Nothing Then
            Return ""
        End If
        Return value.Replace("'", "''")
    End Function
End Class
