' User control that shows one picture in PictureBox1, loaded either from the file path held in
' TxtPic_Path_Filename or, through Pic_From_Spbh, by Class_SP.SP_Read_Pic for a numeric id. The
' path text box is the shared state: Pic_filename reads and writes it, the select button fills it
' from a file dialog, and Disp_pic loads from it. Three combo captions set in the constructor map
' onto PictureBox1.SizeMode, and the window button shows the current image maximized with the same
' mode.
Option Compare Text

Imports System.Security.Cryptography
Imports System.Xml.XPath

Public Class UC_Pic
    Private Sub BtnPic_select_filename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPic_select_filename.Click
        Dim OpenFileDialog1 As New OpenFileDialog()

        ' The stored path is usually a full file name, not a folder, and is given to the dialog as
        ' its start location.
        OpenFileDialog1.InitialDirectory = Me.Pic_filename
        OpenFileDialog1.Filter = "图片文件|*.jpg;*.bmp;*.gif;*.png"
        OpenFileDialog1.FilterIndex = 1
        ' Cancelling exits before loading, so the path and the shown picture stay as they were.
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Me.Pic_filename = OpenFileDialog1.FileName
        Else
            Exit Sub
        End If
        Disp_pic()
    End Sub
    Public Property Pic_filename() As String
        Get
            ' Returns "" rather than Nothing, so callers can use the result without a null check.
            If Me.TxtPic_Path_Filename.Text Is Nothing Then
                Return ""
            Else
                Return Me.TxtPic_Path_Filename.Text
            End If
        End Get
        Set(ByVal value As String)
            Me.TxtPic_Path_Filename.Text = value
        End Set
    End Property
    Public Sub Pic_From_Spbh(ByVal Bkid As Long)
        Call Disp_pic_From_Spbh(Bkid)
    End Sub
    Private Sub BtnPic_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Disp_pic()
    End Sub

    Private Function Disp_pic() As Boolean
        Try
            ' The inner catch blanks the picture on any load error, such as an empty path, a
            ' missing file or an unreadable image, so a failed load still returns True.
            Try
                Me.PictureBox1.Load(Me.TxtPic_Path_Filename.Text)
            Catch ex As Exception
                Me.PictureBox1.Image = Nothing
            End Try
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Function Disp_pic_From_Spbh(ByVal Bkid As Long) As Boolean
        Try
            ' Same pattern as Disp_pic: a read error clears the picture and the function still
            ' returns True.
            Try
                Dim bky1x As New Class_SP
                bky1x.SP_Read_Pic(Bkid, Me.PictureBox1)
            Catch ex As Exception
                Me.PictureBox1.Image = Nothing
            End Try
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub BtnPic_window_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPic_window.Click
        Dim Form2 As New Form

        Dim PictureBox2 As New PictureBox

        Form2.Controls.Add(PictureBox2)
        ' With no image loaded, the window opens empty.
        PictureBox2.Image = Me.PictureBox1.Image
        PictureBox2.Dock = DockStyle.Fill
        Form2.WindowState = FormWindowState.Maximized
        PictureBox2.SizeMode = Me.PictureBox1.SizeMode

        ' ShowDialog blocks until the window is closed; a form shown modally is not disposed on
        ' close, hence the explicit Dispose.
        Form2.ShowDialog()
        Form2.Dispose()
    End Sub

    Private Sub btncls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncls.Click
        ' Clearing the path too means a later Disp_pic has nothing to load.
        Me.PictureBox1.Image = Nothing
        TxtPic_Path_Filename.Text = ""
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.cmbsizemode.Items.Clear()
        Me.cmbsizemode.Items.Add("图像居于中心")
        Me.cmbsizemode.Items.Add("图像按比率拉伸或收缩")
        Me.cmbsizemode.Items.Add("原始大小")
        ' These captions must match the Case strings in cmbsizemode_SelectedValueChanged exactly;
        ' the default caption corresponds to Zoom.
        Me.cmbsizemode.Text = "图像按比率拉伸或收缩"

    End Sub

    Private Sub cmbsizemode_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbsizemode.SelectedValueChanged
        ' Text matching none of the three captions leaves SizeMode unchanged.
        Select Case Me.cmbsizemode.Text
            Case "原始大小"
                Me.PictureBox1.SizeMode = PictureBoxSizeMode.Normal
            Case "图像居于中心"
                Me.PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage
            Case "图像按比率拉伸或收缩"
                Me.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        End Select
    End Sub
End Class
