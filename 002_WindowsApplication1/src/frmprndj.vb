' A print-options dialog that takes a grid, a template file name and a document type. The
' constructor stores them and fills two lists: installed printers with the default preselected,
' and the .frx templates in the startup folder. Preview and print both close the dialog with OK
' and set Pre_Flag to say which was chosen. Export and printer setup open other dialogs modally
' over this one. Each time the form is activated, the print, preview and export buttons are
' enabled according to an employee permission check.
Option Compare Text

Public Class frmprndj
    Dim DGV As DataGridView
    Dim DjType As String
    ''' <summary>
    ''' Set just before the dialog closes with OK: True for preview, False for print.
    ''' </summary>
    Public Pre_Flag As Boolean = False
    Public Djbh As String = ""
    ''' <param name="Prn_Filename">要打印的文件模板</param>
    Public Sub New(ByRef DGV As DataGridView, ByVal Prn_Filename As String, ByVal DjType As String)
        MyBase.New()
        InitializeComponent()
        Me.DGV = DGV
        lbprnfile.Text = Prn_Filename
        Me.DjType = DjType
        Call Load_PrinterList()

        Call Load_PrintFileNmae(Prn_Filename)
    End Sub

    Private Sub Load_PrintFileNmae(ByVal Prn_Filename As String)
        Try
            cmbprnfilename.Items.Clear()
            Dim FileNameList() As String = System.IO.Directory.GetFiles(Application.StartupPath)

            For i As Integer = 0 To FileNameList.GetUpperBound(0)
                Try
                    ' Takes the text after the last backslash as the bare file name, e.g.
                    ' "C:\App\a.frx" gives "a.frx".
                    Dim tempFilenameList() As String = Split(FileNameList(i), "\")
                    Dim tempName As String = tempFilenameList(UBound(tempFilenameList))
                    ' Compares the last three characters in upper case, so ".FRX" and ".frx" both
                    ' match. A name shorter than three characters makes Substring throw, and the
                    ' inner Catch skips that file.
                    If tempName.Substring(tempName.Length - 3, 3).ToUpper = "FRX" Then
                        cmbprnfilename.Items.Add(tempFilenameList(UBound(tempFilenameList)))
                    End If
                Catch ex As Exception

                End Try
            Next i
            ' Shows the passed template name even when it is not among the listed files.
            cmbprnfilename.Text = Prn_Filename
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Load_PrinterList()

        CmbPrinter.Items.Clear()
        Dim soft As String
        ' With no printers, only a placeholder entry is added and printing is disabled.
        If System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count <= 0 Then
            CmbPrinter.Items.Add("没找到打印机 ")
            btnprn.Enabled = False
        Else
            Dim DefaultPrinter As String = ""
            ' One settings object is reused: each printer name is assigned to it so
            ' IsDefaultPrinter can be tested.
            Dim ps As New System.Drawing.Printing.PrinterSettings
            For Each soft In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                ps.PrinterName = soft
                If ps.IsDefaultPrinter Then
                    DefaultPrinter = soft
                End If
                CmbPrinter.Items.Add(soft)
            Next
            ' Stays empty if no printer reports itself as the default.
            CmbPrinter.Text = DefaultPrinter
        End If

    End Sub


    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnprnset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprnset.Click
        Dim frmset As New frmset_prn
        If frmset Is Nothing OrElse frmset.IsDisposed Then
            Exit Sub
        End If
        frmset.ShowDialog()
        frmset.Dispose()


    End Sub

    Private Sub btnoutxls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnoutxls.Click
        Dim frm As New frmprndgv(Me.DGV, Me.DjType, "", "")
        If frm Is Nothing OrElse frm.IsDisposed Then : Exit Sub : End If
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub btnpre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnpre.Click
        Pre_Flag = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnprn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprn.Click
        Pre_Flag = False
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frmprndj_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so the permission check is repeated after each child dialog
        ' closes.
        Me.btnprn.Enabled = MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("打印、导出", False, "") '根据员工权限设置是否有该权限
        Me.btnoutxls.Enabled = MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("打印、导出", False, "") '根据员工权限设置是否有该权限
        Me.btnpre.Enabled = MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("打印、导出", False, "") '根据员工权限设置是否有该权限

    End Sub
End Class
