' Modal exit dialog whose buttons each set a distinct DialogResult for the caller to act on. A
' constructor flag, read during Load, can hide the close button and shrink the layout to fit. The
' reconcile-exit button checks a permission first, then runs a report form and returns Abort only
' when that form returns OK.
Option Compare Text

Public Class Frmqt_close
    Dim Hide_Close_Form_Flag As Boolean = False

    Public Sub New(ByVal _Hide_Close_Form_Flag As Boolean)
        InitializeComponent()
        Call MyProg.Mdl_公共子程序.SetIcon(Me)
        Hide_Close_Form_Flag = _Hide_Close_Form_Flag

    End Sub

    Private Sub Frmqt_close_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Hide_Close_Form_Flag = True Then
            BtnClose.Visible = False
            ' Both panel and form shrink by the button height so no blank gap is left.
            Pan_Btn.Height -= BtnClose.Height
            Me.Height = Me.Height - BtnClose.Height
        End If
        
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub BtnCloseComputer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCloseComputer.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub BtnExitSystem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExitSystem.Click
        Me.DialogResult = Windows.Forms.DialogResult.Abort
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Frmqt_close_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        '置黑白场
        Call MyProg.Mdl_公共子程序.Set_Window_Black_White(Me)

    End Sub

    Private Sub BtnDz_ExitSystem_Click(sender As Object, e As EventArgs) Handles BtnDz_ExitSystem.Click
        '对帐退出
        If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("交班报表", True, "") = False Then
            Exit Sub
        End If

        Using m_frmreport_jbbb As New frmreport_jbbb(False)

        '强制对帐退出
        m_frmreport_jbbb.Set_ExitLS_DZ()

        If m_frmreport_jbbb.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' Abort is the same result the plain exit button gives, so the caller treats both
            ' exits alike.
            Me.DialogResult = Windows.Forms.DialogResult.Abort
        Else
            ' A modal form closed without a result set reports Cancel.
            Me.Close()
        End If
        End Using

    End Sub
End Class
