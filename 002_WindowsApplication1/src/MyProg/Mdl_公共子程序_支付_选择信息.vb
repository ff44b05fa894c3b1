Option Compare Text
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Web
Imports Newtonsoft.Json
Imports WindowsApplication1.cls_JSON
Imports System.Threading.Thread
Imports LitJson

Namespace MyProg
Partial Module Mdl_公共子程序


    ''' <summary>
    ''' Charges zfje through Alipay or WeChat Pay, chosen by the prefix of the payment code. Returns
    ''' "支付宝" or "微信" on success. Returns "" on a zero amount, a cancelled dialog, bad input or any
    ''' failure. Errors are already shown to the user here, so callers only need to test for "".
    ''' </summary>
    Public Function Pay(ByVal zfje As Decimal, Optional ByVal WX_ZFB_skm As String = "") As String
        Try
            If zfje = 0 Then MessageBox.Show("0 金额不需要支付！") : Return ""
            '0. 获取付款码
            Dim strCardNo As String = ""
            ' With no code passed in, the cashier scans or types it in a dialog. Cancelling that
            ' dialog returns "" and nothing is charged.
            If WX_ZFB_skm = "" Then
                Using frm As New frmpay_input_fkm(zfje.ToString("0.00"))
                    If frm.ShowDialog <> DialogResult.OK Then Return ""
                    strCardNo = frm.txtfkm.Text
                End Using

            Else
                strCardNo = WX_ZFB_skm
            End If
            If String.IsNullOrEmpty(strCardNo) Then Return ""

            ' This length check must stay before Substring(0, 2), which throws on a code shorter
            ' than two characters.
            If strCardNo.Length < 10 Then
                MessageBox.Show("付款码录入有误!")
                Return ""
            End If
            Dim Fkm_qz As String = strCardNo.Substring(0, 2)
            '1. 根据付款码的类型进行分析，支付宝25、26、27...30开头，其余为微信
            If Fkm_qz = "25" OrElse Fkm_qz = "26" OrElse Fkm_qz = "27" OrElse Fkm_qz = "28" OrElse Fkm_qz = "29" OrElse Fkm_qz = "30" Then
                '支付宝
                If ZFB_config.Config.appId = "" Then
                    MessageBox.Show("支付宝的支付参数没有设置或是读取不成功,请与软件开发商联系。  【系统】--【关于系统】！")
                    Return ""
                End If
                Dim ZFB As New ZFB_F2FPay.ZFB_BarcodePay
                Dim strerr As String = ZFB.Alipay_RSA_Submit(strCardNo, zfje)
                ' The Alipay wrapper reports success as any of these three strings. Anything else
                ' is its error text and is shown unchanged.
                Select Case strerr
                    Case "0", "SUCCESS", "10000"
                        PlaySound_wxzfbsk_Text(Loc_Str_Soundext_zfbsk, zfje.ToString("0.00"), False)
                        Return "支付宝"
                    Case Else
                        MessageBox.Show("支付失败！" & vbCrLf & strerr)
                        Return ""
                End Select
            Else
                '微信
                If WxPayAPI.WxPayConfig.APPID = "" Or WxPayAPI.WxPayConfig.MCHID = "" Or WxPayAPI.WxPayConfig.KEY = "" Or WxPayAPI.WxPayConfig.BODY = "" Then
                    MessageBox.Show("微信支付的支付参数没有设置或是读取不成功,请与软件开发商联系。  【系统】--【关于系统】！")
                    Return ""
                End If

                '检查相关信息数据是否完整
                Dim total_fee As String = zfje.ToString("0.00")
                If String.IsNullOrEmpty(total_fee) Then
                    MessageBox.Show("交易结算金额不对！")
                    Return ""
                End If
                Dim result As String = WxPayAPI.MicroPay.Run(WxPayAPI.WxPayConfig.BODY, total_fee, strCardNo)
                If result.ToUpper = "SUCCESS".ToUpper Then
                    PlaySound_wxzfbsk_Text(Loc_Str_Soundext_wxsk, zfje.ToString("0.00"), False)
                    Return "微信"
                End If
                ' The failure reply is XML. Splitting on "<" gives pieces such as
                ' "err_code_des>...", and the piece holding the error description is the one
                ' shown. If no piece holds it, the whole reply is shown.
                Dim strs() As String = result.Split("<")
                Dim cerr As String = result.ToString
                For i As Integer = 0 To strs.GetUpperBound(0)
                    If strs(i).IndexOf("err_code_des") >= 0 Then
                        cerr = strs(i)

                        Exit For
                    End If
                Next
                For i As Integer = 0 To strs.GetUpperBound(0)
                    If strs(i).IndexOf("err_code_des") >= 0 Then
                        cerr = strs(i)

                        Exit For
                    End If
                Next
                cerr = cerr.Trim("b"c)
                cerr = cerr.Trim("r"c)
                cerr = cerr.Trim(">"c)

                MessageBox.Show("支付失败！" & vbCrLf & cerr)
                Return ""
            End If

        Catch ex As Exception
            ' Any exception, including one raised inside a gateway call, ends as a failed payment
            ' that returns "".
            MessageBox.Show("支付失败！" & vbCrLf & ex.ToString)
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' Shows a button picker built from Mc. Returns the chosen name, or "" when the dialog closes
    ''' without OK.
    ''' </summary>
    Public Function Selct_btn_info_RetMC(ByVal Mc() As String, ByVal TitleName As String, Optional ByVal Font_Bold_Mc As String = "") As String
        Using frm As New frmselect_Btn
            frm.Disp_Info(Mc, TitleName, Font_Bold_Mc)
            If frm.ShowDialog = DialogResult.OK Then
                Return frm.Ret_Mc
            Else
                Return ""
            End If
        End Using

    End Function
    Sub SetIcon(ByRef F As Form)
        F.Icon = My.Resources.图标
        ' Under Mono a message box is owned by the window it is shown over and is never disposed.
        ' When the collector finalizes the two, Form.Dispose(False) takes the box out of the
        ' window's list and lays the window out on the finalizer thread, where GDI+ throws on a
        ' font already finalized and the process ends. So under Mono every window that calls this,
        ' and every open window (each is open when the program idles, a window behind a message
        ' box too), lets go of the closed windows it owns as it closes, and is not finalized itself
        ' (its window is gone once closed). A window closed before the program idles is caught by
        ' the first.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            GC.SuppressFinalize(F)
            AddHandler F.FormClosed, AddressOf Release_Closed_Owned_Forms
            If Not Mono_Watching_Forms Then
                Mono_Watching_Forms = True
                AddHandler Application.Idle, AddressOf Watch_Open_Forms
            End If
        End If
    End Sub
    Private Mono_Watching_Forms As Boolean
    Private Sub Watch_Open_Forms(ByVal sender As Object, ByVal e As EventArgs)
        Dim open(Application.OpenForms.Count - 1) As Form
        CType(Application.OpenForms, Collections.ICollection).CopyTo(open, 0)
        For Each F As Form In open
            GC.SuppressFinalize(F)
            RemoveHandler F.FormClosed, AddressOf Release_Closed_Owned_Forms
            AddHandler F.FormClosed, AddressOf Release_Closed_Owned_Forms
            Watch_Grids(F)
        Next
    End Sub
    ' Under Mono a grid that sizes its rows to their cells (AutoSizeRowsMode) leaves the cells' font
    ' and padding out of a row's height, and draws no text that does not fit the cell, so rows with a
    ' large font or padding show empty. Each grid of an open window is watched once: its rows are
    ' made as tall as Windows makes them (the text, the padding, 3 px of margin and the border) when
    ' rows come in, a value changes or the mode is set.
    Private ReadOnly Mono_Fitted_Grids As New Runtime.CompilerServices.ConditionalWeakTable(Of DataGridView, Object)
    Private Sub Watch_Grids(ByVal Parent As Control)
        For Each C As Control In Parent.Controls
            Dim G = TryCast(C, DataGridView)
            Dim Seen As Object = Nothing
            If G IsNot Nothing AndAlso Not Mono_Fitted_Grids.TryGetValue(G, Seen) Then
                Mono_Fitted_Grids.Add(G, Nothing)
                AddHandler G.RowsAdded, Sub(s, e) Fit_Grid_Rows(G, e.RowIndex, e.RowCount)
                AddHandler G.CellValueChanged, Sub(s, e) Fit_Grid_Rows(G, e.RowIndex, 1)
                AddHandler G.DataBindingComplete, Sub(s, e) Fit_Grid_Rows(G, 0, G.Rows.Count)
                AddHandler G.AutoSizeRowsModeChanged, Sub(s, e) Fit_Grid_Rows(G, 0, G.Rows.Count)
                Fit_Grid_Rows(G, 0, G.Rows.Count)
            End If
            Watch_Grids(C)
        Next
    End Sub
    Private Sub Fit_Grid_Rows(ByVal G As DataGridView, ByVal First As Integer, ByVal Count As Integer)
        If G.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None OrElse First < 0 Then Exit Sub
        For I As Integer = First To Math.Min(First + Count, G.Rows.Count) - 1
            Dim Row = G.Rows(I)
            Dim H As Integer = Row.MinimumHeight
            For Each Cell As DataGridViewCell In Row.Cells
                Dim Text = TryCast(Cell.FormattedValue, String)
                If Cell.Visible AndAlso Text IsNot Nothing Then
                    H = Math.Max(H, TextRenderer.MeasureText(If(Text = "", " ", Text), Cell.InheritedStyle.Font).Height + Cell.InheritedStyle.Padding.Vertical + 4)
                End If
            Next
            Row.Height = H
        Next
    End Sub
    Private Sub Release_Closed_Owned_Forms(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        For Each owned As Form In CType(sender, Form).OwnedForms
            If Not owned.Visible Then owned.Owner = Nothing
        Next
    End Sub

    ''' <summary>
    ''' 设置信息  不返回任何结果
    ''' </summary>
    ''' <param name="InfoType">信息类型 不能留空</param>
    Sub Set_info(ByVal InfoType As String)
        ' Publisher records have their own dialog. Every other info type shares Frminfo.
        Select Case InfoType
            Case "商品出版社"
                Dim frm As New Frmcbs
                If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
                frm.Set_Item_Type = InfoType
                frm.ShowDialog()
                frm.Dispose()
            Case Else
                Dim frm As New Frminfo
                If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
                frm.Set_Item_Type = InfoType
                frm.ShowDialog()
                frm.Dispose()
        End Select
    End Sub
    ''' <summary>
    ''' 选择信息   成功选中会返回选中的文字
    ''' </summary>
    Function Select_info(ByVal InfoType As String) As String
        ' With only the Case Else branch, every info type opens Frminfo in select mode.
        Select Case InfoType
            Case Else
                Using frm As New Frminfo
                    If frm Is Nothing OrElse frm.IsDisposed Then Return ""
                    frm.Set_Item_Type = InfoType
                    frm.Set_Select_Mode()
                    If frm.ShowDialog() = DialogResult.OK Then
                        Return frm.get_select_val()
                    Else
                        Return ""
                    End If
                End Using

        End Select
    End Function


End Module
End Namespace
