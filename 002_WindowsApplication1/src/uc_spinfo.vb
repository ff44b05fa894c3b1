''' <summary>
''' A clickable tile showing one item's name, unit and price, with the item's ID and barcode kept
''' alongside for whoever handles the click. Setting DocName, Docdw or Docdj also updates the
''' matching label, while DocBkid and DocTxm only store the value. A click on the tile itself, its
''' picture or any label raises Event_click with the tile, so a parent needs only one handler.
''' setinit applies the global touch-screen font size and tile size and resets the colours;
''' set_select_no and set_select_yes switch the background to show whether the tile is selected.
''' </summary>
Public Class uc_spinfo
    Private bkid As Int64 = 0 '对象ID 
    Private Txm As String = "" '对象条形码
    Private Mc As String = "" '对象名称
    Private Dw As String = "" '单位名称
    Private Dj As Decimal = 0 '单价
    Public Event Event_click(ByVal myobj As uc_spinfo) '声明用户控件的Click事件
    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
    End Sub
    Public Sub Work() Handles Me.Event_click
    End Sub
    Public Property DocBkid() As Int64
        Get
            Return bkid
        End Get
        Set(ByVal value As Int64)
            bkid = value
        End Set
    End Property
    Public Property DocTxm() As String
        Get
            Return Txm
        End Get
        Set(ByVal value As String)
            Txm = value
        End Set
    End Property
    Public Property DocName() As String
        Get
            Return Mc
        End Get
        Set(ByVal value As String)
            Mc = value
            lbname.Text = Mc
        End Set
    End Property
    Public Property Docdw() As String
        Get
            Return Dw
        End Get
        Set(ByVal value As String)
            Dw = value
            lbdw.Text = value
        End Set
    End Property
    Public Property Docdj() As Decimal
        Get
            Return Dj
        End Get
        Set(ByVal value As Decimal)
            Dj = value
            ' The label gets a "￥" prefix and is formatted with the LOA_Str_dj_xsd format string,
            ' while the field keeps the exact value passed in.
            lbdj.Text = "￥" & Format(value, LOA_Str_dj_xsd)
        End Set
    End Property

    Private Sub uc_spinfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        RaiseEvent Event_click(Me)
    End Sub

    Private Sub lbname_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic.Click, lbdw.Click, lbdj.Click, lbname.Click
        RaiseEvent Event_click(Me)
    End Sub
    Public Sub setinit()
        ' The name label uses a bold font one point larger than the price and unit labels.
        lbname.Font = New System.Drawing.Font("宋体", LOC_Int_Qtls_Fun_Btn_TouchScreen_sp_fontsize + 1, FontStyle.Bold)
        lbdj.Font = New System.Drawing.Font("宋体", LOC_Int_Qtls_Fun_Btn_TouchScreen_sp_fontsize)
        lbdw.Font = New System.Drawing.Font("宋体", LOC_Int_Qtls_Fun_Btn_TouchScreen_sp_fontsize)
        Me.Width = LOC_Int_Qtls_Fun_Btn_TouchScreen_sp_Width
        Me.Height = LOC_Int_Qtls_Fun_Btn_TouchScreen_sp_Heigh
        Me.set_select_no()
    End Sub
    Public Sub set_select_no()
        Me.BackColor = Color.WhiteSmoke
        Me.pic.BackColor = Color.White
    End Sub
    Public Sub set_select_yes()
        Me.BackColor = Color.LightGreen
        Me.pic.BackColor = Color.White
    End Sub
End Class
