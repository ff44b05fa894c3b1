' Shows a grid of item lines built from a fixed column schema, next to a picture box that either
' cycles through the image files of a configured folder on a timer or shows one fixed image. Load
' sets the caption label, then calls Dgv_Init, which fills parallel column arrays, builds a
' DataTable from them and hands both to Class_Dgv for display. Load then picks the picture mode,
' and Timer1_Tick reads the file list and counter that Load fills. The settings button passes the
' same column arrays to frmDgvMenu. Option Compare Text makes every string comparison here
' case-insensitive.
Option Compare Text

Public Class frmqt2
    ''' <summary>
    ''' Parallel arrays indexed by column position, so entry i of each describes the same column;
    ''' they start with 101 slots and Dgv_Init trims the name, type and flag arrays to the defined
    ''' columns.
    ''' </summary>
    Dim DGVCOL_name(100) As String
    Dim DGVCOL_Type(100) As Type
    Dim DGVCOL_DispFlag(100) As Boolean
    Dim DGVCOL_Sort(100) As String
    ''' <summary>
    ''' Replaced by a fresh table in Dgv_Init, so any columns added before that call are discarded.
    ''' </summary>
    Dim Dt As New DataTable
    Dim Class_Dgv As New Class_SQLRD_DT_DGV
    Private Sub frmqt2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        ' The label text must be set before Dgv_Init, because an exception there is swallowed and
        ' the rest of Load still runs.
        lbgsmc.Text = Loc_Str_QTLS_Window_Text
        Dgv_Init()

        ' Slideshow mode: collect the image files in the configured folder and let the timer step
        ' through them; any other value shows one fixed image.
        If LOC_Str_Screen2_Pic_Disp_Mode = "动态" Then
            ' The timer stays off until at least one image is found, so it is never enabled with
            ' an empty list, and each early exit below leaves it off.
            Timer1.Enabled = False
            If LOC_Str_Screen2_picpath = "" Then
                Exit Sub
            End If
            If System.IO.Directory.Exists(LOC_Str_Screen2_picpath) = False Then
                Exit Sub
            End If

            ' This local array shadows the field of the same name, so the field is reached through
            ' Me below.
            Dim picfilename() As String = Nothing
            picfilename = System.IO.Directory.GetFiles(LOC_Str_Screen2_picpath)
            If picfilename Is Nothing Then
                Exit Sub
            End If

            For i = 0 To picfilename.GetUpperBound(0)

                ' The extension is compared in upper case, so "a.JPG" and "a.png" both match,
                ' while ".jpeg", ".bmp" and files with no extension are skipped.
                Dim Filext As String = System.IO.Path.GetExtension(picfilename(i)).ToUpper
                If Filext = ".jpg".ToUpper OrElse Filext = ".png".ToUpper Then
                    ' PicNum is the upper index of the field array and starts at -1, so the first
                    ' match makes it 0 and grows the array to one entry.
                    PicNum += 1
                    ReDim Preserve Me.picfilename(PicNum)
                    Me.picfilename(PicNum) = picfilename(i)
                End If
            Next
            ' No matching images leaves PicNum at -1 and the timer off.
            If PicNum = -1 Then
                Exit Sub
            End If
            Timer1.Enabled = True
        Else
            ' Fixed mode loads the single image only if the file exists; otherwise the picture box
            ' keeps whatever it already shows.
            Timer1.Enabled = False
            If System.IO.File.Exists(LOC_Str_Screen2_Pic_Disp_gz_picfilename) Then
                Pic.Load(LOC_Str_Screen2_Pic_Disp_gz_picfilename)
            End If
        End If


    End Sub

    Dim picfilename() As String = Nothing
    Dim PicNum As Integer = -1
    ''' <summary>
    ''' Starts at -1 so that the first tick shows index 0.
    ''' </summary>
    Dim CurDispPicNum As Integer = -1
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Panleft is hidden on every tick, so it disappears as soon as the slideshow starts.
        Panleft.Visible = False
        If PicNum < 0 Then
            Exit Sub
        End If


        ' Advances and wraps: with PicNum = 2 the ticks show indices 0, 1, 2, 0, 1 and so on.
        CurDispPicNum += 1
        If CurDispPicNum > PicNum Then
            CurDispPicNum = 0
        End If
        ' A file deleted after Load is skipped for this tick instead of raising an error, and the
        ' index still advances.
        If System.IO.File.Exists(picfilename(CurDispPicNum)) Then
            Pic.Load(picfilename(CurDispPicNum))
        End If


    End Sub

    ''' <summary>
    ''' The grid is hidden while columns are built, and the Finally block shows it again even when
    ''' an exception is caught and ignored, so a failure leaves a partly built grid on screen.
    ''' </summary>
    Private Sub Dgv_Init()

        Try
            DGV.Visible = False


            ' The order of these blocks fixes the DataTable column order: index 0 is the row
            ' number column and index 1 a hidden id column; DispFlag False marks columns hidden by
            ' default.
            Dim i As Integer = 0
            DGVCOL_name(i) = "序号"
            DGVCOL_Type(i) = GetType(Integer)
            DGVCOL_DispFlag(i) = True
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "bkid"
            DGVCOL_Type(i) = GetType(Long)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "条形码"
            DGVCOL_Type(i) = GetType(String)
            DGVCOL_DispFlag(i) = True
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "品名"
            DGVCOL_Type(i) = GetType(String)
            DGVCOL_DispFlag(i) = True
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "单位"
            DGVCOL_Type(i) = GetType(String)
            DGVCOL_DispFlag(i) = True
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "数量"
            DGVCOL_Type(i) = GetType(Decimal)
            DGVCOL_DispFlag(i) = True
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "单价"
            DGVCOL_Type(i) = GetType(Decimal)
            DGVCOL_DispFlag(i) = True
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "折扣"
            DGVCOL_Type(i) = GetType(Decimal)
            DGVCOL_DispFlag(i) = True
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "金额"
            DGVCOL_Type(i) = GetType(Decimal)
            DGVCOL_DispFlag(i) = True
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "码洋"
            DGVCOL_Type(i) = GetType(Decimal)
            DGVCOL_DispFlag(i) = True
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "活动名称"
            DGVCOL_Type(i) = GetType(String)
            DGVCOL_DispFlag(i) = True
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "活动类型"
            DGVCOL_Type(i) = GetType(String)
            DGVCOL_DispFlag(i) = True
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "当前仓库库存"
            DGVCOL_Type(i) = GetType(Decimal)
            DGVCOL_DispFlag(i) = True
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "书号"
            DGVCOL_Type(i) = GetType(String)
            DGVCOL_DispFlag(i) = True
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "类别"
            DGVCOL_Type(i) = GetType(String)
            DGVCOL_DispFlag(i) = True
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "库位"
            DGVCOL_Type(i) = GetType(String)
            DGVCOL_DispFlag(i) = True
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "出版社"
            DGVCOL_Type(i) = GetType(String)
            DGVCOL_DispFlag(i) = True
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "版次"
            DGVCOL_Type(i) = GetType(String)
            DGVCOL_DispFlag(i) = True
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "著作"
            DGVCOL_Type(i) = GetType(String)
            DGVCOL_DispFlag(i) = True
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "译者"
            DGVCOL_Type(i) = GetType(String)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "开本"
            DGVCOL_Type(i) = GetType(String)
            DGVCOL_DispFlag(i) = True
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "装帧"
            DGVCOL_Type(i) = GetType(String)
            DGVCOL_DispFlag(i) = True
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "读者对象"
            DGVCOL_Type(i) = GetType(String)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "页数"
            DGVCOL_Type(i) = GetType(String)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "微商城分类"
            DGVCOL_Type(i) = GetType(String)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "供应商"
            DGVCOL_Type(i) = GetType(String)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "总库存数"
            DGVCOL_Type(i) = GetType(Decimal)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "库存下限"
            DGVCOL_Type(i) = GetType(Decimal)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "零售折扣"
            DGVCOL_Type(i) = GetType(Decimal)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "最低零售折扣"
            DGVCOL_Type(i) = GetType(Decimal)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "批发折扣1"
            DGVCOL_Type(i) = GetType(Decimal)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "批发折扣2"
            DGVCOL_Type(i) = GetType(Decimal)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "最低批发折扣"
            DGVCOL_Type(i) = GetType(Decimal)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "进货折扣"
            DGVCOL_Type(i) = GetType(Decimal)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "会员折扣"
            DGVCOL_Type(i) = GetType(Decimal)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "成本单价"
            DGVCOL_Type(i) = GetType(Decimal)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "最后进货价"
            DGVCOL_Type(i) = GetType(Decimal)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "提成点数"
            DGVCOL_Type(i) = GetType(Decimal)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "提成金额"
            DGVCOL_Type(i) = GetType(Decimal)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "套装书"
            DGVCOL_Type(i) = GetType(Boolean)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "库存提醒"
            DGVCOL_Type(i) = GetType(Boolean)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "期刊"
            DGVCOL_Type(i) = GetType(Boolean)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "积分商品"
            DGVCOL_Type(i) = GetType(Boolean)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "建档时间"
            DGVCOL_Type(i) = GetType(String)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "最后变更时间"
            DGVCOL_Type(i) = GetType(String)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "最后进货时间"
            DGVCOL_Type(i) = GetType(String)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "商品简介"
            DGVCOL_Type(i) = GetType(String)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            i += 1
            DGVCOL_name(i) = "图片路径"
            DGVCOL_Type(i) = GetType(String)
            DGVCOL_DispFlag(i) = False
            DGVCOL_Sort(i) = ""

            ' After the last block i is 47, so the arrays shrink to 48 entries; the loop below and
            ' the arrays passed to Class_Dgv and frmDgvMenu then cover only the defined columns.
            ReDim Preserve DGVCOL_name(i)
            ReDim Preserve DGVCOL_Type(i)
            ReDim Preserve DGVCOL_DispFlag(i)

            '定义表
            Dt = New DataTable
            ' Each column gets the name and .NET type from the matching array slots, so Decimal
            ' columns reject text values when rows are added.
            For i = 0 To DGVCOL_name.GetUpperBound(0)
                Dt.Columns.Add(DGVCOL_name(i), DGVCOL_Type(i))
            Next


            ' Every T_ property is set before OC_Dt_To_Dgv is called; the table name joins the
            ' form name and the grid name with a dot.
            Class_Dgv.T_Add_NO = True
            Class_Dgv.T_Dgv = DGV
            Class_Dgv.T_Dt = Dt
            Class_Dgv.T_RowHeadersVisible = True
            Class_Dgv.T_SQLreader = Nothing
            Class_Dgv.T_Sumcol_hjcols = New String() {}
            Class_Dgv.T_Sumcol_Text = ""
            Class_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            Class_Dgv.T_DGVCOL_name = Get_DGVCOL_Name
            Class_Dgv.T_DGVCOL_DispFlag = Get_DGVCOL_DispFlag
            Class_Dgv.OC_Dt_To_Dgv()

            ' The grid is made editable as a whole, then every column except one named "序列号" is
            ' set read-only, so only a column with that exact name (case-insensitive here) accepts
            ' input.
            DGV.ReadOnly = False

            ' Header clicks cannot reorder rows, so rows stay in the order they were added to the
            ' table.
            For j = 0 To DGV.Columns.Count - 1
                DGV.Columns(j).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            For j = 0 To DGV.Columns.Count - 1
                Dim sColName = DGV.Columns(j).Name
                If sColName = "序列号" Then
                    DGV.Columns(j).ReadOnly = False
                Else
                    DGV.Columns(j).ReadOnly = True
                End If
            Next


            '不显示左边标题栏
            DGV.RowHeadersVisible = False

            ' When the compact mode setting is 1, only the four named columns stay visible,
            ' overriding the display flags; Continue For skips the line that would make a hidden
            ' column visible again.
            If LOC_Int_Screen2_dgv_dispmode_jj = 1 Then

                For j = 0 To DGV.Columns.Count - 1
                    Select Case DGV.Columns(j).Name
                        Case "序号", "品名", "数量", "金额"
                        Case Else
                            DGV.Columns(j).Visible = False
                            Continue For
                    End Select
                    DGV.Columns(j).Visible = True
                Next
            End If

        Catch ex As Exception

        Finally
            DGV.Visible = True
        End Try

    End Sub

    ''' <summary>
    ''' Returns the array itself, not a copy, so a caller that changes its entries changes this
    ''' form's column state.
    ''' </summary>
    Public ReadOnly Property Get_DGVCOL_Name() As String()
        Get
            Return DGVCOL_name
        End Get
    End Property

    ''' <summary>
    ''' Same as the name property: the live flag array is returned, and Dgv_Init passes it to
    ''' Class_Dgv.
    ''' </summary>
    Public ReadOnly Property Get_DGVCOL_DispFlag() As Boolean()
        Get
            Return DGVCOL_DispFlag
        End Get
    End Property


    ''' <summary>
    ''' Opens the column settings dialog at the mouse pointer, passing this form, the grid and the
    ''' live name and flag arrays; the dialog is modal and is disposed as soon as it closes.
    ''' </summary>
    Private Sub btnsetdgv_Click(sender As Object, e As EventArgs) Handles btnsetdgv.Click
        Dim nfrm = New frmDgvMenu(Me, DGV, "", DGVCOL_name, Get_DGVCOL_DispFlag)
        nfrm.Left = MousePosition.X
        nfrm.Top = MousePosition.Y
        nfrm.ShowDialog()
        nfrm.Dispose()
    End Sub

    ''' <summary>
    ''' Closing the form ends the timer's ticks along with it.
    ''' </summary>
    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub
End Class
