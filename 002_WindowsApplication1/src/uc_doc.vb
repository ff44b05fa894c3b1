''' <summary>
''' A user control that stores an id, a string and a name, and mirrors the name onto its button.
''' When created, it picks one of two sizes from Loc_Int_UcDoc_Disp_Mode.
''' </summary>
Public Class uc_doc
    Private bkid As Long = 0
    Private Txm As String = ""
    Private Mc As String = ""
    Public Property DOCBkid() As Long
        Get
            Return bkid
        End Get
        Set(ByVal value As Long)
            bkid = value
        End Set
    End Property
    Public Property DOCTxm() As String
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
            ' Only DocName updates the display; the other two properties are just stored.
            btn.Text = Mc
        End Set
    End Property

    Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。

        Select Case Loc_Int_UcDoc_Disp_Mode
            Case 1
                Me.Width = 120 : Me.Height = 110 : pic.Visible = True
            ' Any value other than 1 gives an 80x65 control with pic hidden and btn filling it.
            Case Else
                Me.Width = 80 : Me.Height = 65 : pic.Visible = False : btn.Dock = DockStyle.Fill
        End Select

    End Sub
End Class
