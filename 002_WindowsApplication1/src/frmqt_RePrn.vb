' Lets the user choose a range of 单据编号 values from 零售总表 to reprint, then hands that list back to
' the caller. On load, both boxes get the highest number below the one passed to the constructor,
' within the current machine and store. The up and down buttons step to the neighbouring number
' within that same scope. OK loads every number in the range into RePRN_DJBH, logs the reprint and
' closes with DialogResult.OK, so the caller should read the array only after that result.
Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序

Public Class frmqt_RePrn
    ''' <summary>
    ''' Filled only by btnok_Click in the order the query returns rows, since that query has no
    ''' ORDER BY; it stays Nothing until a search finds rows.
    ''' </summary>
    Public RePRN_DJBH() As String


    ''' <summary>
    ''' Exclusive upper bound for the first lookup; left empty, the lookup takes the newest number
    ''' for this machine and store.
    ''' </summary>
    Private curr_djbh As String = ""

    Public Sub New(ByVal _curr_djbh As String)
        InitializeComponent()
        SetIcon(Me)

        curr_djbh = _curr_djbh
    End Sub

    Private Sub frmqt_RePrn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        get_max_djbh()
    End Sub


    ''' <summary>
    ''' Sorts descending and takes the top row, so with curr_djbh "A0005" and rows A0003 and A0004,
    ''' both boxes become "A0004". If no row matches, the boxes keep their text.
    ''' </summary>
    Private Sub get_max_djbh()
        Dim CmdStr As String = ""
        Dim mMyRec As OleDb.OleDbDataReader = Nothing


        Try
            Dim mToday_0 As DateTime = Get_CurToday_DateAndTime000000()
            Dim mToday_23 As DateTime = Get_CurToday_DateAndTime235959()

            CmdStr = "select top 1 单据编号 from 零售总表 where 机器编号='" & OC_Curr_jqbh & "' and 门店名称='" & OC_Curr_StoreName & "'  "
            If curr_djbh <> "" Then
                CmdStr = CmdStr & " and 单据编号 < '" & curr_djbh & "'"
            End If

            CmdStr = CmdStr & " order by 单据编号 desc"

            CNmain.RunSql(CmdStr, mMyRec)
            If mMyRec.HasRows Then
                Call mMyRec.Read()
                txtstart_dj.Text = mMyRec("单据编号")
                txtend_dj.Text = mMyRec("单据编号")
            End If

        Catch ex As Exception
            MessageBox.Show("读取上一张单号出错！" & vbCrLf & ex.Message)
        Finally
            ' mMyRec starts as Nothing, so if RunSql throws before setting it, the check skips
            ' Close.
            If Not IsNothing(mMyRec) Then
                mMyRec.Close()
            End If
        End Try

    End Sub

    Private Sub btnup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnup.Click
        get_up_djbh(txtstart_dj.Text)
    End Sub

    Private Sub btndown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndown.Click
        get_next_djbh(txtend_dj.Text)
    End Sub

    ''' <summary>
    ''' Sets both boxes to the next lower number, which collapses the range to a single document.
    ''' Comparison is string order, so "A10" sorts before "A9".
    ''' </summary>
    Private Sub get_up_djbh(ByVal djbh As String)
        Dim CmdStr As String = ""
        Dim mMyRec As OleDb.OleDbDataReader = Nothing

        Try
            ' Doubling single quotes keeps an apostrophe typed into the box inside the SQL
            ' literal.
            CmdStr = "select top 1 单据编号 from 零售总表 where 机器编号='" & OC_Curr_jqbh & "' and 门店名称='" & OC_Curr_StoreName & "' and 单据编号 <'" & Replace(djbh, "'", "''") & "' order by 单据编号 desc "
            CNmain.RunSql(CmdStr, mMyRec)
            If mMyRec.HasRows Then
                Call mMyRec.Read()
                txtstart_dj.Text = mMyRec("单据编号")
                txtend_dj.Text = mMyRec("单据编号")
            End If

        Catch ex As Exception
            MessageBox.Show("读取上一张单号出错！" & vbCrLf & ex.Message)
        Finally
            If Not IsNothing(mMyRec) Then
                mMyRec.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of get_up_djbh: it starts from the end box, uses "&gt;" with ascending order, and
    ''' leaves the boxes unchanged when nothing is higher.
    ''' </summary>
    Private Sub get_next_djbh(ByVal djbh As String)
        Dim CmdStr As String = ""
        Dim mMyRec As OleDb.OleDbDataReader = Nothing

        Try
            CmdStr = "select top 1 单据编号 from 零售总表 where 机器编号='" & OC_Curr_jqbh & "' and 门店名称='" & OC_Curr_StoreName & "' and 单据编号 >'" & Replace(djbh, "'", "''") & "' order by 单据编号 asc "
            CNmain.RunSql(CmdStr, mMyRec)
            If mMyRec.HasRows Then
                Call mMyRec.Read()
                txtstart_dj.Text = mMyRec("单据编号")
                txtend_dj.Text = mMyRec("单据编号")
            End If

        Catch ex As Exception
            MessageBox.Show("读取上一张单号出错！" & vbCrLf & ex.Message)
        Finally
            If Not IsNothing(mMyRec) Then
                mMyRec.Close()
            End If
        End Try
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Enter acts like Tab between the two number boxes.
    ''' </summary>
    Private Sub focusmove_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtend_dj.KeyDown, txtstart_dj.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub


    Private Sub me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                ' Nothing is passed as EventArgs; btnok_Click never reads it.
                btnok_Click(Me, Nothing)
            Case Keys.F5
                btncancel_Click(Me, Nothing)
        End Select
    End Sub

    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        Dim StartDjbh As String = txtstart_dj.Text
        Dim EndDjbh As String = txtend_dj.Text

        If StartDjbh = "" Or EndDjbh = "" Then
            MessageBox.Show("请先录入单号！")
            Exit Sub
        End If


        Dim mMyRec As OleDb.OleDbDataReader = Nothing

        Try
            ' Both ends are inclusive, so A0003 to A0005 returns A0003, A0004 and A0005 if they
            ' exist. This query has no machine filter, and it filters by store only when
            ' Loc_Int_QTLS_RePrn_OnlyCurStoreName is 1.
            CNmain.RunSql("select 单据编号 from 零售总表 where 单据编号 >='" & Replace(StartDjbh, "'", "''") & "' and 单据编号<='" & Replace(EndDjbh, "'", "''") & "'" & IIf(Loc_Int_QTLS_RePrn_OnlyCurStoreName = 1, " and 门店名称='" & OC_Curr_StoreName & "'", ""), mMyRec)
            Dim I As Integer = -1
            Do While mMyRec.Read
                I = I + 1
                ReDim Preserve RePRN_DJBH(I)
                RePRN_DJBH(I) = mMyRec("单据编号")
            Loop

            If I = -1 Then
                MessageBox.Show("没有找到符号条件的零售单！")
                Exit Sub
            End If

            ' Answering No leaves the form open, but RePRN_DJBH already holds the found numbers.
            If MessageBox.Show("找到 " & (I + 1).ToString & " 张零售单，是否要打印？", "重复打印小票", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            Sysrec_Add(Now, OC_Curr_Gh, "重复打印单据:" & StartDjbh & "--" & EndDjbh)

            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            MessageBox.Show("单据号选择有误！" & vbCrLf & ex.Message)
        Finally
            If Not IsNothing(mMyRec) Then
                mMyRec.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Copies the start number into an empty end box, so reprinting one document needs only one
    ''' entry.
    ''' </summary>
    Private Sub txtstart_dj_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtstart_dj.LostFocus
        If txtend_dj.Text = "" Then
            txtend_dj.Text = txtstart_dj.Text
        End If
    End Sub

End Class
