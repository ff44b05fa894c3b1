Option Compare Text
Imports System.IO
Imports WindowsApplication1.MyProg
''' <summary>
''' Picks the file an import reads. The caller sets the filter (Find_File_Type) and the captions,
''' and may name a format example (Look_Find_PathFilename) the user can open. A non-empty purpose
''' name remembers the folder last used for that purpose.
''' </summary>
Public Class FrmFrom_Select_file
    Public Find_File_Type As String = "所有文件|*.*"
    Private _Look_Find_PathFilename As String = ""
    Private Purpose As String

    Public Property Look_Find_PathFilename() As String
        Get
            Return _Look_Find_PathFilename
        End Get
        Set(ByVal Value As String)
            _Look_Find_PathFilename = Value
            btnlooksamp.Visible = (Value <> "")
        End Set
    End Property

    Private Sub Btnselect_filename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnselect_filename.Click
        Dim openFD As New OpenFileDialog()
        openFD.InitialDirectory = LOC_Str_default_File_Path
        If Purpose <> "" Then openFD.InitialDirectory = GetSetting(Application.ProductName, "FrmFrom_Select_file", Purpose, LOC_Str_default_File_Path)
        openFD.Filter = Find_File_Type
        openFD.FilterIndex = 1
        If openFD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TxtPath_Filename.Text = openFD.FileName
        End If
    End Sub

    Private Sub btnlooksamp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlooksamp.Click
        Open_File_Xls(_Look_Find_PathFilename)
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If TxtPath_Filename.Text = "" Then
            MessageBox.Show("请先选择文件！")
            Exit Sub
        End If
        If Not File.Exists(TxtPath_Filename.Text) Then
            MsgBox("文件不存在，或是文件名有误！")
            TxtPath_Filename.Focus()
            Exit Sub
        End If
        If Purpose <> "" Then SaveSetting(Application.ProductName, "FrmFrom_Select_file", Purpose, Path.GetDirectoryName(TxtPath_Filename.Text))
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Purpose names what the file is for; "" remembers nothing.
    ''' </summary>
    Public Sub New(ByVal Purpose As String)
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        Me.Purpose = Purpose
    End Sub
End Class
