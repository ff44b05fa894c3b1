' Shared helpers for the application's forms, all working on module-level settings (the LOC_
' values) and the CNmain connection rather than on their own state. Some touch the database:
' checking that an Access file can be used, adding category rows and reading the settlement lines
' of a document. Others touch the UI: syncing or backing up on exit, recoloring control trees,
' moving keyboard focus, and choosing receipt printers that are saved back through
' write_gsxx_simp_para. Three row-moving functions rebuild one DataRow in a DataTable-bound grid
' and then call Dgv_XH_rewrite to renumber the 序号 column. Option Compare Text makes every = string
' comparison in this file case-insensitive.
Option Compare Text

Imports System.ComponentModel.Design
Imports System.Data.OleDb
Imports System.IO
Imports System.Math
Imports System.Reflection
Imports System.Exception
Imports System.Drawing.Printing
Imports WindowsApplication1.My.Resources

Imports WinForms = System.Windows.Forms


Imports WindowsApplication1.MyRunTimes.Mdl_加密
Imports WindowsApplication1.MyDB.Mdl_UpDown_Class
Imports WindowsApplication1.MyDB.Mdl_CNZG_Class
Imports WindowsApplication1.Mdl_ClsBase


Namespace MyProg
Partial Module Mdl_公共子程序

    ''' <summary>
    ''' Returns True only when the file exists, opens as an Access database with the admin user and
    ''' Mdb_Pass, and contains a table named 分店价格表. A missing file or a missing table shows a
    ''' message; an open that fails without throwing returns False with no message.
    ''' </summary>
    Function Check_MainDB_valid_flag(ByVal MdbFN As String) As Boolean
        Dim Dr As OleDbDataReader = Nothing
        Try
            If Not File.Exists(MdbFN) Then
                WinForms.MessageBox.Show("文件不存在！" + vbCrLf + MdbFN)
                Return False
            End If

            Dim MyDatabase As New MyDB
            If MyDatabase.OpenDb("access", MdbFN, "admin", Mdb_Pass, "") Then
                If Not MyDatabase.DB_Table_Check_exist("分店价格表") Then
                    WinForms.MessageBox.Show("此文件不是.net版的数据库，不可以使用！" + vbCrLf + MdbFN)
                    Return False
                End If
                Return True
            End If
            ' Reached only when OpenDb returned False.
            Return False
        Catch ex As Exception
            WinForms.MessageBox.Show("检查数据库合法性失败,不可以使用！" + vbCrLf + ex.Message, "错误", WinForms.MessageBoxButtons.OK, WinForms.MessageBoxIcon.Error)
            Return False
        Finally
            If Not IsNothing(Dr) Then
                Dr.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Returns False only when the exit dialog is cancelled, so the caller should keep running; any
    ''' other result returns True. No and Yes both run Up_data and then down_data with SOFTID, in
    ''' that order. Only Yes also backs up the database to LOC_Str_bakdbpath, after the two sync
    ''' calls. A dialog result outside these three cases returns True with no sync.
    ''' </summary>
    Function Exit_Soft_Proc() As Boolean

        Dim o_frmexitsystem As New frmexitsystem()
        Select Case o_frmexitsystem.ShowDialog()
            Case WinForms.DialogResult.Cancel
                Return False
            Case WinForms.DialogResult.No
                Class_ocean.Up_data(Class_ocean.SOFTID)
                Class_ocean.down_data(Class_ocean.SOFTID)
            Case WinForms.DialogResult.Yes
                Class_ocean.Up_data(Class_ocean.SOFTID)
                Class_ocean.down_data(Class_ocean.SOFTID)
                Mdb_Bak.mdb_bak.Bak_Db(LOC_Str_bakdbpath)
        End Select
        Return True
    End Function
    ''' <summary>
    ''' Does nothing while LOC_Int_QtLS_Color_Black is 0; any other value enables the scheme. It
    ''' sets black background and white text on the parent and then walks the whole control tree
    ''' depth-first.
    ''' </summary>
    Sub Set_Window_Black_White(ByVal ParentCtrl As WinForms.Control)

        If LOC_Int_QtLS_Color_Black = 0 Then
            Exit Sub
        End If
        ParentCtrl.BackColor = Color.Black
        ParentCtrl.ForeColor = Color.White
        For Each CurrCtrl As WinForms.Control In ParentCtrl.Controls
            CurrCtrl.BackColor = Color.Black
            CurrCtrl.ForeColor = Color.White
            ' The recursive call colors CurrCtrl a second time, which changes nothing, and then
            ' reaches its nested children.
            If CurrCtrl.HasChildren Then
                Set_Window_Black_White(CurrCtrl)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Appends a category at the end of the ordering for its 项目, with level fixed at 1. Single
    ''' quotes in both strings are doubled so they stay inside the SQL literals. On success
    ''' SysVal_read(LbType) reloads that type's values so callers see the new row.
    ''' </summary>
    Function LB_Add(ByVal lbmc As String, ByVal LbType As String) As Boolean

        Dim Dr As OleDbDataReader = Nothing
        Dim IntSX As Integer = 1
        Try

            ' Reads only the largest 顺序 for this 项目. If the highest is 5, the new row gets 6; with
            ' no rows yet it gets 1.
            CNmain.RunSql("select top 1 顺序 from 类别 where 项目='" + Replace(LbType, "'", "''") + "' order by 顺序 desc ", Dr)
            If Not Dr.HasRows Then
                IntSX = 1
            Else
                Dr.Read()
                IntSX = Dr("顺序") + 1
            End If

            CNmain.RunSql("insert into [类别] (顺序,类别,类别层次,项目) values (" + IntSX.ToString + ",'" + Replace(lbmc, "'", "''") + "'," + 1.ToString + ",'" + Replace(LbType, "'", "''") + "')")

            SysVal_read(LbType)

            Return True
        Catch ex As Exception
            WinForms.MessageBox.Show("添加信息:" + LbType + " 失败！" + vbCrLf + ex.Message)
            Return False
        Finally
            If Not IsNothing(Dr) Then
                Dr.Close()
            End If
        End Try

    End Function
  
    ''' <summary>
    ''' Fills three parallel arrays, one entry per 出入金记录 row of the document in id order, so index i
    ''' of Jsfs, Jsje and JsHykh all describe the same payment line. For example, three rows give
    ''' arrays of length 3 with indices 0 to 2. With no rows it returns False and leaves Jsfs and
    ''' Jsje as Nothing; JsHykh is not reset here.
    ''' </summary>
    Function Get_Lsdj_Hyk_Jsje(ByVal djbh As String, ByRef Jsfs() As String, ByRef Jsje() As Decimal, ByRef JsHykh() As String) As Boolean
        Jsfs = Nothing
        Jsje = Nothing
        Dim Dr As OleDbDataReader = Nothing
        Try
            Dim SqlStr = "select 结算方式,金额,会员卡号 from 出入金记录 where 单据类型_单据编号='" + Replace(djbh, "'", "''") + "' order by id"
            CNmain.RunSql(SqlStr, Dr)
            If Not Dr.HasRows Then
                Return False
            End If

            Dim Idx As Integer = -1
            Do While Dr.Read
                Idx += 1

                ' ReDim Preserve grows each array by one per row and keeps the earlier entries.
                ReDim Preserve Jsfs(Idx)
                Jsfs(Idx) = Dr("结算方式")

                ReDim Preserve Jsje(Idx)
                Jsje(Idx) = CType(Dr("金额"), Decimal)

                ReDim Preserve JsHykh(Idx)
                JsHykh(Idx) = Dr("会员卡号")
            Loop
            Return True
        Catch ex As Exception
            WinForms.MessageBox.Show("读取零售单的会员卡结算金额失败！" + vbCrLf + ex.Message)
            Return False
        Finally
            If Not IsNothing(Dr) Then
                Dr.Close()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Moves focus for the form on navigation keys and returns "up", "down" or "" so the caller
    ''' knows whether focus moved and in which direction. Each move uses SelectNextControl with tab
    ''' stops only, nested containers and wrap-around. A key that matches no case falls through
    ''' every block and returns "".
    ''' </summary>
    Public Function Proc_Cmb_Key(ByRef F As System.Windows.Forms.Form, ByRef sender As Object, ByVal e As WinForms.KeyEventArgs) As String
        If TypeOf (sender) Is WinForms.TextBox Then
            Select Case e.KeyCode
                Case WinForms.Keys.Up
                    F.SelectNextControl(sender, False, True, True, True)
                    Return "up"
                Case WinForms.Keys.Down, WinForms.Keys.Enter
                    F.SelectNextControl(sender, True, True, True, True)
                    Return "down"
            End Select
        End If

        ' For a ComboBox, Left and Right leave the control only when the caret is already at the
        ' start or end of the text. For example, with text "abc" and the caret at 3, Right moves
        ' on, while at 1 it just moves the caret.
        If TypeOf (sender) Is WinForms.ComboBox Then
            Select Case e.KeyCode
                Case WinForms.Keys.Left
                    If CType(sender, WinForms.ComboBox).SelectionStart = 0 Then
                        F.SelectNextControl(sender, False, True, True, True)
                        Return "up"
                    End If
                Case WinForms.Keys.Right
                    If CType(sender, WinForms.ComboBox).SelectionStart = CType(sender, WinForms.ComboBox).Text.Length Then
                        F.SelectNextControl(sender, True, True, True, True)
                        Return "down"
                    End If
                Case WinForms.Keys.Enter
                    F.SelectNextControl(sender, True, True, True, True)
                    Return "down"
            End Select
        End If

        ' Only Enter navigates here, so the arrow keys keep changing the number or the date.
        If TypeOf (sender) Is WinForms.NumericUpDown Or TypeOf (sender) Is WinForms.DateTimePicker Then
            Select Case e.KeyCode
                Case WinForms.Keys.Enter
                    F.SelectNextControl(sender, True, True, True, True)
                    Return "down"
            End Select
        End If

        If TypeOf (sender) Is WinForms.CheckBox Then
            Select Case e.KeyCode
                Case WinForms.Keys.Up
                    F.SelectNextControl(sender, False, True, True, True)
                    Return "up"
                Case WinForms.Keys.Down, WinForms.Keys.Enter
                    F.SelectNextControl(sender, True, True, True, True)
                    Return "down"
            End Select
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Resolves the first receipt printer. With no installed printers the setting is cleared, saved
    ''' and False returned. An empty setting takes the default printer. A stored name is kept only
    ''' if it matches an entry of Get_PrinterList ignoring case, for example "hp laserjet" against
    ''' "HP LaserJet", and otherwise is replaced by the default printer. The result is always saved,
    ''' and True means a non-empty name was found.
    ''' </summary>
    Function Check_And_Update_Lsd_PrinterName() As Boolean

        Dim MyPrinters As PrinterSettings.StringCollection
        MyPrinters = PrinterSettings.InstalledPrinters
        If MyPrinters.Count <= 0 Then
            LOC_Str_prn_lsd_printername = ""
            write_gsxx_simp_para("零售单打印机名称", LOC_Str_prn_lsd_printername.ToString)
            Return False
        End If

        Dim AllPrinterList() As String = WindowsApplication1.MyDevice.Mdl_硬件接口.Get_PrinterList()
        Dim Curr_Default_Printer As String = WindowsApplication1.MyDevice.Mdl_硬件接口.Get_Default_Printer()

        If LOC_Str_prn_lsd_printername = "" Then
            LOC_Str_prn_lsd_printername = Curr_Default_Printer
        Else
            Dim bool As Boolean = False
            For x1 As Integer = 0 To AllPrinterList.GetUpperBound(0)
                If AllPrinterList(x1).ToUpper = LOC_Str_prn_lsd_printername.ToUpper Then
                    bool = True
                    Exit For
                End If
            Next
            If Not bool Then
                LOC_Str_prn_lsd_printername = Curr_Default_Printer
            End If
        End If
        write_gsxx_simp_para("零售单打印机名称", LOC_Str_prn_lsd_printername.ToString)
        ' The default printer can itself be empty, so the name is checked again after the
        ' fallback.
        If LOC_Str_prn_lsd_printername = "" Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Same resolution as Check_And_Update_Lsd_PrinterName, applied to LOC_Str_prn_lsd_2printername
    ''' and saved under 零售单打印机名称2.
    ''' </summary>
    Function Check_And_Update_Lsd_2PrinterName() As Boolean

        Dim MyPrinters As PrinterSettings.StringCollection
        MyPrinters = PrinterSettings.InstalledPrinters
        If MyPrinters.Count <= 0 Then
            LOC_Str_prn_lsd_2printername = ""
            write_gsxx_simp_para("零售单打印机名称2", LOC_Str_prn_lsd_2printername.ToString)
            Return False
        End If

        Dim AllPrinterList() As String = WindowsApplication1.MyDevice.Mdl_硬件接口.Get_PrinterList()
        Dim Curr_Default_Printer As String = WindowsApplication1.MyDevice.Mdl_硬件接口.Get_Default_Printer()

        If LOC_Str_prn_lsd_2printername = "" Then
            LOC_Str_prn_lsd_2printername = Curr_Default_Printer
        Else
            Dim bool As Boolean = False
            For x1 As Integer = 0 To AllPrinterList.GetUpperBound(0)
                If AllPrinterList(x1).ToUpper = LOC_Str_prn_lsd_2printername.ToUpper Then
                    bool = True
                    Exit For
                End If
            Next
            If Not bool Then
                LOC_Str_prn_lsd_2printername = Curr_Default_Printer
            End If
        End If
        write_gsxx_simp_para("零售单打印机名称2", LOC_Str_prn_lsd_2printername.ToString)
        If LOC_Str_prn_lsd_2printername = "" Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Moves the selected row one place down in the bound DataTable. The first selected row is
    ''' used, and if indexing SelectedRows throws, the current row is used instead. It relies on
    ''' grid row indexes matching Dt.Rows indexes, so the view must be unsorted and unfiltered. Any
    ''' exception, including a DataSource that is not a DataTable, returns False with no message.
    ''' </summary>
    Function Dgv_Row_Move_Down(ByRef DGV As WinForms.DataGridView) As Boolean
        Try
            Dim Dgv_RowIdx As Integer = -1
            If DGV.SelectedRows Is Nothing Then
                If DGV.CurrentRow Is Nothing Then
                    WinForms.MessageBox.Show("请先选择表格中要上移的行!")
                    Return False
                Else
                    Dgv_RowIdx = DGV.CurrentRow.Index
                End If
            Else
                Try
                    Dgv_RowIdx = DGV.SelectedRows(0).Index
                Catch ex As Exception
                    Dgv_RowIdx = DGV.CurrentRow.Index
                End Try
            End If
            ' The last grid row cannot move down.
            If Dgv_RowIdx = DGV.RowCount - 1 Then
                WinForms.MessageBox.Show("已经到最末尾行！")
                Return False
            End If

            ' The values are copied out first because removing a DataRow from its collection
            ' discards its data. A fresh row from NewRow then carries them to the new position.
            Dim Vals() As Object, newR As System.Data.DataRow, Dt As System.Data.DataTable = New System.Data.DataTable
            Dt = DGV.DataSource
            ReDim Vals(Dt.Columns.Count - 1)
            For X1 As Integer = 0 To Dt.Columns.Count - 1
                Vals(X1) = Dt.Rows(Dgv_RowIdx)(X1)
            Next
            newR = Dt.NewRow()
            For X1 As Integer = 0 To Dt.Columns.Count - 1
                newR(X1) = Vals(X1)
            Next

            Dt.Rows.RemoveAt(Dgv_RowIdx)
            ' After removal the rows shift up by one, so inserting at idx+1 puts the row after its
            ' old successor. With 5 rows and row 2 selected, the row ends at index 3.
            Dt.Rows.InsertAt(newR, Dgv_RowIdx + 1)

            ' The DataSource is reassigned and the moved row becomes current and selected, so
            ' repeated clicks keep moving the same row.
            DGV.DataSource = Dt
            DGV.ClearSelection()
            DGV.CurrentCell = DGV.Rows(Dgv_RowIdx + 1).Cells(0)
            DGV.Rows(Dgv_RowIdx + 1).Selected = True

            Dgv_XH_rewrite(DGV)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' The mirror of Dgv_Row_Move_Down: same row lookup and copy-remove-insert steps, but the row
    ''' is inserted at idx-1 and row 0 is refused. Failures return False silently.
    ''' </summary>
    Function Dgv_Row_Move_Up(ByRef DGV As WinForms.DataGridView) As Boolean
        Try
            Dim Dgv_RowIdx As Integer = -1
            If DGV.SelectedRows Is Nothing Then
                If DGV.CurrentRow Is Nothing Then
                    WinForms.MessageBox.Show("请先选择表格中要上移的行!")
                    Return False
                Else
                    Dgv_RowIdx = DGV.CurrentRow.Index
                End If
            Else
                Try
                    Dgv_RowIdx = DGV.SelectedRows(0).Index
                Catch ex As Exception
                    Dgv_RowIdx = DGV.CurrentRow.Index
                End Try
            End If
            If Dgv_RowIdx = 0 Then
                WinForms.MessageBox.Show("已经到最顶行！")
                Return False
            End If

            Dim Vals() As Object, newR As System.Data.DataRow, Dt As System.Data.DataTable = New System.Data.DataTable
            Dt = DGV.DataSource
            ReDim Vals(Dt.Columns.Count - 1)
            For X1 As Integer = 0 To Dt.Columns.Count - 1
                Vals(X1) = Dt.Rows(Dgv_RowIdx)(X1)
            Next
            newR = Dt.NewRow()
            For X1 As Integer = 0 To Dt.Columns.Count - 1
                newR(X1) = Vals(X1)
            Next

            Dt.Rows.RemoveAt(Dgv_RowIdx)
            Dt.Rows.InsertAt(newR, Dgv_RowIdx - 1)

            DGV.DataSource = Dt
            DGV.ClearSelection()
            DGV.CurrentCell = DGV.Rows(Dgv_RowIdx - 1).Cells(0)
            DGV.Rows(Dgv_RowIdx - 1).Selected = True

            Dgv_XH_rewrite(DGV)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Moves the selected row to index 0 using the same copy-remove-insert steps. Unlike the
    ''' single-step moves, a failure here shows the exception message.
    ''' </summary>
    Function Dgv_Row_Move_Top(ByRef DGV As WinForms.DataGridView) As Boolean
        Try
            Dim Dgv_RowIdx As Integer = -1
            If DGV.SelectedRows Is Nothing Then
                If DGV.CurrentRow Is Nothing Then
                    WinForms.MessageBox.Show("请先选择表格中要置顶的行!")
                    Return False
                Else
                    Dgv_RowIdx = DGV.CurrentRow.Index
                End If
            Else
                Try
                    Dgv_RowIdx = DGV.SelectedRows(0).Index
                Catch ex As Exception
                    Dgv_RowIdx = DGV.CurrentRow.Index
                End Try
            End If
            If Dgv_RowIdx = 0 Then
                WinForms.MessageBox.Show("已经到最顶行！")
                Return False
            End If

            Dim Vals() As Object, newR As System.Data.DataRow, Dt As System.Data.DataTable = New System.Data.DataTable
            Dt = DGV.DataSource
            ReDim Vals(Dt.Columns.Count - 1)
            For X1 As Integer = 0 To Dt.Columns.Count - 1
                Vals(X1) = Dt.Rows(Dgv_RowIdx)(X1)
            Next
            newR = Dt.NewRow()
            For X1 As Integer = 0 To Dt.Columns.Count - 1
                newR(X1) = Vals(X1)
            Next

            Dt.Rows.RemoveAt(Dgv_RowIdx)
            Dt.Rows.InsertAt(newR, 0)

            DGV.DataSource = Dt
            DGV.ClearSelection()
            DGV.CurrentCell = DGV.Rows(0).Cells(0)
            DGV.Rows(0).Selected = True

            Dgv_XH_rewrite(DGV)
            Return True
        Catch ex As Exception
            WinForms.MessageBox.Show("表格的行上移失败！" + vbCrLf + ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Finds the first column named 序号 and writes 1-based sequence numbers into it in current row
    ''' order, so after any move the numbers again read 1, 2, 3. A grid without that column is left
    ''' unchanged.
    ''' </summary>
    Private Sub Dgv_XH_rewrite(ByRef Dgv As System.Windows.Forms.DataGridView)
        For Col_Idx As Integer = 0 To Dgv.Columns.Count - 1
            If Dgv.Columns(Col_Idx).Name.ToString = "序号" Then
                For i As Integer = 0 To Dgv.Rows.Count - 1
                    Dgv.Rows(i).Cells("序号").Value = i + 1
                Next
                Exit Sub
            End If
        Next
    End Sub
    ''' <summary>
    ''' Accepts only an 18-character code whose first two characters are 25 to 30 or 13; any other
    ''' length or prefix returns False. For example, an 18-character code starting "13" passes, but
    ''' the same code with 17 characters does not.
    ''' </summary>
    Function Pay_check_code(ByVal WX_ZFB_skm As String) As Boolean

        Dim ns As String

        If WX_ZFB_skm.Length <> 18 Then Return False

        ns = WX_ZFB_skm.Substring(0, 2)
        If ns = "25" Or _
              ns = "26" Or _
            ns = "27" Or _
               ns = "28" Or _
                  ns = "29" Or _
                  ns = "30" Then
            Return True
        ElseIf ns = "13" Then
            Return True
        Else
            Return False
        End If

    End Function
End Module
End Namespace
