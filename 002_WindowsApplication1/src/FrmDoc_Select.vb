' A selection dialog that fills its embedded find-windows control on load, grows its own height
' with that control, and closes with OK or Cancel depending on the button pressed.
Option Compare Text
Imports WindowsApplication1.MyProg

Public Class FrmDoc_Select

    Dim Find_SP_Window_FLag As Boolean = False

    Private Sub FrmDoc_Select_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Uc_f As UC_find_windows_sp = UC_find_windows_sp1
        ' Passed through a local and assigned back, so any reference the fill routine returns
        ' through its parameter ends up in the form field.
        Fill_Uc_Find_windows_Sp(Uc_f)
        UC_find_windows_sp1 = Uc_f
    End Sub

    Private Sub UC_find_windows_sp1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles UC_find_windows_sp1.Resize
        ' Keeps 80 units below the control's bottom edge, e.g. Top 10 and Height 200 give a form
        ' height of 290.
        Me.Height = 80 + UC_find_windows_sp1.Height + UC_find_windows_sp1.Top
    End Sub

    Private Sub Find_SP_Windows_Disp()
        If Find_SP_Window_FLag = False Then
            UC_find_windows_sp1.Visible = False
        Else
            UC_find_windows_sp1.Visible = True
        End If
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        ' On a modal dialog, setting DialogResult closes the form and ShowDialog returns this
        ' value.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call SetIcon(Me)
    End Sub
End Class
