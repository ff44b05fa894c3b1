' A ComboBox whose items are "Bh | Mc" strings built from an array of Struct_BhMc pairs; it
' filters its list while the user types and converts between the shown text and either half of a
' pair. Fill_Val must run first: it fills listOnit, the master list every other method searches,
' and keeps the array in _Dwinfo for name lookups. listNew only holds the filtered subset that the
' TextUpdate handler shows.
Option Compare Text
Public Class ComboboxBhMc
    Inherits System.Windows.Forms.ComboBox
    ''' <summary>
    ''' JGF joins Bh and Mc; Cmp_Bh_from_cmbtext splits on JGFsplit and then drops the single space
    ''' that JGF puts before the bar.
    ''' </summary>
    Private JGF As String = " | ", JGFsplit As String = "|"

    Public Structure Struct_BhMc
        Dim Bh As String, Mc As String
    End Structure

    '定义要用到的泛型集合 
    Private listOnit As New List(Of String) '初始化列表
    Private listNew As New List(Of String)
    Private _Dwinfo() As Struct_BhMc

    Public Sub Fill_Val(ByVal Dwinfo() As Struct_BhMc)
        Try
            listOnit = New List(Of String) '初始化列表
            listNew = New List(Of String)
            Me.Items.Clear()

            For i = 0 To Dwinfo.GetUpperBound(0)
                listOnit.Add(Dwinfo(i).Bh & JGF & Dwinfo(i).Mc)
            Next
            _Dwinfo = Dwinfo
            Me.Items.AddRange(listOnit.ToArray)
        Catch ex As Exception
            MessageBox.Show("fill_val err" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub cmb_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.TextUpdate
        Try
            Me.Items.Clear()
            listNew.Clear() '这里要先清零
            ' The match is a case-insensitive substring test on the whole "Bh | Mc" text, so
            ' typing part of either the code or the name finds the entry.
            For Each a As Object In listOnit
                If a.ToString.ToUpper.Contains(Me.Text.ToUpper) OrElse Me.Text.ToUpper = "" Then listNew.Add(a)
            Next
            '然后再填写新的项目列表
            If Not listNew.Count = 0 Then
                Me.Items.AddRange(listNew.ToArray)
                If Me.Text.Length > 0 Then Me.SelectionStart = Me.Text.Length
                Me.Cursor = Cursors.Default
                Me.DroppedDown = True
            Else
                Me.Items.Add("") '清空 不然出现最后一个的
                Me.SelectionStart = Me.Text.Length '因为一变化一个字都要赋值，所以判断什么情况，有时候不等于0
            End If
        Catch ex As Exception
            MessageBox.Show("textupdate err" & vbCrLf & ex.Message)
        End Try
    End Sub

    Public Function GetBh(Optional ByVal TTT As String = Nothing) As String
        Dim strval As String
        Try
            strval = Me.Text
            If Not IsNothing(TTT) Then strval = TTT

            If strval = "" Then Return ""
            ' Text that is not exactly one of the entries is returned as typed, so a bare code
            ' entered by hand passes through unchanged.
            If Not Check_cmb_Val_Exist(strval) Then
                Return strval
            End If

            Return Cmp_Bh_from_cmbtext(strval)
        Catch ex As Exception
            MessageBox.Show("GetBh err" & vbCrLf & ex.Message)
            Return ""
        End Try
    End Function

    Public Function GetMc() As String
        Try
            If Me.Text = "" Then Return ""
            If Not Check_cmb_Val_Exist(Me.Text) Then Return ""
            Return Cmp_Mc_from_cmbtext(Me.Text)
        Catch ex As Exception
            MessageBox.Show("GetMc err" & vbCrLf & ex.Message)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Example: "A01 | Apple" splits into "A01 " and " Apple", and removing the last character of
    ''' the first part gives "A01"; text without "|" is returned whole.
    ''' </summary>
    Private Function Cmp_Bh_from_cmbtext(ByVal strval As String) As String
        Dim Sp() As String = strval.Split(JGFsplit)
        If Sp.GetUpperBound(0) = 0 Then Return strval

        If Sp(0).Length > 0 Then
            Return Sp(0).Substring(0, Sp(0).Length - 1)
        Else
            Return Sp(0)
        End If
    End Function

    Private Function Cmp_Mc_from_cmbtext(ByVal strval As String) As String
        Dim BH As String
        BH = GetBh(strval)
        ' Linear search in which the first pair with a matching code wins, and Option Compare Text
        ' makes the comparison case-insensitive.
        For i = 0 To _Dwinfo.GetUpperBound(0)
            If _Dwinfo(i).Bh = BH Then Return _Dwinfo(i).Mc
        Next
        Return ""
    End Function

    Private Function Check_cmb_Val_Exist(ByVal StrVal As String) As Boolean
        ' An empty listOnit gives an upper bound of -1, so the loop is skipped and False is
        ' returned.
        For i = 0 To listOnit.ToArray.GetUpperBound(0)
            If StrVal.ToUpper = listOnit(i).ToUpper Then Return True
        Next
        Return False
    End Function

    Public Sub SetBh(ByVal Bh As String)
        Try
            Dim sbh As String
            For i = 0 To listOnit.ToArray.GetUpperBound(0)
                sbh = Cmp_Bh_from_cmbtext(listOnit(i))
                ' The first entry whose code matches, ignoring case, is shown; if none matches,
                ' the raw code is shown instead.
                If sbh.ToUpper = Bh.ToUpper Then
                    Me.Text = listOnit(i)
                    Return
                End If
            Next
            Me.Text = Bh
        Catch ex As Exception
            MessageBox.Show("SetBh err" & vbCrLf & ex.Message)
            Me.Text = ""
        End Try
    End Sub

    Public Sub SetMc(ByVal Mc As String)
        Try
            Dim sMc As String
            For i = 0 To listOnit.ToArray.GetUpperBound(0)
                ' Each entry's name is resolved through GetBh and a scan of _Dwinfo, so the whole
                ' lookup costs one scan of _Dwinfo per entry.
                sMc = Cmp_Mc_from_cmbtext(listOnit(i))
                If sMc.ToUpper = Mc.ToUpper Then
                    Me.Text = listOnit(i)
                    Return
                End If
            Next

            Me.Text = Mc 'set为空也要赋值
        Catch ex As Exception
            MessageBox.Show("Setmc err" & vbCrLf & ex.Message)
            Me.Text = ""
        End Try
    End Sub

End Class
