''' <summary>
''' Shows record-processing progress: the constructor sets the bar range and the total, Add_1
''' advances one step per call, and Get_End_Flag turns true once cancel is pressed and stays true.
''' </summary>
Public Class frmproc_in
    Dim End_Flag As Boolean = False
    Dim Cur_Val As Integer
    Dim newPropertyValue As String
    Public Sub New(ByVal MinVal As Integer, ByVal MaxVal As Integer)
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        Call MyProg.Mdl_公共子程序.SetIcon(Me)
        Cur_Val = MinVal
        ProgressBar1.Minimum = MinVal
        ProgressBar1.Maximum = MaxVal
        ProgressBar1.Value = Cur_Val
        lbtotal.Text = "总记录数:" & MaxVal
        lbcur.Text = "已处理:" & Cur_Val
        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        End_Flag = True
    End Sub
    Public ReadOnly Property Get_End_Flag() As Boolean
        Get
            Return End_Flag
        End Get
    End Property
    Public Sub Add_1()
        Cur_Val = Cur_Val + 1
        ' The bar and label trail the counter by one, so with MinVal 0 the first call sets Cur_Val
        ' to 1 but shows 0.
        ProgressBar1.Value = Cur_Val - 1
        lbcur.Text = "已处理:" & Cur_Val - 1
    End Sub
End Class
