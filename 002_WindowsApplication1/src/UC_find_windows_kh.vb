Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Public Class UC_find_windows_kh
    ''' <summary>
    ''' Backing field for Cur_Focus_Object; it starts as Nothing until a key is pressed in one of
    ''' the search controls.
    ''' </summary>
    Dim _Cur_Focus_Object As Object = Nothing
    Public Property Cur_Focus_Object As Object
        Get
            Return _Cur_Focus_Object
        End Get
        Set(ByVal value As Object)
            _Cur_Focus_Object = value
        End Set
    End Property

    ''' <summary>
    ''' One handler serves all the search inputs. It records the last control that received a key,
    ''' then handles Enter and arrow keys to move between controls.
    ''' </summary>
    Private Sub Txtbh_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Txtbh.KeyDown, Txtmc.KeyDown, TxtDh.KeyDown, TxtSj.KeyDown, Txtlxr.KeyDown, TxtDz.KeyDown, CmbLb.KeyDown, chkstop.KeyDown

        Cur_Focus_Object = sender
        Dim Cur_Event_Source As Object = sender

        If e.KeyCode = Keys.Enter Then
            ' Enter on a non-empty field keeps focus there and selects its text. MyBase.OnKeyDown
            ' then raises this control's own KeyDown, so the host can react. Enter on an empty
            ' field moves focus forward instead.
            If Cur_Event_Source.Text <> "" Then
                Cur_Event_Source.SelectAll()
                Cur_Event_Source.Focus()
                MyBase.OnKeyDown(e)
            Else
                Me.SelectNextControl(sender, True, True, True, True)
            End If
        End If

        ' Up and Down step backward and forward through text boxes. In combo boxes those keys are
        ' left to their normal list behaviour.
        If TypeOf sender Is TextBox Then
            If e.KeyCode = Keys.Up Then
                Me.SelectNextControl(sender, False, True, True, True)
            End If
            If e.KeyCode = Keys.Down Then
                Me.SelectNextControl(sender, True, True, True, True)
            End If
        End If

        If TypeOf sender Is ComboBox Then
            If e.KeyCode = Keys.Left Then
                ' Left only leaves the combo when the caret sits at position 0. Right only leaves
                ' when the caret is at Text.Length. For example, with text "AB" and the caret at
                ' 2, Right moves on, while at 1 it just moves the caret.
                If CType(sender, ComboBox).SelectionStart = 0 Then
                    Me.SelectNextControl(sender, False, True, True, True)
                End If
            End If
            If e.KeyCode = Keys.Right Then
                If CType(sender, ComboBox).SelectionStart = CType(sender, ComboBox).Text.Length Then
                    Me.SelectNextControl(sender, True, True, True, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a condition string with no leading "where" keyword. Each field is passed through
    ''' OC_Str_Rules and written back, so the controls show exactly the value that was used.
    ''' </summary>
    Public Function Get_SQLstr() As String
        Txtbh.Text = OC_Str_Rules(Txtbh.Text)
        Txtmc.Text = OC_Str_Rules(Txtmc.Text)
        TxtDh.Text = OC_Str_Rules(TxtDh.Text)
        TxtSj.Text = OC_Str_Rules(TxtSj.Text)
        Txtlxr.Text = OC_Str_Rules(Txtlxr.Text)
        TxtDz.Text = OC_Str_Rules(TxtDz.Text)
        CmbLb.Text = OC_Str_Rules(CmbLb.Text)

        Dim str_sql As String = ""
        If Txtbh.Text <> "" Then
            str_sql = str_sql & " and [客户编号] like '%" & Txtbh.Text & "%'"
        End If
        If Txtmc.Text <> "" Then
            str_sql = str_sql & " and [客户] like '%" & Txtmc.Text & "%'"
        End If
        If TxtDh.Text <> "" Then
            str_sql = str_sql & " and [电话] like '%" & TxtDh.Text & "%'"
        End If
        If TxtSj.Text <> "" Then
            str_sql = str_sql & " and [手机] like '%" & TxtSj.Text & "%'"
        End If
        ' The three contact columns are OR-ed inside parentheses. This keeps the alternation from
        ' escaping the AND chain.
        If Txtlxr.Text <> "" Then
            str_sql += " and ("
            str_sql += " [联系人1] like '%" & Txtlxr.Text & "%'" & " or [联系人2] like '%" & Txtlxr.Text & "%'" & " or [联系人3] like '%" & Txtlxr.Text & "%'"
            str_sql += " )"
        End If
        If cmbstorename.Text <> "" And cmbstorename.Text <> "所有门店" Then
            ' Quotes in the store name are doubled. Rows whose store column holds the all-stores
            ' value also match.
            str_sql = str_sql & " and [门店名称] in ('" & cmbstorename.Text.Replace("'", "''") & "','所有门店')"
        End If
        If TxtDz.Text <> "" Then
            str_sql = str_sql & " and [地址] like '%" & TxtDz.Text & "%'"
        End If
        If CmbLb.Text <> "" Then
            str_sql = str_sql & " and [类别] in ( " & OC_Get_lb_Son(CmbLb.Text, "客户") & ")"
        End If

        ' Unless the stop box is checked, stopped customers are excluded. So with the box
        ' unchecked, the result is never empty.
        If chkstop.Checked = False Then
            str_sql = str_sql & " and [停用]=false"
        End If
        ' Strips the leading " and". For example, " and [客户] like '%A%'" becomes " [客户] like
        ' '%A%'", keeping its leading space.
        If str_sql.StartsWith(" and") Then
            str_sql = str_sql.Substring(4)
        End If
        Return str_sql
    End Function

    ''' <summary>
    ''' Fills Cmbbh with "code--name" text and the code as value. A blank row is inserted at index
    ''' 0, and SelectedIndex -1 leaves nothing chosen.
    ''' </summary>
    Private Sub Fill_kh_Cmb()
        Dim CMDmain As OleDbDataReader = Nothing
        Dim DT_KH As New System.Data.DataTable
        Dim strsql As New Text.StringBuilder("")
        Try
            strsql = New Text.StringBuilder("")
            strsql.Append("select  [客户编号]+'--'+[客户]  as [name],[客户编号] as [bh] from [客户信息] ")
            CNmain.RunSql(strsql.ToString, CMDmain)
            DT_KH.Load(CMDmain)
            Dim dr As DataRow = DT_KH.NewRow()
            dr("name") = ""
            dr("bh") = ""
            DT_KH.Rows.InsertAt(dr, 0)
            Cmbbh.DataSource = DT_KH
            Cmbbh.DisplayMember = "name"
            Cmbbh.ValueMember = "bh"
            Cmbbh.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' The reader is closed even when loading fails.
            If Not IsNothing(CMDmain) Then
                CMDmain.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Opens the category picker read-only for customer categories. Only an OK result copies the
    ''' chosen node text into CmbLb.
    ''' </summary>
    Private Sub BtnSelectLb_Click(sender As System.Object, e As System.EventArgs) Handles BtnSelectLb.Click
        Dim frm As frmlb = New frmlb()
        If frm Is Nothing OrElse frm.IsDisposed = True Then
            Exit Sub
        End If
        frm.Set_Item_Type = "客户"
        frm.Allow_Edit = False

        Dim mresult As System.Windows.Forms.DialogResult = frm.ShowDialog()
        If mresult = Windows.Forms.DialogResult.OK Then
            CmbLb.Text = frm.Get_SelectNode_Text
        End If
        frm.Dispose()
    End Sub

End Class
