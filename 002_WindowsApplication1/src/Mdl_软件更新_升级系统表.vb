' Brings the system Access database up to the layout the program expects by adding missing rows to
' the 表格格式 column-format table and the 零售功能设置 function table, and by rewriting a few stored
' values. DbUpdate_Sys shows an FrmDbUpdate form, opens the file named by Sys_Mdb_PathFilename
' through MyDB with Mdb_Pass, and then runs a long fixed sequence of statements on that one MyDB
' object. Most steps have the same shape: a select by name fills the shared reader rs, and the
' insert statements run only when that select returns no rows, so a second run does not add the
' same names again. The one reader variable rs is used by every step, is closed before each new
' select, and is closed again in Finally. Any exception stops the sequence at the failing
' statement and is reported in a message box.
Option Compare Text
Imports System.IO
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyRunTimes
Partial Module Mdl_软件更新

    ''' <summary>
    ''' Takes no arguments and returns nothing; its effect is the set of rows present in the system
    ''' database afterwards. Every insert sits behind a lookup, and each value rewrite either sets a
    ''' fixed value or matches on the old value, so calling it again on a database it has already
    ''' updated only reapplies those fixed values.
    ''' </summary>
    Sub DbUpdate_Sys()
        ' The form is created before Try so that Finally can close it on every path, including
        ' when the database file is missing or cannot be opened.
        Dim myfm As New FrmDbUpdate
        ' A single reader variable serves every lookup in the method. It is declared outside Try
        ' so that Finally can still reach and close a reader that was left open when an exception
        ' interrupted a step.
        Dim rs As OleDbDataReader = Nothing
        Dim StrMainTabName As String = ""
        Try
            ' Show is non-modal and all the update work runs on the same thread, so DoEvents gives
            ' the form a chance to paint before the long run of statements holds up message
            ' processing.
            myfm.Show()
            Application.DoEvents()
            ' StrMainTabName receives a file path, which is then checked with File.Exists and
            ' passed to OpenDb.
            StrMainTabName = Sys_Mdb_PathFilename
            ' When the file is absent, nothing below runs and no message is shown; control goes
            ' straight to Finally, which closes the form.
            If IO.File.Exists(StrMainTabName) Then

                Dim MainMdb As MyDB = New MyDB
                ' OpenDb is given the type "access", the path, the user "admin" and Mdb_Pass. When
                ' it returns False the method again reports nothing and changes nothing.
                If MainMdb.OpenDb("access", StrMainTabName, "admin", Mdb_Pass, "") Then


                    ' rs starts cleared, so the guard on the next line has nothing to close on
                    ' this first pass.
                    rs = Nothing
                    If Not IsNothing(rs) Then rs.Close()
                    ' The four 码洋 rows are probed only by their first name. If '上期结存码洋' is absent,
                    ' all four are inserted. If it is present, none of them are, even when one of
                    ' the other three is missing.
                    MainMdb.RunSql("select * from 表格格式 where 名称='上期结存码洋'", rs)
                    ' The code relies on RunSql handing back the reader through rs. If rs were
                    ' still Nothing here, reading HasRows would raise an exception, and Catch
                    ' would skip every later step.
                    If Not rs.HasRows Then
                        ' The lookup reader is closed before any insert is sent, so no reader from
                        ' this lookup is still open while the insert statements run.
                        If Not IsNothing(rs) Then rs.Close()
                        ' The 名称 value is the key that later probes look up, and the four rows
                        ' share right alignment, format 'LOA_Str_dj_xsd' and width 80.
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('上期结存码洋','右','LOA_Str_dj_xsd',80)")
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('本期入库码洋','右','LOA_Str_dj_xsd',80)")
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('本期出库码洋','右','LOA_Str_dj_xsd',80)")
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('本期结存码洋','右','LOA_Str_dj_xsd',80)")
                    End If

                    ' This width update runs on every call, with no probe and no condition on the
                    ' old value. A width for 商品名称 or 品名 changed elsewhere is therefore reset to
                    ' 200 each time this method runs. It only touches rows that already exist; a
                    ' 品名 row added later in this method gets width 200 from its own insert.
                    MainMdb.RunSql("update 表格格式 set 列宽=200 where 名称 in ('商品名称','品名')")


                    If Not IsNothing(rs) Then rs.Close()
                    ' Function rows live in 零售功能设置 under the columns 功能名称, 快捷键, 显示方式 and 显示文字, and
                    ' they are probed by 功能名称 in the same way format rows are probed by 名称.
                    MainMdb.RunSql("select * from 零售功能设置 where 功能名称='预订书籍'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        ' '预订书籍' is added with an empty 快捷键, 显示方式 '功能列表', and 显示文字 equal to its
                        ' own name.
                        MainMdb.RunSql("insert into 零售功能设置 (功能名称,快捷键,显示方式,显示文字) values ('预订书籍','','功能列表','预订书籍')")
                    End If





                    If Not IsNothing(rs) Then rs.Close()
                    ' Ten coupon-related rows hang on the single probe '券号码'. If '券号码' already
                    ' exists, none of the other nine are added here, even when some are missing.
                    MainMdb.RunSql("select * from 表格格式 where 名称='券号码'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('券号码','左','',80)")
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('使用方式','中','',80)")
                        ' This '状态' row is probed again by name further down. On a database where
                        ' this group has run, that later step finds the row and adds nothing.
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('状态','中','',80)")
                        ' The validity window columns get 'OC_format_DateTime' and width 160.
                        ' '最近使用日期' on the next line has the same width but an empty format.
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('有效期起始','中','OC_format_DateTime',160)")
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('有效期结束','中','OC_format_DateTime',160)")
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('仅限会员使用','中','',80)")
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('最近使用日期','中','',160)")
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('添加日期','中','OC_format_DateTime',160)")
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('添加工号','中','',80)")
                        ' '最低消费金额' is the widest amount column in this group, at 90 instead of 80.
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('最低消费金额','右','LOA_Str_dj_xsd',90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' On a first run this select returns nothing, HasRows is False and the insert
                    ' runs. On a second run the row is found, HasRows is True and the step does
                    ' nothing. Every single-name step below behaves the same way.
                    MainMdb.RunSql("select * from 表格格式 where 名称='卡号'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('卡号','左','',80)")
                    End If


                    If Not IsNothing(rs) Then rs.Close()
                    ' Amount columns like this one are right-aligned with 'LOA_Str_dj_xsd' at
                    ' width 90. The format names are stored as literal text in the 格式 column,
                    ' exactly as spelled here.
                    MainMdb.RunSql("select * from 表格格式 where 名称='交易的金额至少'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('交易的金额至少','右','LOA_Str_dj_xsd',90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' '天数' is centred but still uses 'OC_format_Num'. Alignment and format are
                    ' independent columns, so a numeric format does not force right alignment.
                    MainMdb.RunSql("select * from 表格格式 where 名称='天数'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('天数','中','OC_format_Num',80)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' '消费金额', '充值金额' and '结存金额' each have their own probe. A database missing only
                    ' one of them gets just that one, unlike the grouped inserts above.
                    MainMdb.RunSql("select * from 表格格式 where 名称='消费金额'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('消费金额','右','LOA_Str_dj_xsd',90)")
                    End If


                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='充值金额'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('充值金额','右','LOA_Str_dj_xsd',90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='结存金额'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('结存金额','右','LOA_Str_dj_xsd',90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' These two lookups use 'top 1' because only existence matters; how many rows
                    ' match plays no part in the decision.
                    MainMdb.RunSql("select top 1 * from 零售功能设置 where 功能名称='合计抹零'", rs)
                    If Not rs.HasRows Then
                        ' The shortcut 'Alt + D' is written both into 快捷键 and into the 显示文字 text,
                        ' so the two values agree only as inserted here.
                        MainMdb.RunSql("insert into 零售功能设置(功能名称,快捷键,显示方式,显示文字) values ('合计抹零','Alt + D','按钮','合计抹零 Alt + D')")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select top 1 * from 零售功能设置 where 功能名称='新增商品'", rs)
                    If Not rs.HasRows Then
                        ' '新增商品' gets 显示方式 '功能列表', while '合计抹零' above gets '按钮'. Each row's
                        ' display mode is fixed at insert time, and later runs of this method
                        ' never change it.
                        MainMdb.RunSql("insert into 零售功能设置(功能名称,快捷键,显示方式,显示文字) values ('新增商品','Alt + A','功能列表','新增商品 Alt + A')")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' These two 显示文字 rewrites run on every call. They match rows by exact 功能名称;
                    ' when no such row exists, the update changes zero rows and raises no error.
                    MainMdb.RunSql("update  零售功能设置 set 显示文字='F1' where 功能名称='光标跳转到【编号/条码】框'")
                    MainMdb.RunSql("update  零售功能设置 set 显示文字='数量 F2' where 功能名称='改变数量的默认状态'")


                    If Not IsNothing(rs) Then rs.Close()
                    ' Widths in this method range from 70 to 200 and are written as plain integers
                    ' into 列宽. '所属门店' sits in the middle, at 100.
                    MainMdb.RunSql("select * from 表格格式 where 名称='所属门店'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('所属门店','中','',100)")
                    End If
                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='折扣额'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        ' '折扣额' follows the amount pattern: right alignment, 'LOA_Str_dj_xsd',
                        ' width 80.
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('折扣额','右','LOA_Str_dj_xsd',80)")
                    End If
                    If Not IsNothing(rs) Then rs.Close()
                    ' This is the insert-time counterpart of the unconditional width update near
                    ' the top. On a database that had no '品名' row, that update changed nothing,
                    ' and this insert supplies width 200 directly.
                    MainMdb.RunSql("select * from 表格格式 where 名称='品名'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('品名','左','',200)")
                    End If
                    If Not IsNothing(rs) Then rs.Close()
                    ' '进货数量' and '订货数' below are quantity columns at the narrowest width used in
                    ' this method, 70, with 'OC_format_Num'.
                    MainMdb.RunSql("select * from 表格格式 where 名称='进货数量'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('进货数量','右','OC_format_Num',70)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='订货数'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('订货数','右','OC_format_Num',70)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='折后价'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('折后价','右','LOA_Str_dj_xsd',80)")
                    End If


                    If Not IsNothing(rs) Then rs.Close()
                    ' Timestamp columns such as '审核时间' pair 'OC_format_DateTime' with width 160.
                    ' '接收时间' and '拒收时间' below use the same pairing.
                    MainMdb.RunSql("select * from 表格格式 where 名称='审核时间'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('审核时间','中','OC_format_DateTime',160)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' The receive and reject columns from here to '商品接收状态' are each probed
                    ' separately. For example, a database with '接收数量' present and '拒收数量' absent
                    ' gets only '拒收数量' inserted.
                    MainMdb.RunSql("select * from 表格格式 where 名称='接收数量'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('接收数量','右','OC_format_Num',80)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='接收时间'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('接收时间','中','OC_format_DateTime',160)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='接收备注'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        ' Free-text columns such as '接收备注' and '拒收原因' are left-aligned with no
                        ' format string.
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('接收备注','左','',80)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='拒收数量'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('拒收数量','右','OC_format_Num',80)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='拒收时间'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('拒收时间','中','OC_format_DateTime',160)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='拒收原因'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('拒收原因','左','',80)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='接收拒收工号'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('接收拒收工号','中','',80)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' The two total columns '合计接收数' and '合计拒收数' are wider, at 100, than the
                    ' per-line quantities at 80.
                    MainMdb.RunSql("select * from 表格格式 where 名称='合计接收数'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('合计接收数','右','OC_format_Num',100)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='合计拒收数'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('合计拒收数','右','OC_format_Num',100)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' The two status columns are centred text at width 100 with no format.
                    MainMdb.RunSql("select * from 表格格式 where 名称='单据接收状态'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('单据接收状态','中','',100)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='商品接收状态'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('商品接收状态','中','',100)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' '零售折后价' and '小计' take the amount pattern at width 80.
                    MainMdb.RunSql("select * from 表格格式 where 名称='零售折后价'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('零售折后价','右','LOA_Str_dj_xsd',80)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='小计'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('小计','右','LOA_Str_dj_xsd',80)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' '租借日期' is centred at width 160 but has an empty format string, so it does
                    ' not get the 'OC_format_DateTime' format used for '审核时间'.
                    MainMdb.RunSql("select * from 表格格式 where 名称='租借日期'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('租借日期','中','',160)")
                    End If


                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='租借天数'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('租借天数','中','OC_format_Num',80)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' '租借' and '归还' are counted quantities, so they share 'OC_format_Num', right
                    ' alignment and width 70.
                    MainMdb.RunSql("select * from 表格格式 where 名称='租借'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('租借','右','OC_format_Num',70)")
                    End If
                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='归还'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('归还','右','OC_format_Num',70)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='最低零售价'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('最低零售价','右','LOA_Str_dj_xsd',90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' '退货日期' is centred at width 100 with no format, narrower than the 160 used
                    ' for formatted timestamps.
                    MainMdb.RunSql("select * from 表格格式 where 名称='退货日期'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('退货日期','中','',100)")
                    End If

                    ' These updates change a setting only while it still holds the old value. A
                    ' 前台零售功能按钮高度 of '35' becomes '50', but one set to '40' is left as it is. Once
                    ' changed, '50' no longer matches '35', so later runs leave it alone. Old and
                    ' new values are both written as quoted text literals.
                    MainMdb.RunSql("update 新系统信息 set 值='50' where 参数名='前台零售功能按钮高度' and 值 = '35'")
                    ' Width follows the same rule: only a stored '100' is replaced, and it becomes
                    ' '70'.
                    MainMdb.RunSql("update 新系统信息 set 值='70' where 参数名='前台零售功能按钮宽度' and 值 = '100'")


                    If Not IsNothing(rs) Then rs.Close()
                    ' Four card-issuing columns hang on the probe '发卡门店'. If that row exists,
                    ' '发卡机器', '卡序号' and '发卡日期' are not added here even when they are missing.
                    MainMdb.RunSql("select * from 表格格式 where 名称='发卡门店'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('发卡门店','中','',100)")
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('发卡机器','中','',80)")
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('卡序号','中','',80)")
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('发卡日期','中','OC_format_DateTime',160)")
                    End If


                    If Not IsNothing(rs) Then rs.Close()
                    ' '从预收款中扣除' and '从预付款中扣除' differ by one character and are matched exactly, so
                    ' each needs its own step.
                    MainMdb.RunSql("select * from 表格格式 where 名称='从预收款中扣除'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('从预收款中扣除','右','LOA_Str_dj_xsd',90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='从预付款中扣除'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('从预付款中扣除','右','LOA_Str_dj_xsd',90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' '总销售数量', '总进货数量' and '单据数量' are each guarded on their own, with
                    ' 'OC_format_Num' and width 80.
                    MainMdb.RunSql("select * from 表格格式 where 名称='总销售数量'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('总销售数量','右','OC_format_Num',80)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='总进货数量'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('总进货数量','右','OC_format_Num',80)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='单据数量'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('单据数量','右','OC_format_Num',80)")
                    End If


                    If Not IsNothing(rs) Then rs.Close()
                    ' Both discount columns, '原折扣' and '新折扣', use 'OC_format_ZK_Xsd' at width 70.
                    MainMdb.RunSql("select * from 表格格式 where 名称='原折扣'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('原折扣','右','OC_format_ZK_Xsd',70)")
                    End If
                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='新折扣'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('新折扣','右','OC_format_ZK_Xsd',70)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' The three 仓库库存 columns and the ratio column after them are each probed
                    ' separately, all at width 100.
                    MainMdb.RunSql("select * from 表格格式 where 名称='仓库库存数量'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('仓库库存数量','右','OC_format_Num',100)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='仓库库存成本金额'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('仓库库存成本金额','右','LOA_Str_dj_xsd',100)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='仓库库存零售金额'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('仓库库存零售金额','右','LOA_Str_dj_xsd',100)")
                    End If


                    If Not IsNothing(rs) Then rs.Close()
                    ' The name contains a slash. Inside the single-quoted SQL literal it is
                    ' ordinary text, so the lookup and the insert match it as written. Only a
                    ' single quote inside a name would need doubling in these hand-written
                    ' statements. This is the one row using 'OC_format_ZK_Xsd_Per'.
                    MainMdb.RunSql("select * from 表格格式 where 名称='仓库库存成本/零售'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('仓库库存成本/零售','右','OC_format_ZK_Xsd_Per',100)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='存放库位'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('存放库位','中','',100)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' '关键字' is one of three names that end up at width 200, along with 商品名称 and 品名
                    ' from the update and the '品名' insert.
                    MainMdb.RunSql("select * from 表格格式 where 名称='关键字'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('关键字','左','',200)")
                    End If
                    If Not IsNothing(rs) Then rs.Close()
                    ' '次数' is centred with no format, unlike '天数', which is also centred but uses
                    ' 'OC_format_Num'.
                    MainMdb.RunSql("select * from 表格格式 where 名称='次数'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('次数','中','',80)")
                    End If
                    If Not IsNothing(rs) Then rs.Close()
                    ' '实收金额' uses the amount format at width 100, wider than most amount columns
                    ' at 80 or 90.
                    MainMdb.RunSql("select * from 表格格式 where 名称='实收金额'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('实收金额','右','LOA_Str_dj_xsd',100)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='售价'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('售价','右','LOA_Str_dj_xsd',80)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' '使用积分数' is a count and uses 'OC_format_Num' at width 100.
                    MainMdb.RunSql("select * from 表格格式 where 名称='使用积分数'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('使用积分数','右','OC_format_Num',100)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='配送金额'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('配送金额','右','LOA_Str_dj_xsd',80)")
                    End If


                    If Not IsNothing(rs) Then rs.Close()
                    ' The three 减免金额 columns are each probed separately, all with 'LOA_Str_dj_xsd'
                    ' at width 80.
                    MainMdb.RunSql("select * from 表格格式 where 名称='积分减免金额'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('积分减免金额','右','LOA_Str_dj_xsd',80)")
                    End If
                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='代金券减免金额'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('代金券减免金额','右','LOA_Str_dj_xsd',80)")
                    End If
                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='商家减免金额'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('商家减免金额','右','LOA_Str_dj_xsd',80)")
                    End If

                    ' '代金劵减免金额' and '代金券减免金额' are written with different characters, 劵 and 券, so
                    ' they are two distinct names. Each step probes and inserts only its own
                    ' spelling, and both rows are present after a full run.
                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='代金劵减免金额'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('代金劵减免金额','右','LOA_Str_dj_xsd',80)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='实退金额'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('实退金额','右','LOA_Str_dj_xsd',80)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' '商品数量' and '商品金额' below are paired quantity and amount columns, both at
                    ' width 90.
                    MainMdb.RunSql("select * from 表格格式 where 名称='商品数量'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('商品数量','右','OC_format_Num',90)")
                    End If
                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='商品金额'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('商品金额','右','LOA_Str_dj_xsd',90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' '发送者' is probed and inserted here and again a few steps later. On a first
                    ' run this step inserts it and the later step finds it, so the table ends with
                    ' a single '发送者' row.
                    MainMdb.RunSql("select * from 表格格式 where 名称='发送者'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('发送者','左','',150)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' '状态' was inserted with the '券号码' group earlier. This step adds it only when
                    ' that group was skipped because '券号码' already existed without '状态'.
                    MainMdb.RunSql("select * from 表格格式 where 名称='状态'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('状态','中','',80)")
                    End If
                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='消息'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('消息','左','',150)")

                    End If
                    If Not IsNothing(rs) Then rs.Close()
                    ' Second probe for '发送者'. Once the earlier step has added the row, this select
                    ' finds it and the insert is skipped.
                    MainMdb.RunSql("select * from 表格格式 where 名称='发送者'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('发送者','左','',150)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' The message columns from here to '查看时间' are all left-aligned at width 150
                    ' with no format. That includes '消息时间' and '查看时间', which do not get
                    ' 'OC_format_DateTime'.
                    MainMdb.RunSql("select * from 表格格式 where 名称='接收者'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('接收者','左','',150)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='消息时间'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('消息时间','左','',150)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='查看时间'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('查看时间','左','',150)")
                    End If


                    If Not IsNothing(rs) Then rs.Close()
                    ' '内容1' to '内容3' are independent rows. Another 内容 name would need its own
                    ' probe and insert in the same shape.
                    MainMdb.RunSql("select * from 表格格式 where 名称='内容1'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('内容1','左','',150)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='内容2'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('内容2','左','',150)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='内容3'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('内容3','左','',150)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' '零售结算限制支付百分比' uses 'OC_format_Num' at width 90, not 'OC_format_ZK_Xsd_Per'.
                    MainMdb.RunSql("select * from 表格格式 where 名称='零售结算限制支付百分比'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('零售结算限制支付百分比','右','OC_format_Num',90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' Seven group-buy columns hang on '拼团折扣'. The two activity times are centred
                    ' at 150 with no format, and '每人最多可购买数', '成团人数' and '成团时效' share right
                    ' alignment, 'OC_format_Num' and width 90.
                    MainMdb.RunSql("select * from 表格格式 where 名称='拼团折扣'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('拼团折扣','右','OC_format_ZK_Xsd',70)")
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('拼团折后价','右','LOA_Str_dj_xsd',80)")
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('活动起始时间','中','',150)")
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('活动终止时间','中','',150)")
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('每人最多可购买数','右','OC_format_Num',90)")
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('成团人数','右','OC_format_Num',90)")
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('成团时效','右','OC_format_Num',90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' Four counters hang on '拼团中_订单数'. Because the names appear in = comparisons
                    ' and not LIKE patterns, the underscore is matched as a literal character.
                    MainMdb.RunSql("select * from 表格格式 where 名称='拼团中_订单数'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('拼团中_订单数','右','OC_format_Num',90)")
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('拼团中_商品数','右','OC_format_Num',90)")
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('拼团成功_订单数','右','OC_format_Num',90)")
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('拼团成功_商品数','右','OC_format_Num',90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' '赠送金额' is an amount column at width 90.
                    MainMdb.RunSql("select * from 表格格式 where 名称='赠送金额'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('赠送金额','右','LOA_Str_dj_xsd',90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' '会员充值' is added to 零售功能设置 with an empty 快捷键 and 显示文字 equal to its name, in
                    ' the same shape as '预订书籍'.
                    MainMdb.RunSql("select * from 零售功能设置 where 功能名称='会员充值'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 零售功能设置 (功能名称,快捷键,显示方式,显示文字) values ('会员充值','','功能列表','会员充值')")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='原价'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('原价','右','LOA_Str_dj_xsd',80)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' '原价', '金额小计' and '销售单价' share right alignment, 'LOA_Str_dj_xsd' and width
                    ' 80.
                    MainMdb.RunSql("select * from 表格格式 where 名称='金额小计'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('金额小计','右','LOA_Str_dj_xsd',80)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='销售单价'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('销售单价','右','LOA_Str_dj_xsd',80)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' The two 占比 columns are right-aligned with an empty format. The four ABC
                    ' columns after them are centred, also with an empty format, all at width 80.
                    MainMdb.RunSql("select * from 表格格式 where 名称='销售数量占比'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('销售数量占比','右','',80)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='销售金额占比'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('销售金额占比','右','',80)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='销售数量占比ABC'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('销售数量占比ABC','中','',80)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='销售金额占比ABC'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('销售金额占比ABC','中','',80)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='毛利率ABC'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('毛利率ABC','中','',80)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='综合ABC'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('综合ABC','中','',80)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' Several inserts from here write the width as ', 90' with a space. SQL
                    ' ignores the space, so the stored width is 90, as elsewhere.
                    MainMdb.RunSql("select * from 表格格式 where 名称='作废数量'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('作废数量','右','OC_format_Num', 90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='退货数量'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('退货数量','右','OC_format_Num', 90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' '退货码洋', '退货实洋' and '退货金额' are amount columns at width 90, each under its own
                    ' probe.
                    MainMdb.RunSql("select * from 表格格式 where 名称='退货码洋'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('退货码洋','右','LOA_Str_dj_xsd',90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='退货实洋'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('退货实洋','右','LOA_Str_dj_xsd',90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='退货金额'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('退货金额','右','LOA_Str_dj_xsd',90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' The four 小计 columns split by kind: '小计数量' takes 'OC_format_Num', and the 码洋,
                    ' 实洋 and 金额 subtotals take 'LOA_Str_dj_xsd', all at width 90.
                    MainMdb.RunSql("select * from 表格格式 where 名称='小计数量'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('小计数量','右','OC_format_Num', 90)")
                    End If
                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='小计码洋'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('小计码洋','右','LOA_Str_dj_xsd',90)")
                    End If
                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='小计实洋'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('小计实洋','右','LOA_Str_dj_xsd',90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='小计金额'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('小计金额','右','LOA_Str_dj_xsd',90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 零售功能设置 where 功能名称='无码商品'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        ' As with '合计抹零', the shortcut 'Alt + W' appears both in 快捷键 and inside
                        ' the 显示文字 text.
                        MainMdb.RunSql("insert into 零售功能设置 (功能名称,快捷键,显示方式,显示文字) values ('无码商品','Alt + W','','无码商品 Alt + W')")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' '会员折后价' follows the pattern of '折后价' and '零售折后价': right alignment, amount
                    ' format, width 80.
                    MainMdb.RunSql("select * from 表格格式 where 名称='会员折后价'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('会员折后价','右','LOA_Str_dj_xsd',80)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' The five pickup quantities from here to '剩余提货数量' share right alignment,
                    ' 'OC_format_Num' and width 90, each under its own probe.
                    MainMdb.RunSql("select * from 表格格式 where 名称='提货数量'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('提货数量','右','OC_format_Num', 90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='本次提货数量'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('本次提货数量','右','OC_format_Num', 90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='已提货数量'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('已提货数量','右','OC_format_Num', 90)")
                    End If
                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='小计提货数量'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('小计提货数量','右','OC_format_Num', 90)")
                    End If
                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='剩余提货数量'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('剩余提货数量','右','OC_format_Num', 90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' The pickup dates '提货日期' and '本次提货日期' are centred at width 90 with no format,
                    ' narrower than the 160 given to formatted timestamps such as '保存时间'.
                    MainMdb.RunSql("select * from 表格格式 where 名称='提货日期'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('提货日期','中','', 90)")
                    End If
                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='本次提货日期'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('本次提货日期','中','', 90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' '本次提货备注' is left-aligned free text at width 90.
                    MainMdb.RunSql("select * from 表格格式 where 名称='本次提货备注'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('本次提货备注','左','', 90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    MainMdb.RunSql("select * from 表格格式 where 名称='保存时间'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('保存时间','中','OC_format_DateTime',160)")
                    End If
                    If Not IsNothing(rs) Then rs.Close()
                    ' '累计积分' is a count column with 'OC_format_Num' at width 90.
                    MainMdb.RunSql("select * from 表格格式 where 名称='累计积分'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('累计积分','右','OC_format_Num', 90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' '书单价' is an amount column at width 90.
                    MainMdb.RunSql("select * from 表格格式 where 名称='书单价'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('书单价','右','LOA_Str_dj_xsd',90)")
                    End If

                    If Not IsNothing(rs) Then rs.Close()
                    ' This is the last step. After it the nested If blocks close and control goes
                    ' to Finally.
                    MainMdb.RunSql("select * from 表格格式 where 名称='限购数量'", rs)
                    If Not rs.HasRows Then
                        If Not IsNothing(rs) Then rs.Close()
                        MainMdb.RunSql("insert into 表格格式 (名称,对齐,格式,列宽) values ('限购数量','右','OC_format_Num',90)")
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any exception, whether from opening the database, a select, an insert or reading
            ' HasRows, lands here, and every step after the failing one is skipped. No transaction
            ' is opened in this method, so statements that already ran stay in the database. A
            ' rerun adds what is still missing, except inside a grouped step: if '券号码' was
            ' inserted and a later row in that group failed, a rerun finds '券号码' and skips the
            ' rest of the group.
            MessageBox.Show("close err" & ex.Message)
        Finally
            ' Closes the reader left by the last step or by the interrupted one, then closes the
            ' form. This happens whether the run finished, failed, or never opened the database.
            If Not IsNothing(rs) Then rs.Close()
            myfm.Close()
        End Try
    End Sub


End Module
