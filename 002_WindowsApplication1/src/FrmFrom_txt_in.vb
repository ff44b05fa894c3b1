' Lets the user pick a delimited text file and loads its barcode records into parallel public
' arrays that the caller reads after the dialog closes with OK. Set_Ywlx must be called first: it
' chooses which column layouts the style box offers, and Read_txt relies on that choice. BtnOk
' checks the file, runs Read_txt and returns OK only if at least one record was stored. Option
' Compare Text makes the string comparisons on layout and separator names case-insensitive.
Option Compare Text
Imports System.IO
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal
Public Class FrmFrom_txt_in
    ''' <summary>
    ''' Business type passed to Set_Ywlx; it decides which column layouts are offered.
    ''' </summary>
    Dim Ywlx As String = ""

    ''' <summary>
    ''' Index of the last stored record, so the count is Rec_num + 1; -1 means nothing was read.
    ''' </summary>
    Public Rec_num As Integer = -1
    ''' <summary>
    ''' Parallel arrays indexed 0..Rec_num; entry i of each belongs to the same file line.
    ''' </summary>
    Public Bkid() As Long
    Public Txm() As String
    Public SL() As Decimal
    Public Dj() As Decimal
    Public ZK() As Decimal
    Public Sou_Text() As String

    ''' <summary>
    ''' Resets the separator choices and defaults to a comma, so each Set_Ywlx call starts from the
    ''' same state.
    ''' </summary>
    Private Sub Clear_Val()
        With cmbjgf
            .Items.Clear()
            .Items.Add(",")
            .Items.Add("空格")
            .Items.Add("TAB制表符")
            .Text = ","
        End With
    End Sub

    ''' <summary>
    ''' Setting SelectedIndex raises SelectedIndexChanged, which runs Style_Chg. A type matched by
    ''' no Case leaves the style box empty.
    ''' </summary>
    Public Sub Set_Ywlx(ByVal _Ywlx As String)
        Clear_Val()
        Ywlx = _Ywlx
        With Cmbstyle
            .Items.Clear()
            Select Case Ywlx
                Case "条形码"
                    .Items.Add("条形码")
                    ' The barcode-only layout needs no separator, so its controls are hidden.
                    lbjgf.Visible = False
                    cmbjgf.Visible = False
                    .SelectedIndex = 0
                Case YwDj_Type.Pd_zsd, YwDj_Type.Zc_zsd
                    .Items.Add("条形码,数量")
                    .SelectedIndex = 0
                Case YwDj_Type.Pf_ydd, YwDj_Type.Pf_zsd, YwDj_Type.Jh_ydd, YwDj_Type.Jh_zsd, YwDj_Type.Lsd
                    .Items.Add("条形码,数量")
                    .Items.Add("条形码,数量,折扣")
                    .SelectedIndex = 0
                Case YwDj_Type.Qcjz
                    .Items.Add("条形码,数量")
                    .Items.Add("条形码,数量,折扣")
                    .SelectedIndex = 0
            End Select
        End With
    End Sub

    Private Sub Cmbstyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmbstyle.SelectedIndexChanged
        Style_Chg()
    End Sub

    ''' <summary>
    ''' Hides both help panels and shrinks the form to end 35 pixels below the OK button.
    ''' </summary>
    Private Sub Style_Chg()
        panreadme_dj.Visible = False
        panreadme_zk.Visible = False
        Me.Height = BtnOk.Top + BtnOk.Height + 35
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        If TxtPath_Filename.Text <> "" Then
            If File.Exists(TxtPath_Filename.Text) = False Then
                MsgBox("文件不存在，或是文件名有误！")
                TxtPath_Filename.Focus()
                Exit Sub
            End If
        Else
            MessageBox.Show("请先选择文件！")
            Exit Sub
        End If
        Read_txt()
        If Rec_num = -1 Then
            MsgBox("没能读取到记录！")
        Else
            ' Closing with OK tells the caller that the arrays hold Rec_num + 1 records.
            DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub Read_txt()
        If TxtPath_Filename.Text <> "" Then
            If File.Exists(TxtPath_Filename.Text) = False Then
                MsgBox("文件不存在，或是文件名有误！")
                TxtPath_Filename.Focus()
                Exit Sub
            End If
        Else
            MsgBox("请先选择一个导入的文件！")
            TxtPath_Filename.Focus()
            Exit Sub
        End If

        ' Every array is redimmed to one element even when no line qualifies, so callers must
        ' bound loops by Rec_num, not array length.
        Rec_num = -1
        ReDim Bkid(0)
        ReDim Txm(0)
        ReDim SL(0)
        ReDim Dj(0)
        ReDim ZK(0)
        ReDim Sou_Text(0)

        Dim line As String
        Dim ArrayLine As Array
        Dim SR As StreamReader
        Dim jgf As String
        Me.Cursor = Cursors.WaitCursor
        Try
            SR = New StreamReader(TxtPath_Filename.Text, System.Text.Encoding.Default)

            If SR IsNot Nothing Then
                Do While SR.EndOfStream <> True
                    line = SR.ReadLine
                    ' The separator is read again for each line, and its display names are mapped
                    ' to the real space and tab characters.
                    jgf = cmbjgf.Text
                    If jgf = "空格" Then
                        jgf = " "
                    ElseIf jgf = "TAB制表符" Then
                        jgf = vbTab
                    End If
                    ArrayLine = line.Split(jgf)
                    ' Lines with fewer than two fields are skipped and do not advance Rec_num,
                    ' except in the barcode-only layout. Blank lines are always skipped.
                    If ArrayLine.GetUpperBound(0) < 1 AndAlso Not (Cmbstyle.Text = "条形码" AndAlso line <> "") Then
                    Else
                        Rec_num = Rec_num + 1
                        ReDim Preserve Bkid(Rec_num)
                        ReDim Preserve Txm(Rec_num)
                        ReDim Preserve SL(Rec_num)
                        ReDim Preserve Dj(Rec_num)
                        ReDim Preserve ZK(Rec_num)
                        ReDim Preserve Sou_Text(Rec_num)
                        Sou_Text(Rec_num) = line
                        ' Bkid is not read from the file and always starts at 0.
                        Bkid(Rec_num) = 0
                        Txm(Rec_num) = ArrayLine(0)
                        Try
                            ' A non-numeric or missing quantity becomes 0. In the barcode-only
                            ' layout, a one-field line throws here, and the value is replaced by
                            ' Con_NotVal below.
                            SL(Rec_num) = ArrayLine(1)
                        Catch ex As Exception
                            SL(Rec_num) = 0
                        End Try
                        ' Example with a comma and the barcode, quantity, discount layout:
                        ' "A1,3,0.9" gives Txm "A1", SL 3, ZK 0.9 and Dj Con_NotVal.
                        If ArrayLine.GetUpperBound(0) >= 2 Then
                            Try
                                ZK(Rec_num) = ArrayLine(2)
                            Catch ex As Exception
                                ZK(Rec_num) = Con_NotVal
                            End Try
                        Else
                            ZK(Rec_num) = Con_NotVal
                        End If
                        ' The layout decides which parsed values survive; fields it does not use
                        ' are set to Con_NotVal. In the price layout, the third field is moved
                        ' from ZK into Dj.
                        Select Case Cmbstyle.Text
                            Case "条形码"
                                SL(Rec_num) = Con_NotVal : Dj(Rec_num) = Con_NotVal : ZK(Rec_num) = Con_NotVal
                            Case "条形码,数量"
                                Dj(Rec_num) = Con_NotVal : ZK(Rec_num) = Con_NotVal
                            Case "条形码,数量,单价"
                                Dj(Rec_num) = ZK(Rec_num) : ZK(Rec_num) = Con_NotVal
                            Case "条形码,数量,折扣"
                                Dj(Rec_num) = Con_NotVal
                        End Select
                    End If
                Loop
                SR.Close()
            End If
        Catch ex As Exception
            ' Records read before a failure stay stored, with Rec_num counting them.
            MsgBox("读取失败！", MsgBoxStyle.Critical)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnSet_default_path_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet_default_path.Click
        ContextMenuStrip1.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub 将当前路径作为默认读取路径ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 将当前路径作为默认读取路径ToolStripMenuItem.Click
        ' The stored default is the chosen file's folder, or the startup folder when the box is
        ' empty or the file does not exist; it is then saved under the named setting.
        If TxtPath_Filename.Text = "" Then
            LOC_Str_default_File_Path = Application.StartupPath
        Else
            If File.Exists(TxtPath_Filename.Text) = True Then
                LOC_Str_default_File_Path = IO.Path.GetDirectoryName(Path.GetFullPath(TxtPath_Filename.Text))
            Else
                LOC_Str_default_File_Path = Application.StartupPath
            End If
        End If
        write_gsxx_simp_para("默认导入导出文件所在的路径", LOC_Str_default_File_Path.ToString)
    End Sub

    Private Sub Btnselect_filename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnselect_filename.Click
        Dim ofile As New OpenFileDialog
        ' Opens in the saved default folder and lists only .txt files.
        ofile.InitialDirectory = LOC_Str_default_File_Path
        ofile.Filter = "txt文本文件|*.txt"
        ofile.FilterIndex = 1
        If ofile.ShowDialog() = DialogResult.OK Then
            TxtPath_Filename.Text = ofile.FileName
        Else
            Exit Sub
        End If
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        DialogResult = DialogResult.Cancel
    End Sub

    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
    End Sub
End Class
