' Opens, reloads, steps through, audits and deletes business documents by mapping a document-type
' string to the matching form or helper routine. Option Compare Text makes every Select Case on
' those type strings and every string test here case-insensitive. The Creat_New_Windows_* routines
' share one sequence: build the form, bail out if it is Nothing or already disposed, put it in the
' "新增" state, show it, then fill in the customer or supplier number. Look_YWDJ, SH_YWDJ and
' Del_YWDJ are switchboards: each type goes to its own Look_DJ_*, Djsh_* or Del_DJ_* routine, and
' unhandled types fall to a default. Del_YWDJ may first call Check_djbh_StoreName, which refuses
' the delete when any of the numbers belongs to another store.
Option Compare Text
Imports WindowsApplication1.Dj_operation
Imports WindowsApplication1.MyTempSave
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports System.Data.OleDb

Module Mdl_单据打开_删除
    ''' <summary>
    ''' Module-wide builder, used only by Look_dj_UpORDown, which replaces it with a new instance on
    ''' each call so no earlier text carries over; Check_djbh_StoreName declares its own local
    ''' SqlStr that hides this field.
    ''' </summary>
    Dim SqlStr As New Text.StringBuilder
    ''' <summary>
    ''' Builds a Frmjh of type Jh_zsd with False as its second argument and never shows it, only to
    ''' run its Save_QC_DJ; the form is disposed on both the failure and the success path.
    ''' </summary>
    Function Gys_Save_qc_dj(ByVal Sougysbh As String, ByVal gysbh As String, ByVal je As Decimal) As Boolean

        Dim Frm As New Frmjh(YwDj_Type.Jh_zsd, False)
        If Frm.Save_QC_DJ(Sougysbh, gysbh, je) = False Then Frm.Dispose() : Return False
        Frm.Dispose()
        Return True
    End Function
    ''' <summary>
    ''' Same pattern as Gys_Save_qc_dj but with a frmpf of type Pf_zsd; a form that is Nothing or
    ''' already disposed after construction returns False before any save is attempted.
    ''' </summary>
    Function KH_Save_qc_dj(ByVal Soukhbh As String, ByVal khbh As String, ByVal je As Decimal) As Boolean

        Dim Frm As New frmpf(YwDj_Type.Pf_zsd, False)
        If (Frm Is Nothing) OrElse (Frm.IsDisposed) Then
            Return False
        End If
        If Frm.Save_QC_DJ(Soukhbh, khbh, je) = False Then Frm.Dispose() : Return False
        Frm.Dispose()
        Return True
    End Function
    ''' <summary>
    ''' Opens a new Pf_zsd entry form with TH_Flag False, which is the only difference from
    ''' Creat_New_Windows_pf_th; returns Nothing, disposing the form where one was built, when
    ''' construction or the state switch fails.
    ''' </summary>
    Function Creat_New_Windows_pf_xs(ByVal Khbh As String) As frmpf
        Dim Frm As New frmpf(YwDj_Type.Pf_zsd, True)
        If (Frm Is Nothing) OrElse (Frm.IsDisposed) Then
            Return Nothing
        End If
        ' The work state must be set before Show; if it is refused, the form is disposed so no
        ' half-initialised window stays open.
        If Frm.Set_Window_Work_State("新增") = False Then
            Frm.Dispose()
            Return Nothing
        End If

        Frm.TH_Flag = False
        Frm.ZF_Flag = False
        Frm.Show()
        ' The customer is preset only after the form is shown, and only for a non-empty number; an
        ' empty Khbh leaves the customer field as the form set it.
        If Khbh <> "" Then Frm.Uc_kh1.SetBh(Khbh)
        Return Frm
    End Function
    ''' <summary>
    ''' Identical to Creat_New_Windows_pf_xs except TH_Flag is set True on the same Pf_zsd form.
    ''' </summary>
    Function Creat_New_Windows_pf_th(ByVal Khbh As String) As frmpf
        Dim Frm As New frmpf(YwDj_Type.Pf_zsd, True)
        If (Frm Is Nothing) OrElse (Frm.IsDisposed) Then
            Return Nothing
        End If
        If Frm.Set_Window_Work_State("新增") = False Then
            Frm.Dispose()
            Return Nothing
        End If

        Frm.TH_Flag = True
        Frm.ZF_Flag = False
        Frm.Show()
        If Khbh <> "" Then Frm.Uc_kh1.SetBh(Khbh)
        Return Frm
    End Function
    ''' <summary>
    ''' Uses the Pf_cjtzd type and, unlike the two routines above, leaves TH_Flag and ZF_Flag at
    ''' whatever the form set them to.
    ''' </summary>
    Function Creat_New_Windows_pf_tk(ByVal Khbh As String) As frmpf
        Dim Frm As New frmpf(YwDj_Type.Pf_cjtzd, True)
        If (Frm Is Nothing) OrElse (Frm.IsDisposed) Then
            Return Nothing
        End If
        If Frm.Set_Window_Work_State("新增") = False Then
            Frm.Dispose()
            Return Nothing
        End If

        Frm.Show()
        If Khbh <> "" Then Frm.Uc_kh1.SetBh(Khbh)
        Return Frm
    End Function
    ''' <summary>
    ''' Opens frmsk without a work-state step; when a customer number is given it is preset and
    ''' Find_sp is then called, so the lookup runs against that customer.
    ''' </summary>
    Sub Creat_New_Windows_Xssk(ByVal Khbh As String)
        Dim fr As New frmsk
        If (fr Is Nothing) OrElse (fr.IsDisposed) Then
            Exit Sub
        End If
        fr.Show()
        If Khbh <> "" Then
            fr.Uc_kh1.SetBh(Khbh)
            fr.Find_sp()
        End If

    End Sub
    ''' <summary>
    ''' Like Creat_New_Windows_Xssk, but frmsk_ys is built with True and no Find_sp call follows the
    ''' customer preset.
    ''' </summary>
    Sub Creat_New_Windows_Xsys(ByVal Khbh As String)
        Dim fr As New frmsk_ys(True)
        If (fr Is Nothing) OrElse (fr.IsDisposed) Then
            Exit Sub
        End If
        fr.Show()
        If Khbh <> "" Then
            fr.Uc_kh1.SetBh(Khbh)
        End If

    End Sub
    ''' <summary>
    ''' Opens frmsjyd_input in the "新增" state; no party is preset, and failure returns Nothing after
    ''' disposing any form that was built.
    ''' </summary>
    Function Creat_New_Windows_sjyd() As frmsjyd_input
        Dim Frm As New frmsjyd_input(True)
        If (Frm Is Nothing) OrElse (Frm.IsDisposed) Then
            Return Nothing
        End If
        If Frm.Set_Window_Work_State("新增") = False Then
            Frm.Dispose()
            Return Nothing
        End If
        Frm.Show()

        Return Frm
    End Function

    ''' <summary>
    ''' Shows frmjh_bh with the caption text, then passes the id and quantity arrays to Find_sp only
    ''' when InBkid is not Nothing; InSL is passed on as given, so callers must keep it in step with
    ''' InBkid.
    ''' </summary>
    Function Creat_New_Windows_jh_bh(ByVal InBkid() As Long, ByVal InSL() As Decimal, ByVal disp_text As String) As frmjh_bh
        Dim Frm As New frmjh_bh(disp_text)
        If (Frm Is Nothing) OrElse (Frm.IsDisposed) Then
            Return Nothing
        End If

        Frm.Show()
        If Not IsNothing(InBkid) Then
            Frm.Find_sp(InBkid, InSL, True)
        End If
        Return Frm
    End Function


    ''' <summary>
    ''' Purchase-side twin of Creat_New_Windows_pf_xs: a Jh_zsd Frmjh whose work state is set with
    ''' an extra True argument, with TH_Flag False, and with the supplier preset after Show.
    ''' </summary>
    Function Creat_New_Windows_Cg_jh(ByVal Gysbh As String) As Frmjh
        Dim Frm As New Frmjh(YwDj_Type.Jh_zsd, True)
        If (Frm Is Nothing) OrElse (Frm.IsDisposed) Then
            Return Nothing
        End If
        If Frm.Set_Window_Work_State("新增", True) = False Then
            Frm.Dispose()
            Return Nothing
        End If
        Frm.TH_Flag = False
        Frm.ZF_Flag = False
        Frm.Show()

        If Gysbh <> "" Then Frm.Uc_Gys1.SetBh(Gysbh)
        Return Frm
    End Function

    ''' <summary>
    ''' Differs from Creat_New_Windows_Cg_jh only by setting TH_Flag True.
    ''' </summary>
    Function Creat_New_Windows_Cg_th(ByVal Gysbh As String) As Frmjh
        Dim Frm As New Frmjh(YwDj_Type.Jh_zsd, True)
        If (Frm Is Nothing) OrElse (Frm.IsDisposed) Then
            Return Nothing
        End If
        If Frm.Set_Window_Work_State("新增", True) = False Then
            Frm.Dispose()
            Return Nothing
        End If
        Frm.TH_Flag = True
        Frm.ZF_Flag = False
        Frm.Show()

        If Gysbh <> "" Then Frm.Uc_Gys1.SetBh(Gysbh)
        Return Frm
    End Function

    ''' <summary>
    ''' Opens a jh_cjtzd Frmjh and returns nothing to the caller; on a refused state change the form
    ''' is disposed and the routine exits.
    ''' </summary>
    Sub Creat_New_Windows_Cg_tk(ByVal Gysbh As String)
        Dim Frm As New Frmjh(YwDj_Type.jh_cjtzd, True)
        If (Frm Is Nothing) OrElse (Frm.IsDisposed) Then
            Exit Sub
        End If
        If Frm.Set_Window_Work_State("新增", True) = False Then
            Frm.Dispose() : Exit Sub
        End If

        Frm.Show()

        If Gysbh <> "" Then Frm.Uc_Gys1.SetBh(Gysbh)

    End Sub
    ''' <summary>
    ''' Shows Frmfk_yf without a state step and presets the supplier when one is given; no search is
    ''' triggered afterwards.
    ''' </summary>
    Sub Creat_New_Windows_Cgyf(ByVal Gysbh As String)
        Dim fr As New Frmfk_yf(True)
        If (fr Is Nothing) OrElse (fr.IsDisposed) Then
            Exit Sub
        End If
        fr.Show()
        If Gysbh <> "" Then fr.Uc_Gys1.SetBh(Gysbh)

    End Sub
    ''' <summary>
    ''' Like Creat_New_Windows_Xssk on the supplier side: after a non-empty supplier number is
    ''' preset, Find_sp is called.
    ''' </summary>
    Sub Creat_New_Windows_Cgfk(ByVal Gysbh As String)
        Dim fr As New frmfk
        If (fr Is Nothing) OrElse (fr.IsDisposed) Then
            Exit Sub
        End If
        fr.Show()
        If Gysbh <> "" Then
            fr.Uc_Gys1.SetBh(Gysbh)
            fr.Find_sp()
        End If

    End Sub
    ''' <summary>
    ''' Shows the operation-history window modally, so the caller waits until it closes; any
    ''' exception, including one from the form's constructor, is caught and shown with its message.
    ''' </summary>
    Sub Look_Dj_Operation_History(ByVal Djtype As String, ByVal Djbh As String)
        Try
            Dim fr As New FrmLook_dj_operation_history(Djtype, Djbh)
            If (fr Is Nothing) OrElse (fr.IsDisposed) Then
                Exit Sub
            End If
            fr.ShowDialog()
        Catch ex As Exception
            MessageBox.Show("查看单据的操作记录失败！" & vbCrLf & ex.Message)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Same modal pattern as Look_Dj_Operation_History, for the settlement-history window.
    ''' </summary>
    Sub Look_Dj_Js_History(ByVal Djtype As String, ByVal Djbh As String)
        Try
            Dim fr As New frmlook_dj_js_history(Djtype, Djbh)
            If (fr Is Nothing) OrElse (fr.IsDisposed) Then
                Exit Sub
            End If
            fr.ShowDialog()
        Catch ex As Exception
            MessageBox.Show("查看单据的结算记录失败！" & vbCrLf & ex.Message)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Finds the neighbouring document number of the same type in the current store and opens it
    ''' through Look_YWDJ; returns that number, or "" when none is found or an error occurs.
    ''' </summary>
    Function Look_dj_UpORDown(ByVal djtype As String, ByVal CurDjbh As String, ByVal fx_up_down As String) As String
        Dim Myreader As OleDbDataReader = Nothing
        Try
            Dim tb As String = ""
            ' Only eight types have a table here; any other type leaves tb empty, so no query runs
            ' and the user just gets the not-found message.
            Select Case djtype
                Case YwDj_Type.Pd_zsd
                    tb = "盘点单"
                Case YwDj_Type.Zc_zsd
                    tb = "转仓单"
                Case YwDj_Type.Bs_zsd
                    tb = "报损单"
                Case YwDj_Type.By_zsd
                    tb = "报溢单"
                Case YwDj_Type.Db_zsd
                    tb = "调拨单"
                Case YwDj_Type.Jh_zsd
                    tb = "进货总表"
                Case YwDj_Type.Pf_zsd
                    tb = "批发总表"
                Case YwDj_Type.Lsd
                    tb = "零售总表"
            End Select

            Dim Next_dj As String = ""
            If tb <> "" Then
                SqlStr = New Text.StringBuilder
                ' Neighbours are chosen by comparing 单据编号 as text: with numbers PF0003, PF0004 and
                ' PF0007 in the store and current PF0005, "up" takes the largest smaller one
                ' (PF0004, via desc) and any other direction takes the smallest larger one
                ' (PF0007, via asc).
                SqlStr.Append("select top 1 单据编号 from " & tb & " where [单据编号]")
                If fx_up_down.ToUpper = "up".ToUpper Then
                    ' Single quotes in the document number and store name are doubled so they stay
                    ' inside their SQL string literals, e.g. A'1 becomes A''1.
                    SqlStr.Append("< '" & Replace(CurDjbh, "'", "''") & "' and 门店名称='" & Replace(OC_Curr_StoreName, "'", "''") & "' order by 单据编号 desc")
                Else
                    SqlStr.Append("> '" & Replace(CurDjbh, "'", "''") & "' and 门店名称='" & Replace(OC_Curr_StoreName, "'", "''") & "' order by 单据编号 asc")
                End If

                ' RunSql fills Myreader, which is read here and then closed in Finally on every
                ' path, including after an exception.
                CNmain.RunSql(SqlStr.ToString, Myreader)
                If Myreader.HasRows Then
                    Myreader.Read()
                    Next_dj = Myreader.Item("单据编号")
                End If

            End If
            If Next_dj <> "" Then
                ' The neighbour is opened in a normal window state and not as a copy; the caller
                ' receives its number.
                Look_YWDJ(djtype, Next_dj, False, False)
                Return Next_dj
            End If
            If fx_up_down.ToUpper = "up".ToUpper Then
                MessageBox.Show("没能找到上一张单据！")
            Else
                MessageBox.Show("没能找到下一张单据！")
            End If
            Return ""
        Catch ex As Exception
            MsgBox("读取单据记录出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return ""
        Finally
            If Not IsNothing(Myreader) Then Myreader.Close()
        End Try
    End Function
    ''' <summary>
    ''' Reopens a temporarily saved document: an empty number returns False at once; otherwise a
    ''' form for the type is built in the "新增" state, shown, and asked to load the saved data.
    ''' </summary>
    Function Look_TempSave_DJ(ByVal djbh As String, ByVal DJ_TYPE As String) As Boolean

        If djbh = "" Then Return False
        Select Case DJ_TYPE

            Case YwDj_Type.Jh_zsd, YwDj_Type.jh_cjtzd
                Dim Frm As New Frmjh(DJ_TYPE, True)
                If (Frm Is Nothing) OrElse (Frm.IsDisposed) Then
                    Return False
                End If
                If Frm.Set_Window_Work_State("新增", True) = False Then
                    Frm.Dispose()
                    Return False
                End If
                Frm.Show()
                ' A failed load returns False straight away, so the delete prompt below is not
                ' shown for this document.
                If Frm.Load_TempSave_Dj(djbh) = False Then Return False

            Case YwDj_Type.Pf_zsd, YwDj_Type.Pf_cjtzd
                Dim Frm As New frmpf(DJ_TYPE, True)
                If (Frm Is Nothing) OrElse (Frm.IsDisposed) Then
                    Return False
                End If
                If Frm.Set_Window_Work_State("新增") = False Then
                    Frm.Dispose()
                    Return False
                End If
                Frm.Show()
                If Frm.Load_TempSave_Dj(djbh) = False Then Return False

            Case YwDj_Type.Pd_zsd
                Dim Frm As New frmkcpd(True)
                If (Frm Is Nothing) OrElse (Frm.IsDisposed) Then
                    Return False
                End If
                If Frm.Set_Window_Work_State("新增", True) = False Then
                    Frm.Dispose()
                    Return False
                End If
                Frm.Show()
                If Frm.Load_TempSave_Dj(djbh) = False Then Return False

            Case YwDj_Type.Zc_zsd
                Dim Frm As New frmkczc(True)
                If (Frm Is Nothing) OrElse (Frm.IsDisposed) Then
                    Return False
                End If
                If Frm.Set_Window_Work_State("新增") = False Then
                    Frm.Dispose()
                    Return False
                End If
                Frm.Show()
                If Frm.Load_TempSave_Dj(djbh) = False Then Return False
            Case YwDj_Type.Bs_zsd
                Dim Frm As New frmkcbs(True)
                If (Frm Is Nothing) OrElse (Frm.IsDisposed) Then
                    Return False
                End If
                If Frm.Set_Window_Work_State("新增") = False Then
                    Frm.Dispose()
                    Return False
                End If
                Frm.Show()
                If Frm.Load_TempSave_Dj(djbh) = False Then Return False
            Case YwDj_Type.By_zsd
                Dim Frm As New frmkcby(True)
                If (Frm Is Nothing) OrElse (Frm.IsDisposed) Then
                    Return False
                End If
                If Frm.Set_Window_Work_State("新增") = False Then
                    Frm.Dispose()
                    Return False
                End If
                Frm.Show()
                If Frm.Load_TempSave_Dj(djbh) = False Then Return False
            Case YwDj_Type.Db_zsd
                Dim Frm As New frmkcdb(True)
                If (Frm Is Nothing) OrElse (Frm.IsDisposed) Then
                    Return False
                End If
                If Frm.Set_Window_Work_State("新增") = False Then
                    Frm.Dispose()
                    Return False
                End If
                Frm.Show()
                If Frm.Load_TempSave_Dj(djbh) = False Then Return False

        End Select

        ' Reached after a successful load, and also for a type not listed above, where no form is
        ' opened; only a Yes answer passes the number to Mdl_临时文件.Del_ALL, and True is returned
        ' either way.
        If MessageBox.Show("您现在要删除这个临时记录吗？", "删除", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            Mdl_临时文件.Del_ALL(djbh)
        End If
        Return (True)

    End Function

    ''' <summary>
    ''' Opens an existing document in the viewer for its type and returns the form. Copy_Flag
    ''' reaches only the jh, pf and zc viewers; the minimise flag reaches only those seven stock and
    ''' trade types; Zj and unknown types return Nothing.
    ''' </summary>
    Function Look_YWDJ(ByVal Ywlx As String, ByVal djbh As String, Optional ByVal _Windowstate_Min_flag As Boolean = False, Optional ByVal Copy_Flag As Boolean = False) As Form
        Select Case Ywlx
            Case YwDj_Type.Jh_ydd, YwDj_Type.Jh_zsd, YwDj_Type.jh_cjtzd
                Return Look_DJ_jh(djbh, Ywlx, Copy_Flag, _Windowstate_Min_flag)
            Case YwDj_Type.Pf_ydd, YwDj_Type.Pf_zsd, YwDj_Type.Pf_cjtzd
                Return Look_DJ_pf(djbh, Ywlx, Copy_Flag, _Windowstate_Min_flag)
            Case YwDj_Type.Pd_zsd, YwDj_Type.Pd_ydd
                Return Look_DJ_pd(djbh, Ywlx, _Windowstate_Min_flag)
            Case YwDj_Type.Bs_zsd, YwDj_Type.Bs_ydd
                Return Look_DJ_bs(djbh, Ywlx, _Windowstate_Min_flag)
            Case YwDj_Type.By_zsd, YwDj_Type.By_ydd
                Return Look_DJ_by(djbh, Ywlx, _Windowstate_Min_flag)
            Case YwDj_Type.Db_zsd, YwDj_Type.Db_ydd
                Return Look_DJ_Db(djbh, Ywlx, _Windowstate_Min_flag)
            Case YwDj_Type.Zc_zsd, YwDj_Type.Zc_ydd
                Return Look_DJ_zc(djbh, Ywlx, Copy_Flag, _Windowstate_Min_flag)
            Case YwDj_Type.Qtsr
                ' True here and False in Chg_YWDJ is the only difference between viewing and
                ' changing a Qtsr or Fyzc document.
                Return Look_DJ_qtsr(djbh, True)
            Case YwDj_Type.Fyzc
                Return Look_DJ_fyzc(djbh, True)
            Case YwDj_Type.Fkd
                Return Look_DJ_FKD(djbh)
            Case YwDj_Type.Skd
                Return Look_DJ_SKD(djbh)
            Case YwDj_Type.Lsd, YwDj_Type.Lsthd
                Return Look_DJ_LSD(djbh)
            Case YwDj_Type.Yskd
                Return Look_DJ_ysd(djbh)
            Case YwDj_Type.Yfkd
                Return Look_DJ_yfd(djbh)
            Case YwDj_Type.Sjyd
                Return Look_DJ_sjyd(djbh)
            Case YwDj_Type.Zj
                Return Nothing
            Case Else
                Return Nothing
        End Select

    End Function
    ''' <summary>
    ''' Edit entry point; only Qtsr, Fyzc and Sjyd can be opened for change, and every other type
    ''' returns Nothing.
    ''' </summary>
    Function Chg_YWDJ(ByVal Ywlx As String, ByVal djbh As String) As Form
        Select Case Ywlx
            Case YwDj_Type.Qtsr
                Return Look_DJ_qtsr(djbh, False)
            Case YwDj_Type.Fyzc
                Return Look_DJ_fyzc(djbh, False)
            Case YwDj_Type.Sjyd
                Return Chg_DJ_sjyd(djbh)
            Case Else
                Return Nothing
        End Select

    End Function
    ''' <summary>
    ''' Runs the audit routine for the type and returns its string result. For pd, bs, by and db
    ''' only the zsd type is routed, so their ydd types, like Zc and the money documents, return "".
    ''' </summary>
    Function SH_YWDJ(ByVal Ywlx As String, ByVal Djbh As String) As String
        Select Case Ywlx
            Case YwDj_Type.Jh_ydd, YwDj_Type.Jh_zsd, YwDj_Type.jh_cjtzd
                Return (Djsh_jh(Djbh))
            Case YwDj_Type.Pf_ydd, YwDj_Type.Pf_zsd, YwDj_Type.Pf_cjtzd
                Return (Djsh_pf(Djbh))
            Case YwDj_Type.Pd_zsd
                Return (Djsh_Pd(Djbh))
            Case YwDj_Type.Bs_zsd
                Return (Djsh_bs(Djbh))
            Case YwDj_Type.By_zsd
                Return (Djsh_by(Djbh))
            Case YwDj_Type.Db_zsd
                Return (Djsh_Dd(Djbh))
            Case YwDj_Type.Zc_zsd, YwDj_Type.Qtsr, YwDj_Type.Fyzc, YwDj_Type.Fkd, YwDj_Type.Skd, YwDj_Type.Lsd _
                , YwDj_Type.Yfkd, YwDj_Type.Yskd, YwDj_Type.Zj
                Return ""
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Deletes one or more documents of one type and returns whether it succeeded; when
    ''' Check_Qx_Flag is set, the store-ownership check must pass before any delete routine runs.
    ''' </summary>
    Function Del_YWDJ(ByVal Ywlx As String, ByVal djbh() As String, _
ByVal Del_Operation_History_Flag As Boolean, ByVal DEL_bz_Str As String, Optional ByVal Check_Qx_Flag As Boolean = False) As Boolean

        '操作人员 是否检查权限 只能删除本门店录入的单据
        If Check_Qx_Flag Then
            If Check_djbh_StoreName(Ywlx, djbh) = False Then
                MessageBox.Show("权限不足,操作终止!" & vbCrLf & vbCrLf & "当前工号的权限不允许删除不是自已门店录入的业务单据!")
                Return False
            End If
        End If

        ' Del_Operation_History_Flag goes to the stock and trade delete routines; DEL_bz_Str is
        ' used only for Sjyd.
        Select Case Ywlx
            Case YwDj_Type.Jh_ydd, YwDj_Type.Jh_zsd, YwDj_Type.jh_cjtzd
                Return (Del_DJ_jh(djbh, Ywlx, Del_Operation_History_Flag))
            Case YwDj_Type.Pf_ydd, YwDj_Type.Pf_zsd, YwDj_Type.Pf_cjtzd
                Return (Del_DJ_pf(djbh, Ywlx, Del_Operation_History_Flag))
            Case YwDj_Type.Pd_zsd, YwDj_Type.Pd_ydd
                Return (Del_DJ_pd(djbh, Ywlx, Del_Operation_History_Flag))
            Case YwDj_Type.Bs_zsd, YwDj_Type.Bs_ydd
                Return (Del_DJ_bs(djbh, Ywlx, Del_Operation_History_Flag))
            Case YwDj_Type.By_zsd, YwDj_Type.By_ydd
                Return (Del_DJ_by(djbh, Ywlx, Del_Operation_History_Flag))
            Case YwDj_Type.Db_zsd, YwDj_Type.Db_ydd
                Return (Del_DJ_Db(djbh, Ywlx, Del_Operation_History_Flag))
            Case YwDj_Type.Zc_zsd, YwDj_Type.Zc_ydd
                Return (Del_DJ_zc(djbh, Ywlx, Del_Operation_History_Flag))

            ' These types and Zj return True with no delete call in this routine; only a type
            ' matching no Case returns False.
            Case YwDj_Type.Qtsr, YwDj_Type.Fyzc, YwDj_Type.Fkd, YwDj_Type.Skd, YwDj_Type.Lsd _
                 , YwDj_Type.Yfkd, YwDj_Type.Yskd
                Return True
            Case YwDj_Type.Sjyd
                Return (Del_dj_sjyd(djbh, DEL_bz_Str))
            Case YwDj_Type.Zj
                Return True
            Case Else
                Return (False)
        End Select

    End Function
    ''' <summary>
    ''' Opens a read-only merged view of several purchase documents: a Nothing array returns
    ''' Nothing, the form is built with an empty type and put in the "查看" state, and a progress
    ''' prompt is shown while Load_Dj_HB loads them.
    ''' </summary>
    Function Look_DJ_jh_HB(ByVal djbh() As String, ByVal DJ_TYPE As String) As Frmjh
        If djbh Is Nothing Then Return Nothing
        Dim Djzt As String = "查看"
        Dim Frm As New Frmjh("", True)
        If (Frm Is Nothing) OrElse (Frm.IsDisposed) Then
            Return Nothing
        End If
        If Frm.Set_Window_Work_State(Djzt, True) = False Then
            Frm.Dispose()
            Return Nothing
        End If
        Frm.Show()
        Prompt_Proc_Disp("软件正在处理，请稍等。。。")
        Frm.Load_Dj_HB(djbh, DJ_TYPE)
        ' The merged view has no single document behind it, so the toolbar, the history menus and
        ' the previous/next buttons are hidden.
        Frm.btnTool.Visible = False
        Frm.查看本单的操作记录ToolStripMenuItem.Visible = False
        Frm.查看本单的结算记录ToolStripMenuItem.Visible = False
        Frm.btnupdj.Visible = False
        Frm.btnnextdj.Visible = False
        Prompt_Proc_Close()
        Return Frm
    End Function
    ''' <summary>
    ''' Sales counterpart of Look_DJ_jh_HB; besides the same controls it also hides the profit menu
    ''' item, btndj_hd and btnth.
    ''' </summary>
    Function Look_DJ_pf_HB(ByVal djbh() As String, ByVal DJ_TYPE As String) As frmpf
        If djbh Is Nothing Then Return Nothing
        Dim Djzt As String = "查看"
        Dim Frm As New frmpf("", True)
        If (Frm Is Nothing) OrElse (Frm.IsDisposed) Then
            Return Nothing
        End If
        If Frm.Set_Window_Work_State(Djzt) = False Then
            Frm.Dispose()
            Return Nothing
        End If
        Frm.Show()
        Prompt_Proc_Disp("软件正在处理，请稍等。。。")
        Frm.Load_Dj_HB(djbh, DJ_TYPE)
        Frm.btnTool.Visible = False
        Frm.查看本单的操作记录ToolStripMenuItem.Visible = False
        Frm.查看本单的结算记录ToolStripMenuItem.Visible = False
        Frm.查看单据利润ToolStripMenuItem.Visible = False
        Frm.btnupdj.Visible = False
        Frm.btnnextdj.Visible = False
        Frm.btndj_hd.Visible = False
        Frm.btnth.Visible = False
        Prompt_Proc_Close()
        Return Frm
    End Function

    ''' <summary>
    ''' Opens the search window with its criteria already filled in and always returns True once the
    ''' form exists. The same number goes into both number boxes, so a given number searches that
    ''' one document.
    ''' </summary>
    Function Look_DJ_FindLsjr(ByVal djbh As String, ByVal txm As String, ByVal Start_rq As Date, ByVal End_rq As Date, _
  Optional ByVal Ckname As String = "", Optional ByVal HDname As String = "", Optional ByVal StoreName As String = "") As Boolean
        Dim fr As New frmqt_find
        If (fr Is Nothing) OrElse (fr.IsDisposed) Then
            Return (False)
        End If
        fr.Show()
        fr.Txtdjbh1.Text = djbh
        fr.Txtdjbh2.Text = djbh
        ' A barcode is entered only when one is given, and the window's flag is set along with it.
        If txm <> "" Then
            fr.UC_find_windows_sp1.Txttxm.Text = txm
            fr.Find_SP_Window_FLag_SetAndRet = True
        End If
        ' An empty warehouse name sets "所有仓库" only when Check_CMB_samp_strval returns True for
        ' that text on the combo; otherwise the combo keeps its current text.
        If Ckname <> "" Then
            fr.cmbck.Text = Ckname
        ElseIf Mdl_公共子程序.Check_CMB_samp_strval(fr.cmbck, "所有仓库") Then
            fr.cmbck.Text = "所有仓库"
        End If

        If StoreName <> "" Then
            fr.cmbStoreName.Text = StoreName
        ElseIf Mdl_公共子程序.Check_CMB_samp_strval(fr.cmbStoreName, "所有门店") Then
            fr.cmbStoreName.Text = "所有门店"
        End If

        fr.DTPrq1.Value = Start_rq
        fr.DTPrq2.Value = End_rq
        ' The handler name is assigned even when empty, which clears whatever the combo held; the
        ' detail display mode is always selected.
        fr.cmbhdname.Text = HDname
        fr.Optdispmode_mx.Checked = True
        Return True
    End Function
    ''' <summary>
    ''' Returns True when the delete may go on. The query runs only for users the permission check
    ''' restricts; a Nothing array or a type outside the listed seven also returns True.
    ''' </summary>
    Function Check_djbh_StoreName(ByVal Ywlx As String, ByVal Djbh() As String) As Boolean
        If OC_Check_Ygqx("只允许修改删除自已门店的单据", False, "") = False Then
            Return True
        End If

        If Djbh Is Nothing Then Return True

        Dim MyDr As OleDbDataReader = Nothing
        Dim SqlStr As String = ""
        Dim bh As String = ""
        Dim i As Integer
        ' Builds the quoted IN list: numbers A1 and B'2 give 'A1','B''2', and the Trim removes the
        ' trailing comma.
        For i = 0 To Djbh.GetUpperBound(0)
            bh += "'" & Replace(Djbh(i), "'", "''") & "',"
        Next
        bh = bh.Trim(",")
        SqlStr = "select 门店名称 from "

        ' These names differ from those used by Look_dj_UpORDown, so ownership is checked against
        ' these tables only.
        Select Case Ywlx
            Case YwDj_Type.Jh_ydd, YwDj_Type.Jh_zsd, YwDj_Type.jh_cjtzd
                SqlStr += " 进货待审核单总表"
            Case YwDj_Type.Pf_ydd, YwDj_Type.Pf_zsd, YwDj_Type.Pf_cjtzd
                SqlStr += " 批发待审核单总表"
            Case YwDj_Type.Pd_zsd, YwDj_Type.Pd_ydd
                SqlStr += " 盘点待审核单"
            Case YwDj_Type.Bs_zsd, YwDj_Type.Bs_ydd
                SqlStr += " 报损待审核单"
            Case YwDj_Type.By_zsd, YwDj_Type.By_ydd
                SqlStr += " 报溢待审核单"
            Case YwDj_Type.Db_zsd, YwDj_Type.Db_ydd
                SqlStr += " 调拨待审核单"
            Case YwDj_Type.Zc_zsd, YwDj_Type.Zc_ydd
                SqlStr += " 转仓待审核单"
            Case Else
                Return True

        End Select

        ' Only rows from a store other than the current one are selected, so any returned row
        ' means at least one number belongs elsewhere and the check fails.
        SqlStr += " where 单据编号 in (" & bh & ") and 门店名称<>'" & Replace(OC_Curr_StoreName, "'", "''") & "'"
        Try
            CNmain.RunSql(SqlStr, MyDr)
            If MyDr.HasRows Then
                Return False
            Else
                Return True
            End If

        Catch ex As Exception
            MessageBox.Show("检查单据的门店信息失败!" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(MyDr) Then MyDr.Close()
        End Try
    End Function
End Module
