Option Compare Text
Imports WindowsApplication1.MyProg
''' <summary>
''' One choice from a list the caller fills into cmbmc, under the caption in lbmc; callers that
''' allow free text set DropDown, and show btndjbz_gl when the list is the document remarks.
''' OK returns even an empty choice; the callers check it.
''' </summary>
Public Class frmselect_cmb

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btndjbz_gl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndjbz_gl.Click
        ' Refilling the list clears the typed remark, so it is saved and put back.
        Dim str As String = cmbmc.Text
        Set_info("业务单据的备注")
        Fill_Ywdjbz(cmbmc)
        cmbmc.Text = str
    End Sub

    Private Sub cmbmc_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbmc.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Public Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
    End Sub
End Class
