' Exports chosen goods, and optionally a document's line list, into a new Access .mdb file copied
' from an empty template in the startup folder. 导出商品与单据到MDB asks for confirmation, clears the
' copied tables, then loads each distinct nonzero id with SP_Read into Me.Spxx. It blanks the
' fields the user left unticked and hands the record to SP_Add_To_Out, which writes the category
' and bookinfo rows. SP_Read must run before each SP_Add_To_Out call, because the writer reads
' only Me.Spxx. After all goods are written, the rows of Me.Dj_Copyinfo go into the 单据 table.
Imports System.IO
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyRunTimes
Imports WindowsApplication1.mdl_i18n

Imports System.Security.Cryptography


Partial Public Class Class_SP


#Region "导出商品到MDB文件"
    ''' <summary>
    ''' Returns -1 when the user cancels or stops, 0 when an exception is caught, and otherwise the
    ''' number of goods written, which can also be 0.
    ''' </summary>
    Public Function 导出商品与单据到MDB(ByVal Bkid() As Long, ByVal Out_Have_Dj_Flag As Boolean) As Integer
        Dim MdbFilename As String
        Dim Cncopy As MyDB
        Dim OuSPDh As Integer
        Dim k As Integer
        Dim SPReader As System.data.OleDb.OleDbDataReader = Nothing
        Dim MySPReader As System.data.OleDb.OleDbDataReader = Nothing

        If Out_Have_Dj_Flag = True Then
            Dim res As New frmprompt_Select_YesNo("商品与单据_复制与导入")

            res.lbtext.Text = "您现在确认要把单据清单以及清单里的商品资料一起复制生成mdb文件吗？" + vbNewLine + vbNewLine _
                + "复制生成的mdb文件里包含了:此单据涉及到的所有商品信息资料，以及单据的清单（商品、数量、折扣。。。）" + vbNewLine + vbNewLine _
                + "可以使用业务单据窗口--【工具】--【从mdb文件导入商品与单据】功能，将此单据中的商品信息导入进去，并会填写好单据"
            If res.ShowDialog <> Windows.Forms.DialogResult.Yes Then
                Return -1
            End If
        Else
            If MessageBox.Show("您现在确认要把这些商品导出生成mdb文件吗？" & vbCrLf _
               & "复制生成的mdb文件，可以导入回到大洋软件里" & vbCrLf _
               & "导入方法:软件窗口的【商品档案】-按钮【其它功能】-【导入、导出】-【从mdb文件导入】", "提示", MessageBoxButtons.YesNo) = DialogResult.No Then
                Return -1
            End If
        End If
        ' The "与单据" suffix depends on whether Me.Dj_Copyinfo is set, not on Out_Have_Dj_Flag. The
        ' timestamp gives names such as 导出商品信息与单据_ followed by 14 digits and .mdb.
        MdbFilename = Get_Output_Path() & "\导出商品信息"
        If Not Me.Dj_Copyinfo Is Nothing Then
            MdbFilename = MdbFilename & "与单据"
        End If
        MdbFilename = MdbFilename & "_" & Now.ToString("yyyyMMddHHmmss") & ".mdb"

        Cncopy = New MyDB
        k = 0
        Try
            Dim frm As New frmdoc_in_out_item_select
            ' The dialog stays open for the whole loop, because its check boxes decide below which
            ' price fields are kept.
            If frm.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Return -1
            End If
            If IO.File.Exists(Application.StartupPath & "\" & Main_Mdb_EMP_Filename) = False Then
                MessageBox.Show("在软件路径 " & Application.StartupPath & " 里缺少 " & Main_Mdb_EMP_Filename & " 文件！")
                Return -1
            End If
            ' Overwrite is allowed, so a second export within the same second replaces the earlier
            ' file.
            IO.File.Copy(Application.StartupPath & "\" & Main_Mdb_EMP_Filename, MdbFilename, True)
            Cncopy.OpenDb("access", MdbFilename, "admin", Mdb_Pass, "")

            ' These tables are emptied so the file holds only rows written by this export.
            Cncopy.RunSql("delete * from bookinfo")
            Cncopy.RunSql("delete * from 类别")
            Cncopy.RunSql("delete * from 单据")

            For OuSPDh = 0 To Bkid.GetUpperBound(0)
                ' Zero ids and repeated ids are skipped and not counted.
                If Bkid(OuSPDh) = 0 Then Continue For
                ' Array.IndexOf finds the first position of the value. For Bkid = {5, 0, 5}, index
                ' 0 exports 5, index 1 is zero, and at index 2 IndexOf returns 0, which is below
                ' 2.
                If Array.IndexOf(Bkid, Bkid(OuSPDh)) < OuSPDh Then Continue For
                ' When SP_Read fails, the user chooses between skipping this id and aborting with
                ' -1. An abort leaves the rows already written in the file.
                If Me.SP_Read(Bkid(OuSPDh)) = False Then
                    If MessageBox.Show("不能找到商品:" & Bkid(OuSPDh).ToString & " ，您要继续导出吗？", "提示", MessageBoxButtons.YesNo) = DialogResult.No Then
                        Return -1
                    End If
                Else
                    ' Unticked fields are reset only on the record just read, before it is
                    ' written: discounts become 1, the last purchase price and cost become 0, and
                    ' Qtsx2 becomes empty.
                    If frm.chklszk.Checked = False Then Me.Spxx.Lszk = 1
                    If frm.chkjhzk.Checked = False Then Me.Spxx.Jhzk = 1
                    If frm.chkpfzk1.Checked = False Then Me.Spxx.Pfzk1 = 1
                    If frm.chkpfzk2.Checked = False Then Me.Spxx.Pfzk2 = 1
                    If frm.chkpfzk3.Checked = False Then Me.Spxx.Pfzk3 = 1
                    If frm.chkpfzk4.Checked = False Then Me.Spxx.Pfzk4 = 1
                    If frm.chkhyzk.Checked = False Then Me.Spxx.Hyzk = 1
                    If frm.chkzhjhj.Checked = False Then Me.Spxx.Zhjhj = 0
                    If frm.chkcbdj.Checked = False Then Me.Spxx.Cbj = 0
                    If frm.chkgys.Checked = False Then Me.Spxx.Qtsx2 = ""

                    ' A False result has already shown its own error box. The user then decides
                    ' whether to continue, and only successful writes raise k.
                    If Me.SP_Add_To_Out(Cncopy) = False Then
                        If MessageBox.Show("商品:" & Bkid(OuSPDh).ToString & " 导出失改，您要继续导出吗？", "提示", MessageBoxButtons.YesNo) = DialogResult.No Then
                            Return -1
                        End If
                    Else
                        k += 1
                    End If
                End If
            Next

            If Not Me.Dj_Copyinfo Is Nothing Then
                For i As Integer = 0 To Me.Dj_Copyinfo.GetUpperBound(0)
                    ' Line rows are written whenever Dj_Copyinfo is set. Only Bz is quoted, with
                    ' its single quotes doubled; the numeric fields are concatenated as they are.
                    Cncopy.RunSql("insert into 单据 (bkid,数量,单价,折扣,备注) values (" & Me.Dj_Copyinfo(i).Bkid & "," & Me.Dj_Copyinfo(i).SL & "," & Me.Dj_Copyinfo(i).Dj & "," & Me.Dj_Copyinfo(i).Zk & ",'" & Replace(Me.Dj_Copyinfo(i).Bz, "'", "''") & "')")
                Next
            End If

            If k > 0 Then
                MessageBox.Show("导出成功，共导出了 " & k.ToString & " 个商品!" & vbCrLf & "导出文件:" & MdbFilename)
            Else
                MessageBox.Show("导出失败,没有商品被导出！")
            End If

            Return k

        Catch ex As Exception
            MessageBox.Show("导出商品信息有误！" & vbCrLf & ex.Message)
            ' Finally still runs on every Return inside Try, including the early -1 returns that
            ' happen before the file is opened.
            Return 0
        Finally
            If IsNothing(SPReader) = False Then SPReader.Close()
            If IsNothing(MySPReader) = False Then MySPReader.Close()
            Cncopy.Close()
        End Try


    End Function
    ''' <summary>
    ''' Check_info runs first, and a False result writes nothing. The method returns True when the
    ''' bookinfo row is inserted or already present.
    ''' </summary>
    Private Function SP_Add_To_Out(ByRef CncopyDB As MyDB) As Boolean
        If Me.Check_info() = False Then Return False
        Dim Reader As System.Data.OleDb.OleDbDataReader = Nothing
        Try
            ' The category row is inserted before the duplicate check, only when the file does not
            ' already hold that category.
            Dim Cn As OleDb.OleDbConnection = Nothing
            ' Get_Oledb supplies the underlying connection, so the category lookup can bind Lb as
            ' a parameter instead of building it into the text.
            CncopyDB.Get_Oledb(Cn)
            Dim Cmd As New OleDb.OleDbCommand("select 类别 from 类别 where 项目='商品' and 类别=?", Cn)
            Cmd.Parameters.AddWithValue("?", Me.Spxx.Lb)
            ' ExecuteScalar returns Nothing when no row matches, so Lb_Exists is False only for a
            ' category not yet in the file.
            Dim Lb_Exists As Boolean = Cmd.ExecuteScalar() IsNot Nothing
            ' SqlStr is a field shared with the rest of the class, and it is overwritten again
            ' below for the bookinfo insert.
            SqlStr = "insert into 类别 (顺序,类别,类别层次,项目) values (0,'" & Replace(Me.Spxx.Lb, "'", "''") & "',1,'商品')"
            If Lb_Exists = False Then CncopyDB.RunSql(SqlStr)
            ' This RunSql overload fills Reader, which Finally closes on every path.
            CncopyDB.RunSql("select bkid from bookinfo where bkid=" & Me.Spxx.Bkid, Reader)
            ' A Bkid already in the file returns True without inserting again; the caller skips
            ' repeated ids, so it is not counted twice.
            If Reader.HasRows Then Return True

            ' The column list and the values appended below must stay in the same order, because
            ' the values are positional.
            SqlStr = "insert into [bookinfo] (bkid,条形码,品名,拼音编号,类别,单位,单价,进货折扣,批发折扣1,批发折扣2,批发折扣3,批发折扣4,零售折扣,最低零售折扣,最低批发折扣,会员折扣,提成点数"
            SqlStr = SqlStr & ",书号,货架号,出版社,版次,著作,译者,开本,装帧,读者对象,页数,其它属性1,其它属性2,库存下限,库存上限,商品简介,图片路径,成本单价,数量,最后进货价"
            SqlStr = SqlStr & ",套装书,期刊,线上商品,线上顺序,库存提醒,积分商品,限购商品,限购数量,总销售数量,总进货数量,最后进货时间,最后销售时间,最后变更时间,建档时间,使用,删除,停用,库存指向bkid,商品箱装数量,退货日期"
            SqlStr = SqlStr & ") Values ("
            SqlStr = SqlStr + "" & Me.Spxx.Bkid
            SqlStr = SqlStr & ",'" & Replace(Me.Spxx.Txm, "'", "''") & "'"
            SqlStr = SqlStr + ",'" & Replace(Me.Spxx.Spmc, "'", "''") & "'"
            SqlStr = SqlStr + ",'" & Replace(Get_Py(Me.Spxx.Spmc), "'", "''") & "'"
            SqlStr = SqlStr + ",'" & Replace(Me.Spxx.Lb, "'", "''") & "'"
            SqlStr = SqlStr + ",'" & Replace(Me.Spxx.Dw, "'", "''") & "'"
            SqlStr = SqlStr & "," & Me.Spxx.Dj
            SqlStr = SqlStr & "," & Me.Spxx.Jhzk
            SqlStr = SqlStr & "," & Me.Spxx.Pfzk1
            SqlStr = SqlStr & "," & Me.Spxx.Pfzk2
            SqlStr = SqlStr & "," & Me.Spxx.Pfzk3
            SqlStr = SqlStr & "," & Me.Spxx.Pfzk4
            SqlStr = SqlStr & "," & Me.Spxx.Lszk
            SqlStr = SqlStr & "," & Me.Spxx.ZdLszk
            SqlStr = SqlStr & "," & Me.Spxx.ZdPfzk
            SqlStr = SqlStr & "," & Me.Spxx.Hyzk
            SqlStr = SqlStr & "," & Me.Spxx.Tcds
            SqlStr = SqlStr & ",'" & Replace(Me.Spxx.Sh, "'", "''") & "'"
            ' 货架号 is always written as an empty string.
            SqlStr = SqlStr & ",''"
            SqlStr = SqlStr & ",'" & Replace(Me.Spxx.Cbs, "'", "''") & "'"
            SqlStr = SqlStr & ",'" & Replace(Me.Spxx.Bc, "'", "''") & "'"
            SqlStr = SqlStr & ",'" & Replace(Me.Spxx.ZZ, "'", "''") & "'"
            SqlStr = SqlStr & ",'" & Replace(Me.Spxx.Yz, "'", "''") & "'"
            SqlStr = SqlStr & ",'" & Replace(Me.Spxx.Kb, "'", "''") & "'"
            SqlStr = SqlStr & ",'" & Replace(Me.Spxx.Zd, "'", "''") & "'"
            SqlStr = SqlStr & ",'" & Replace(Me.Spxx.Dz, "'", "''") & "'"
            SqlStr = SqlStr & ",'" & Replace(Me.Spxx.Ys, "'", "''") & "'"
            SqlStr = SqlStr & ",'" & Replace(Me.Spxx.Qtsx1, "'", "''") & "'"
            SqlStr = SqlStr & ",'" & Replace(Me.Spxx.Qtsx2, "'", "''") & "'"
            SqlStr = SqlStr & "," & Me.Spxx.KcXx
            SqlStr = SqlStr & "," & Me.Spxx.KcSx
            SqlStr = SqlStr & ",'" & Replace(Me.Spxx.Spjj, "'", "''") & "'"
            SqlStr = SqlStr & ",'" & Replace(Me.Spxx.Pic_Path_Filename, "'", "''") & "'"

            SqlStr = SqlStr & "," & Me.Spxx.Cbj
            ' 数量 is written as 0, so stock quantities are never carried into the file.
            SqlStr = SqlStr & "," & 0
            SqlStr = SqlStr & "," & Me.Spxx.Zhjhj
            SqlStr = SqlStr & "," & Me.Spxx.TZS_Flag
            SqlStr = SqlStr & "," & Me.Spxx.QK_Flag
            SqlStr = SqlStr & "," & Me.Spxx.online_Flag
            SqlStr = SqlStr & "," & Me.Spxx.online_no
            SqlStr = SqlStr & "," & Me.Spxx.Kctx_Flag
            SqlStr = SqlStr & "," & Me.Spxx.Jfsp_Flag
            SqlStr = SqlStr & "," & Me.Spxx.Xgsp_Flag
            SqlStr = SqlStr & "," & Me.Spxx.Xgsl
            SqlStr = SqlStr & "," & Me.Spxx.TotalSaleSL
            SqlStr = SqlStr & "," & Me.Spxx.TotalJhSL
            ' The four timestamps and 退货日期 are inserted as quoted text from ToString.
            SqlStr = SqlStr & ",'" & Me.Spxx.Zhjhsj.ToString & "'"
            SqlStr = SqlStr & ",'" & Me.Spxx.Zhsalesj.ToString & "'"
            SqlStr = SqlStr & ",'" & Me.Spxx.Zhchgsj.ToString & "'"
            SqlStr = SqlStr & ",'" & Me.Spxx.Creatsj.ToString & "'"
            ' 使用, 删除, 停用 and 库存指向bkid are written as 0, and 商品箱装数量 as 1, whatever the source
            ' record holds.
            SqlStr = SqlStr & "," & 0
            SqlStr = SqlStr & "," & 0
            SqlStr = SqlStr & "," & 0
            SqlStr = SqlStr & "," & 0
            SqlStr = SqlStr & "," & 1
            SqlStr = SqlStr & ",'" & Me.Spxx.Thrq.ToString & "'"

            SqlStr = SqlStr & ")"
            CncopyDB.RunSql(SqlStr.ToString)
            Return True
        Catch Ex As Exception
            ' The error is shown here and False is returned, which makes the caller ask whether to
            ' go on.
            MsgBox("增加失败！" + vbNewLine + vbNewLine + Ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Reader) Then Reader.Close()
        End Try
    End Function
#End Region


End Class
