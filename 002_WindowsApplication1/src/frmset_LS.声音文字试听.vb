' Settings form where each spoken prompt text can be previewed: one click handler serves every
' preview button, picks the matching text box, fills in a sample amount for the payment prompts,
' and plays the result through PlaySound_Text. The constructor applies the shared icon after the
' designer builds the controls, and one checkbox shows or hides a dependent option.
Option Compare Text

Partial Public Class frmset_LS
    Inherits System.Windows.Forms.Form

    Private WithEvents CmbShortCutKeys As New System.Windows.Forms.ComboBox
    Private WithEvents CmbDispMode As New System.Windows.Forms.ComboBox
    Private WithEvents CmbDispText As New System.Windows.Forms.ComboBox

    Private Sub BtnSoundText_Hy_input_hykh_Click(sender As Object, e As EventArgs) Handles BtnSoundText_Hy_input_hykh.Click, BtnSoundText_Hy_input_pass.Click, _
                                                                                            BtnSoundText_Hy_input_pass_err.Click, BtnSoundText_Hy_chgpass_1th.Click, BtnSoundText_Hy_chgpass_2th.Click, _
                                                                                            BtnSoundText_Hy_2th_pass_no_samp.Click, BtnSoundText_Hy_chgpass_success.Click, btnSoundText_wxsk.Click, btnSoundText_zfbsk.Click

        Dim str As String = ""
        ' The clicked button is identified by its Name, so each button in the Handles list needs a
        ' Case here; otherwise str stays empty and the user only gets the prompt below.
        Select Case CType(sender, Button).Name
            Case Me.BtnSoundText_Hy_input_hykh.Name
                str = Me.txtSoundText_Hy_input_hykh.Text
            Case Me.BtnSoundText_Hy_input_pass.Name
                str = Me.txtSoundText_Hy_input_pass.Text
            Case Me.BtnSoundText_Hy_input_pass_err.Name
                str = Me.txtSoundText_Hy_input_pass_err.Text
            Case Me.BtnSoundText_Hy_chgpass_1th.Name
                str = Me.txtSoundText_Hy_chgpass_1th.Text
            Case Me.BtnSoundText_Hy_chgpass_2th.Name
                str = Me.txtSoundText_Hy_chgpass_2th.Text
            Case Me.BtnSoundText_Hy_2th_pass_no_samp.Name
                str = Me.txtSoundText_Hy_2th_pass_no_samp.Text
            Case Me.BtnSoundText_Hy_chgpass_success.Name
                str = Me.txtSoundText_Hy_chgpass_success.Text
            Case Me.btnSoundText_wxsk.Name
                str = Me.txtSoundText_wxsk.Text
                ' The {金额} placeholder becomes the sample 88.88 so the preview speaks a realistic
                ' amount.
                str = Replace(str, "{金额}", "88.88")
            Case Me.btnSoundText_zfbsk.Name
                str = Me.txtSoundText_zfbsk.Text
                str = Replace(str, "{金额}", "88.88")
        End Select

        ' Empty text shows a prompt and returns before anything is played.
        If str = "" Then
            MessageBox.Show("请先录入声音文字！")
            Return
        End If

        MyProg.Mdl_公共子程序.PlaySound_Text(str, True)

    End Sub
    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Call MyProg.Mdl_公共子程序.SetIcon(Me)
    End Sub

    Private Sub chkqtls_nodisp_zerokc_CheckedChanged(sender As Object, e As EventArgs) Handles chkqtls_nodisp_zerokc.CheckedChanged

        ' Hiding the dependent checkbox leaves its Checked value unchanged.
        chkqtls_nodisp_zerokc_cjsp.Visible = chkqtls_nodisp_zerokc.Checked


    End Sub


End Class
