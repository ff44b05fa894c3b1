' Runs a self-checkout sale screen on top of a hidden frmqt instance, which holds the actual sale.
' Each scanned barcode is matched through Class_SP, and a single match is added to fqt's grid.
' After every change, the screen rebuilds its list of uc_zzsy row controls from fqt.DGV and copies
' the totals from fqt's text boxes. Delete and quantity actions reach fqt by grid row index.
' Checkout saves through fqt, using either the card number or a payment code. Most GotFocus
' handlers send focus back to txtbhtm so scanner input lands there.
Option Compare Text
Imports WindowsApplication1.MyProg

Public Class frmqt_zzsy_sp_input
    ''' <summary>
    ''' All item rows and totals live in this frmqt's DGV and text boxes; this form only mirrors
    ''' them.
    ''' </summary>
    Dim fqt As New frmqt(True)
    Dim SP As New Class_SP
    ''' <summary>
    ''' Holds the row controls currently shown, so the next rebuild can dispose them.
    ''' </summary>
    Dim ucsp() As uc_zzsy = Nothing
    Dim ucspnum As Integer = -1
    Public Sub New(_hykh As String)
        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        lbhykh.Text = _hykh
    End Sub
    ''' <summary>
    ''' The card number is handed to fqt before it is shown and cleared. fqt stays minimized so the
    ''' customer only sees this screen. Without the retail login right fqt closed itself when made,
    ''' and this screen closes too.
    ''' </summary>
    Private Sub frmqt_zzsy_sp_input_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        If fqt.IsDisposed Then Close() : Exit Sub
        Close_Window_Prompt_Flag = False
        fqt.WindowState = FormWindowState.Minimized
        fqt.zzsy_in_hykh = lbhykh.Text
        fqt.Show()
        fqt.Clear_Val(True)
        disp_pansplist(True)
    End Sub

    Private Sub lbexit_Click(sender As System.Object, e As System.EventArgs) Handles lbexit.Click
        ' fqt was opened with Show() as a separate window, so it must be closed explicitly or it
        ' would stay open minimized.
        fqt.Close()
        Me.Close()
    End Sub

    Private Sub frmqt_zzsy_sp_input_GotFocus(sender As Object, e As System.EventArgs) Handles Me.GotFocus
        txtbhtm.Text = ""
        txtbhtm.Focus()
    End Sub

    Private Sub frmqt_zzsy_sp_input_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        ' Centers the button panel; a width of 800 and a panbtn width of 200 give a Left of 300.
        panbtn.Left = Me.Width / 2 - panbtn.Width / 2
    End Sub

    Private Sub txtbhtm_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtbhtm.KeyDown
        ' Typing only fills the box; the code is looked up when Enter arrives.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Dim rows() As Long = Nothing
        ' Returns whether any goods match and fills rows with the matching ids passed on to
        ' zzsy_add_sp.
        Dim b As Boolean = SP.is_Exist_Txm(txtbhtm.Text, rows)
        If Not b Then
            ZZSY.mdlzzsy.disp_prompt_window("不能找到商品,请重新将条码对准扫码口进行读取!" & vbCrLf & vbCrLf & txtbhtm.Text, 3000)
        Else
            ' An upper bound above 0 means two or more matches, which are rejected; exactly one
            ' match gives bound 0.
            If rows.GetUpperBound(0) > 0 Then
                ZZSY.mdlzzsy.disp_prompt_window("条形码不能匹配到唯一的商品,请检查条码的重码!", 3000)
            Else
                Dim a As Integer = fqt.DGV.Rows.Count
                fqt.zzsy_add_sp(rows(0))
                Dim b1 As Integer = fqt.DGV.Rows.Count
                disp_pansplist(False)
            End If
        End If
        ' Cleared on every path so the next scan starts from an empty box.
        txtbhtm.Text = ""
    End Sub
    Private Sub disp_pansplist(init_flag As Boolean)
        ' Controls.Clear only detaches the controls, so the loop below disposes the old ones to
        ' release them.
        pansplist.Controls.Clear()
        If ucsp IsNot Nothing Then
            For Each oldsp As uc_zzsy In ucsp
                If oldsp IsNot Nothing Then oldsp.Dispose()
            Next
        End If
        ucsp = Nothing
        With fqt.DGV
            ' With zero grid rows this makes an empty array, and both loops are skipped.
            ReDim ucsp(.Rows.Count - 1)
            For I = 0 To .Rows.Count - 1
                ' The shown discount is 金额 minus 码洋, for example 45.00 - 50.00 = -5.00.
                Dim je As Decimal = OC_DbFiledVal_Ret_DecimalVal(.Rows(I).Cells("金额").FormattedValue) - OC_DbFiledVal_Ret_DecimalVal(.Rows(I).Cells("码洋").FormattedValue)
                ucsp(I) = New uc_zzsy
                ucsp(I).init_val(I, .Rows(I).Cells("bkid").Value, .Rows(I).Cells("条形码").Value, .Rows(I).Cells("品名").Value, .Rows(I).Cells("数量").FormattedValue & .Rows(I).Cells("单位").FormattedValue, _
                                .Rows(I).Cells("单价").FormattedValue, .Rows(I).Cells("码洋").FormattedValue, je.ToString("0.00"), .Rows(I).Cells("活动名称").FormattedValue)
            Next
            ' Docked-top controls added later sit higher, so adding in reverse puts grid row 0 at
            ' the top.
            For I = ucsp.GetUpperBound(0) To 0 Step -1
                pansplist.Controls.Add(ucsp(I))
                ucsp(I).Dock = DockStyle.Top
                ' Handlers are attached to brand-new controls on each rebuild, so they never pile
                ' up on one control.
                AddHandler ucsp(I).btndel.GotFocus, AddressOf sp_del_GotFocus
                AddHandler ucsp(I).btndel.Click, AddressOf sp_del_btn_Click
                AddHandler ucsp(I).btnchgsl.Click, AddressOf sp_chgsl_btn_Click
                AddHandler ucsp(I).lbdel.Click, AddressOf sp_del_label_Click
                AddHandler ucsp(I).lbsl_dec.Click, AddressOf sp_chgsl_label_Click
                AddHandler ucsp(I).lbsl_add.Click, AddressOf sp_chgsl_label_Click
                AddHandler ucsp(I).btnchgsl.GotFocus, AddressOf sp_chgsl_GotFocus
                AddHandler ucsp(I).Click, AddressOf ucsp_Click
                ucsp(I).Show()
            Next
        End With
        ' Scrolls to the end of the list after each rebuild.
        pansplist.VerticalScroll.Value = pansplist.VerticalScroll.Maximum
        ' The first display keeps the card number given to the constructor; later refreshes take
        ' it from fqt.
        If init_flag = False Then lbhykh.Text = fqt.lbhykh.Text
        lbhjmy.Text = fqt.txthjMy.Text
        ' The discount total is shown with a leading minus sign.
        lbhjyhje.Text = "-" & fqt.txthjyhje.Text
        lbhjje.Text = fqt.txthjje.Text
        txtbhtm.Focus()
    End Sub

    Private Sub sp_del_GotFocus(sender As Object, e As System.EventArgs)
        txtbhtm.Focus()
    End Sub
    Private Sub sp_chgsl_GotFocus(sender As Object, e As System.EventArgs)
        txtbhtm.Focus()
    End Sub
    Private Sub ucsp_Click(sender As Object, e As System.EventArgs)
        txtbhtm.Focus()
    End Sub
    Private Sub sp_del_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim abtn As New Button
        abtn = sender
        Dim auc As New uc_zzsy
        auc = abtn.Parent

        fqt.zzsy_del_row(auc.get_dgv_row_index)
        ' A rebuild is needed because the remaining grid rows shift their indices after a delete.
        disp_pansplist(False)
    End Sub
    Private Sub sp_del_label_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim abtn As New Label
        abtn = sender
        Dim auc As New uc_zzsy
        auc = abtn.Parent

        fqt.zzsy_del_row(auc.get_dgv_row_index)
        disp_pansplist(False)
    End Sub
    Private Sub sp_chgsl_label_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim abtn As New Label
        abtn = sender
        Dim auc As New uc_zzsy
        auc = abtn.Parent
        ' Both the decrease and increase labels call this same handler, so zzsy_chg_sl receives
        ' only the row index.
        fqt.zzsy_chg_sl(auc.get_dgv_row_index)
        disp_pansplist(False)
    End Sub
    Private Sub sp_chgsl_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim abtn As New Button
        abtn = sender
        Dim auc As New uc_zzsy
        auc = abtn.Parent
        fqt.zzsy_chg_sl(auc.get_dgv_row_index)
        disp_pansplist(False)
    End Sub

    Private Sub btnjs_hyk_Click(sender As System.Object, e As System.EventArgs) Handles btnjs_hyk.Click
        Try
            ' Disabled while saving; Finally re-enables it even after the Exit Sub below.
            btnjs_hyk.Enabled = False
            If lbhykh.Text = "" Then
                ZZSY.mdlzzsy.disp_prompt_window("请先点击左上角的按钮，输入卡号！", 3000)
                Exit Sub
            End If
            ' An empty payment code means card payment; an empty djh means nothing was saved, and
            ' the screen stays open.
            Dim djh As String = fqt.zzsy_save_dj(lbhykh.Text, "")
            txtbhtm.Focus()
            If djh <> "" Then
                Dim fjywc As New frmqt_zzsy_jywc(lbhykh.Text)
                fjywc.ShowDialog()
                Me.Close()
            End If
        Catch ex As Exception
            ZZSY.mdlzzsy.disp_prompt_window(ex.Message, 3000)
        Finally
            btnjs_hyk.Enabled = True
        End Try
    End Sub

    Private Sub btnjs_wxzfb_Click(sender As System.Object, e As System.EventArgs) Handles btnjs_wxzfb.Click
        Try
            btnjs_wxzfb.Enabled = False

            ' The amount due is parsed back from the total label's text.
            Dim fkm_input As New frmqt_zzsy_pay_input_fkm(OC_DbFiledVal_Ret_DecimalVal(lbhjje.Text))
            If fkm_input.ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim fkm As String = ""
            fkm = fkm_input.txtfkm.Text

            ' No card number is sent; the payment code entered in the dialog is passed instead.
            Dim djh As String = fqt.zzsy_save_dj("", fkm)
            txtbhtm.Focus()
            If djh <> "" Then
                Dim fjywc As New frmqt_zzsy_jywc("")
                fjywc.ShowDialog()
                Me.Close()
            End If
        Catch ex As Exception
            ZZSY.mdlzzsy.disp_prompt_window(ex.Message, 3000)
        Finally
            btnjs_wxzfb.Enabled = True
        End Try
    End Sub

    Private Sub btnjs_hyk_GotFocus(sender As Object, e As System.EventArgs) Handles btnjs_hyk.GotFocus
        txtbhtm.Focus()
    End Sub

    Private Sub btnjs_wxzfb_GotFocus(sender As Object, e As System.EventArgs) Handles btnjs_wxzfb.GotFocus
        txtbhtm.Focus()
    End Sub


    Private Sub btninput_hykh_Click(sender As System.Object, e As System.EventArgs) Handles btninput_hykh.Click
        Dim fhy_input As New frmqt_zzsy_hy_input
        If fhy_input.ShowDialog() = DialogResult.OK Then
            Dim hykh As String = fhy_input.txtsl.Text
            ' The card is set on fqt first; the refresh then copies fqt's card number into lbhykh.
            fqt.zzsy_input_hykh(hykh)
            disp_pansplist(False)
        End If
    End Sub

    Private Sub btninput_hykh_GotFocus(sender As Object, e As System.EventArgs) Handles btninput_hykh.GotFocus
        txtbhtm.Focus()
    End Sub
End Class
