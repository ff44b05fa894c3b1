' A modal picker dialog that shows one large button per supplied string in a flow panel and
' returns the clicked button's text in Ret_Mc with DialogResult OK, or Cancel from the exit
' button. Disp_Info sets the title and the text to highlight, then Load_Doc clears the panel and
' builds the buttons. Focus handlers bold whichever button has focus, and the up and down buttons
' scroll the panel by MoveLen pixels.
Option Compare Text
Imports System.Windows.Forms.Control
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D
Imports System.Drawing
Public Class frmselect_Btn
    Dim Doc() As Button
    ''' <summary>
    ''' Pixels the panel scrolls per up or down click.
    ''' </summary>
    Public MoveLen As Integer = 105
    ''' <summary>
    ''' Text of the clicked button; callers read it after the dialog returns OK.
    ''' </summary>
    Public Ret_Mc As String = ""
    ''' <summary>
    ''' Item text shown in bold when the buttons are built, set by Disp_Info before Load_Doc runs.
    ''' </summary>
    Private _Font_Bold_Mc As String = ""

    Public Sub Disp_Info(Mc() As String, TitleName As String, Optional Font_Bold_Mc As String = "")
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        _Font_Bold_Mc = Font_Bold_Mc
        Try
            Me.Text = TitleName
            If Mc Is Nothing Then
                Load_Doc(Nothing)
            Else
                Load_Doc(Mc)
            End If

        Catch ex As Exception
            MsgBox("显示信息失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    Private Sub Load_Doc(DispInfo() As String)
        Cls_Doc()
        If DispInfo Is Nothing Then
            Exit Sub

        End If
        ' Doc is resized to match the input, so an empty array gives no buttons and the focus step
        ' below is skipped.
        ReDim Doc(DispInfo.GetUpperBound(0))
        Dim I As Integer
        For I = 0 To DispInfo.GetUpperBound(0)
            Doc(I) = New Button()
            Doc(I).Width = 80
            Doc(I).Height = 65
            Doc(I).Text = DispInfo(I)
            ' Matching ignores case on both sides.
            If Doc(I).Text.ToUpper = _Font_Bold_Mc.ToUpper Then
                Doc(I).Font = New Font(Doc(I).Font.Name, Doc(I).Font.Size, FontStyle.Bold)
            End If
            AddHandler Doc(I).Click, AddressOf DOC_Click
            AddHandler Doc(I).GotFocus, AddressOf doc_GotFocus
            AddHandler Doc(I).LostFocus, AddressOf doc_LostFocus
            FlowLayoutDoc.Controls.Add(Doc(I))
            ' Tab order follows the array order.
            Doc(I).TabIndex = I
            Doc(I).TabStop = True
        Next
        If DispInfo.GetUpperBound(0) >= 0 Then
            Doc(0).Focus()
        End If

    End Sub

    Private Sub DOC_Click(sender As Object, e As EventArgs)
        Dim btn As New Button
        btn = sender
        Ret_Mc = btn.Text
        ' Assigning DialogResult ends ShowDialog with OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    ''' <summary>
    ''' Removes every button currently in the panel before a new list is loaded.
    ''' </summary>
    Private Sub Cls_Doc()
        Me.ResizeRedraw = False
        Dim AA() As Button = Nothing
        Dim cnt As Integer = -1
        ' Buttons are first copied into a separate array because removing them while enumerating
        ' Controls would change the collection mid-loop.
        For Each r As Button In FlowLayoutDoc.Controls
            cnt += 1
            ReDim Preserve AA(cnt)
            AA(cnt) = r
        Next
        For X As Integer = cnt To 0 Step -1
            FlowLayoutDoc.Controls.Remove(AA(X))
            AA(X) = Nothing
        Next
        Me.ResizeRedraw = True
    End Sub

    Private Sub btnexit_Click(sender As Object, e As EventArgs) Handles btnexit.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub


    Private Sub btndoc_left_Click(sender As Object, e As EventArgs) Handles btndoc_up.Click
        Dim I As Integer = 0

        ' The AutoScrollPosition getter reports negative offsets while the setter takes positive
        ' ones, so Y * -1 is the current offset.
        If FlowLayoutDoc.AutoScrollPosition.Y > 0 Then
            FlowLayoutDoc.AutoScrollPosition = New Point(0, FlowLayoutDoc.HorizontalScroll.Minimum + MoveLen)
        Else
            ' For example, at offset 210 this sets 210 - 105 = 105, moving up one step.
            FlowLayoutDoc.AutoScrollPosition = New Point(0, (FlowLayoutDoc.AutoScrollPosition.Y * -1) - MoveLen)
        End If

    End Sub

    Private Sub btndoc_right_Click(sender As Object, e As EventArgs) Handles btndoc_down.Click
        Dim maxLocation As Integer = 0
        Dim iScroll As Integer
        Debug.Print("b" & FlowLayoutDoc.AutoScrollPosition.X.ToString & "," & FlowLayoutDoc.AutoScrollPosition.Y.ToString)

        ' Below the maximum, the target becomes the current offset plus MoveLen, for example Y =
        ' -210 gives iScroll = 105 + 210 = 315; otherwise it uses Minimum minus Y.
        If FlowLayoutDoc.VerticalScroll.Value < FlowLayoutDoc.VerticalScroll.Maximum Then
            maxLocation += MoveLen
        Else
            maxLocation = FlowLayoutDoc.VerticalScroll.Minimum
        End If

        iScroll = maxLocation - FlowLayoutDoc.AutoScrollPosition.Y
        FlowLayoutDoc.AutoScrollPosition = New Point(0, iScroll)
        Debug.Print("a -max:" & FlowLayoutDoc.VerticalScroll.Maximum.ToString() & "---y:" & maxLocation - CDbl(FlowLayoutDoc.AutoScrollPosition.Y.ToString) & "---" & FlowLayoutDoc.AutoScrollPosition.X.ToString & "," & FlowLayoutDoc.AutoScrollPosition.Y.ToString)
    End Sub

    Private Sub doc_GotFocus(sender As Object, e As EventArgs)
        ' The font is rebuilt with the same name and size but in bold.
        DirectCast(sender, Button).Font = New Font(DirectCast(sender, Button).Font.Name, DirectCast(sender, Button).Font.Size, FontStyle.Bold)
    End Sub

    Private Sub doc_LostFocus(sender As Object, e As EventArgs)
        ' Restores the regular style when focus leaves.
        DirectCast(sender, Button).Font = New Font(DirectCast(sender, Button).Font.Name, DirectCast(sender, Button).Font.Size)
    End Sub

    Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        MyProg.Mdl_公共子程序.SetIcon(Me)
    End Sub
End Class
