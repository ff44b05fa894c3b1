Option Compare Text
Public Class UC_find_windows_gys

    ''' <summary>
    ''' Holds the control that last received a key press; the shared KeyDown handler sets it, so a
    ''' host can find out which search field the user was typing in.
    ''' </summary>
    Private _Cur_Focus_Object = Nothing
    Property Cur_Focus_Object
        Get
            Return _Cur_Focus_Object
        End Get
        Set(ByVal value)
            _Cur_Focus_Object = value
        End Set
    End Property


    ''' <summary>
    ''' One handler serves every search field. Enter on a non-empty field selects its text and
    ''' passes the key to the control's own KeyDown, so the host can react (for example, by running
    ''' a search). Enter on an empty field moves to the next control instead. Up and Down move
    ''' between text boxes.
    ''' </summary>
    Private Sub Txtbh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txtbh.KeyDown, _
                                                                                                    CmbLb.KeyDown, TxtDh.KeyDown, Txtmc.KeyDown, TxtSj.KeyDown, Txtlxr.KeyDown, _
                                                                                                    TxtDz.KeyDown, chkstop.KeyDown
        Cur_Focus_Object = sender
        With sender
            If e.KeyCode = Keys.Enter Then '回车
                If .Text <> "" Then
                    .SelectAll()
                    .Focus()
                    ' Raises this user control's KeyDown event with the same arguments, so the
                    ' Enter press reaches whoever handles the control.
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

            If TypeOf (sender) Is ComboBox Then
                If e.KeyCode = Keys.Left Then
                    ' Left arrow leaves the combo box only when the caret is already at the start,
                    ' so it can still move through the text.
                    If DirectCast(sender, ComboBox).SelectionStart = 0 Then
                        Me.SelectNextControl(sender, False, True, True, True)
                    End If
                End If

                If e.KeyCode = Keys.Right Then
                    ' Right arrow moves on only once the caret is at the end of the text.
                    If DirectCast(sender, ComboBox).SelectionStart = DirectCast(sender, ComboBox).Text.Length Then
                        Me.SelectNextControl(sender, True, True, True, True)
                    End If
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Each text field is cleaned by OC_Str_Rules and the result is written back into the box
    ''' before use. Every active filter adds " and &lt;condition&gt;", and the leading " and" is
    ''' removed at the end. Example: supplier name "abc" with chkstop unchecked gives " [供应商] like
    ''' '%abc%' and [停用]=false". With no text and chkstop checked, it returns "".
    ''' </summary>
    Public Function Get_SQLstr() As String '获取 搜索的SQL 语句, 用于外部窗口
        Txtbh.Text = MyProg.Mdl_公共子程序.OC_Str_Rules(Txtbh.Text)
        Txtmc.Text = MyProg.Mdl_公共子程序.OC_Str_Rules(Txtmc.Text)
        TxtDh.Text = MyProg.Mdl_公共子程序.OC_Str_Rules(TxtDh.Text)
        TxtSj.Text = MyProg.Mdl_公共子程序.OC_Str_Rules(TxtSj.Text)
        Txtlxr.Text = MyProg.Mdl_公共子程序.OC_Str_Rules(Txtlxr.Text)
        TxtDz.Text = MyProg.Mdl_公共子程序.OC_Str_Rules(TxtDz.Text)
        CmbLb.Text = MyProg.Mdl_公共子程序.OC_Str_Rules(CmbLb.Text)

        Dim _Sqlselect As String = ""
        If Txtbh.Text <> "" Then _Sqlselect = _Sqlselect & " and [供应商编号] like '%" & Txtbh.Text & "%'"
        If Txtmc.Text <> "" Then _Sqlselect = _Sqlselect & " and [供应商] like '%" & Txtmc.Text & "%'"
        If TxtDh.Text <> "" Then _Sqlselect = _Sqlselect & " and [电话] like '%" & TxtDh.Text & "%'"
        If TxtSj.Text <> "" Then _Sqlselect = _Sqlselect & " and [手机] like '%" & TxtSj.Text & "%'"
        ' The contact text matches any of the three contact columns. The parentheses keep the ORs
        ' from escaping the surrounding AND chain.
        If Txtlxr.Text <> "" Then
            _Sqlselect = _Sqlselect & " and ("
            _Sqlselect = _Sqlselect & " [联系人1] like '%" & Txtlxr.Text & "%'" _
                            & " or [联系人2] like '%" & Txtlxr.Text & "%'" _
                            & " or [联系人3] like '%" & Txtlxr.Text & "%'"
            _Sqlselect = _Sqlselect & " )"
        End If
        ' A chosen store also matches rows stored as 所有门店. Single quotes are doubled here because
        ' this text does not go through OC_Str_Rules.
        If cmbstorename.Text <> "" And cmbstorename.Text <> "所有门店" Then _Sqlselect = _Sqlselect & " and [门店名称] in ('" & cmbstorename.Text.Replace("'", "''") & "','所有门店')"
        If TxtDz.Text <> "" Then _Sqlselect = _Sqlselect & " and [地址] like '%" & TxtDz.Text & "%'"
        ' The category filter uses the list that OC_Get_lb_Son returns for the supplier item type,
        ' placed inside IN ( ).
        If CmbLb.Text <> "" Then _Sqlselect = _Sqlselect & " and [类别] in ( " & MyProg.Mdl_公共子程序.OC_Get_lb_Son(CmbLb.Text, "供应商") & ")"

        ' Stopped suppliers are left out unless chkstop is ticked.
        If chkstop.Checked = False Then _Sqlselect = _Sqlselect & " and [停用]=false"

        ' Removes the four characters " and" from the front of the first condition.
        If _Sqlselect.StartsWith(" and") Then _Sqlselect = _Sqlselect.Substring(4)

        Return _Sqlselect
    End Function

    Private Sub Fill_gys_Cmb()
        Dim _Reader As OleDb.OleDbDataReader = Nothing
        Dim _Table As New DataTable
        Dim _StringBuilder As New System.Text.StringBuilder

        Try
            _StringBuilder = New System.Text.StringBuilder
            ' Each item shows "code--name" and carries the supplier code as its value.
            _StringBuilder.Append("select  [供应商编号]+'--'+[供应商]  as [name],[供应商编号] as [bh] from [供应商信息] ")
            CNmain.RunSql(_StringBuilder.ToString, _Reader)
            _Table.Load(_Reader)
            Dim row As DataRow = _Table.NewRow
            row("name") = ""
            row("bh") = ""
            ' A blank row at the top gives the list an empty choice. SelectedIndex -1 then starts
            ' it with nothing selected.
            _Table.Rows.InsertAt(row, 0)
            Cmbbh.DataSource = _Table
            Cmbbh.DisplayMember = "name"
            Cmbbh.ValueMember = "bh"
            Cmbbh.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message)

        Finally
            ' The reader is closed even if loading or binding fails. Errors are only shown in a
            ' message box.
            If Not IsNothing(_Reader) Then
                _Reader.Close()
            End If
        End Try
    End Sub

    Private Sub BtnSelectLb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectLb.Click
        Dim _frmlb As New frmlb
        If _frmlb Is Nothing OrElse _frmlb.IsDisposed Then Exit Sub
        ' Opens the category picker for supplier categories with editing turned off. The chosen
        ' node text is copied only when the dialog returns OK.
        _frmlb.Set_Item_Type = "供应商"
        _frmlb.Allow_Edit = False
        Dim result As DialogResult = _frmlb.ShowDialog()
        If result = System.Windows.Forms.DialogResult.OK Then
            CmbLb.Text = _frmlb.Get_SelectNode_Text
        End If

        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        _frmlb.Dispose()
    End Sub
End Class
