' A chat-style bubble that shows one product: init looks up the product name from the passed code,
' downloads the first listed picture to a local file, and lays out picture, text and time on the
' right or left. The product code and the local picture path are kept in the Tag properties, which
' is how the click handlers later open the product window or a larger image view. init therefore
' has to run before either handler is useful.
Option Compare Text
Imports WindowsApplication1.MyProg

Public Class uc_talk_sp
    Dim mylogpic As String = IO.Path.Combine(Application.StartupPath, "talk_kh.png")
    Dim userlogpic As String = IO.Path.Combine(Application.StartupPath, "talk_kf.png")
    Dim SP As New Class_SP
    Public Sub init(ByVal dispmode As String, ByVal cpbh As String, ByVal disptime As String)
        Dim SP_ID As Long = OC_DbFiledVal_Ret_LongVal(cpbh)
        Dim spmc As String = SP.Get_Sp_MC(SP_ID)

        Dim localpicfn As String = ""

        Dim uc_imglist As New UC_imglist
        uc_imglist.init(cpbh, "商品")

        ' With no listed picture, localpicfn stays empty, File.Exists fails and the picture box is
        ' left blank.
        If uc_imglist.DGV.Rows.Count > 0 Then
            Dim picfn As String = uc_imglist.DGV.Rows(0).Cells("picfn").Value.ToString
            localpicfn = uc_imglist.file_down(picfn)
        End If


        ' Option Compare Text makes this comparison ignore case, and any other value gives the
        ' left layout.
        If dispmode = "right" Then
            picimage.Dock = DockStyle.Right
            rtbtext.RightToLeft = RightToLeft.Yes
            lbsendtime.Dock = DockStyle.Right
            piclogo_right.Load(userlogpic)
        Else
            picimage.Dock = DockStyle.Left
            rtbtext.RightToLeft = RightToLeft.No
            lbsendtime.Dock = DockStyle.Left
            piclogo_left.Load(mylogpic)
        End If

        rtbtext.Text = spmc
        rtbtext.Tag = cpbh
        If System.IO.File.Exists(localpicfn) Then
            picimage.Load(localpicfn)
        End If
        picimage.Tag = localpicfn
        lbsendtime.Text = disptime
    End Sub

    Private Sub picimage_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picimage.MouseDoubleClick
        Dim _frmimg_disp = New frmimg_disp
        ' Tag holds the path set in init, which may be empty.
        _frmimg_disp.disp_pic_from_localfn(CStr(picimage.Tag), "", "")
        _frmimg_disp.Show()
    End Sub

    Private Sub rtbtext_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rtbtext.MouseClick
        SP.OPEN_window_SP_Look(OC_DbFiledVal_Ret_LongVal(rtbtext.Tag))
    End Sub


End Class
