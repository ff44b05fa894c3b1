Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyDJBH
Imports WindowsApplication1.MyBook

Namespace MyDJ
Module Mdl_金额_收款单_付款单


	''' <summary>
	''' Module-level builder shared by most methods here. Each method assigns a fresh StringBuilder
	''' before appending, so no SQL text carries over between calls. Methods that call each other
	''' (Skd_Add, then Crjjr_Add, then Jsfs_Je_Chg) each replace it. A caller must therefore finish
	''' using its text before calling another helper. LSD_ADD_ZB, LSD_ADD_MX, Yskd_zf, Yfkd_zf,
	''' Skd_zf and Fkd_zf declare a local SqlStr that hides this field. Skd_zf and Fkd_zf reach the
	''' field through the module name.
	''' </summary>
	Dim SqlStr As New Text.StringBuilder

#Region "结算方式修改金额函数(2013.03.06增加) "


	''' <summary>
	''' Adds Je to the running [金额] of the [结算方式] row whose [名称] is Jsfs_Mc; a negative Je lowers
	''' it. Crjjr_Add and Crjjr_Del call it so each cash record written or removed moves the
	''' method's total by the same signed amount. For example, a payment recorded as -300 lowers
	''' [金额] by 300. Errors show a critical message box and return False instead of throwing.
	''' </summary>
	Public Function Jsfs_Je_Chg(ByVal Jsfs_Mc As String, ByVal Je As Decimal) As Boolean
		Try
			SqlStr = New Text.StringBuilder
			' The increment happens inside SQL ([金额]=[金额]+Je) rather than by reading and rewriting
			' the value, so it applies to whatever total is stored when the statement runs.
			SqlStr.Append("update [结算方式] set [金额]=[金额]+").Append(Je).Append(" where [名称]='").Append(Jsfs_Mc).Append("'")
			CNmain.RunSql(SqlStr.ToString)
			Return True
		Catch ex As Exception
			MsgBox("更新结算方式的金额出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
			Return False
		End Try
	End Function
	''' <summary>
	''' 结算方式的金额变动到0
	''' </summary>
	''' <param name="Jsfs_Mc"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function Jsfs_Je_Set_0(ByVal Jsfs_Mc As String) As Boolean
		' Overwrites [金额] with 0 whatever it held. No [出入金记录] row is added or removed, so the
		' total stops matching the sum of signed amounts that Crjjr_Add and Crjjr_Del keep
		' applying.
		Try
			SqlStr = New Text.StringBuilder
			SqlStr.Append("update [结算方式] set [金额]=0 where [名称]='").Append(Jsfs_Mc).Append("'")
			CNmain.RunSql(SqlStr.ToString)
			Return True
		Catch ex As Exception
			MsgBox("结算方式的金额置为0出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
			Return False
		End Try
	End Function
#End Region

#Region "盘点单"
	''' <summary>
	''' Writes one stock-take row. It goes to [盘点单] when Save_Type equals YwDj_Type.Pd_zsd and to
	''' [盘点待审核单] otherwise. Each row carries the whole document header (number, state, date,
	''' warehouse, mode, all totals) plus one item's figures. A document with several items is
	''' therefore stored as several rows repeating the same header values, one call per item. Any
	''' database error shows a message box and returns False.
	''' </summary>
	Public Function PDD_ADD(ByVal PDD As _DJStruct_PDD, ByVal Save_Type As String) As Boolean
		Try
			SqlStr = New Text.StringBuilder
			' Option Compare Text makes this comparison case-insensitive. Any other Save_Type,
			' including an empty one, sends the row to the pending-review table.
			If Save_Type = YwDj_Type.Pd_zsd Then
				SqlStr.Append("insert into [盘点单] (")
			Else
				SqlStr.Append("insert into [盘点待审核单] (")
			End If

			' 18 header columns followed by 12 item columns. The values appended below must stay
			' in exactly this order and count.
			SqlStr.Append("单据编号,作废, 日期, 仓库, 盘点方式, 工号, 门店名称, 合计盘点数量, 合计盘点码洋, 合计盘点实洋, 合计盘点前数量, 合计盘点前码洋, 合计盘点前实洋, 合计盈亏数量, 合计盈亏码洋, 合计盈亏实洋, 单据备注,机器编号")
			SqlStr.Append(", bkid, 成本单价, 盘点数量, 盘点码洋,盘点实洋,盘点前数量,盘点前码洋,盘点前实洋,盈亏数量,盈亏码洋,盈亏实洋,备注)")
			SqlStr.Append(" values (")

			SqlStr.Append("'").Append(PDD.djbh).Append("'")
			SqlStr.Append(",'").Append(PDD.Djzt).Append("'")
			' Dates are written as text in the OC_format_DateTime format, as in the other inserts
			' of this module, so stored dates share one layout.
			SqlStr.Append(",'").Append(PDD.Rq.ToString(OC_format_DateTime)).Append("'")
			SqlStr.Append(",'").Append(PDD.Ck).Append("'")
			SqlStr.Append(",'").Append(PDD.PD_MODE).Append("'")
			SqlStr.Append(",'").Append(PDD.Gh).Append("'")
			SqlStr.Append(",'").Append(PDD.StoreName).Append("'")
			' Numeric fields go in unquoted, using the default text form of each Decimal.
			SqlStr.Append(",").Append(PDD.Hjsl)
			SqlStr.Append(",").Append(PDD.Hjmy)
			SqlStr.Append(",").Append(PDD.Hjsy)
			SqlStr.Append(",").Append(PDD.HjPdqsl)
			SqlStr.Append(",").Append(PDD.HjPdqmy)
			SqlStr.Append(",").Append(PDD.HjPdqsy)
			SqlStr.Append(",").Append(PDD.HjYksl)
			SqlStr.Append(",").Append(PDD.HjYkmy)
			SqlStr.Append(",").Append(PDD.HjYksy)
			' Only the two free-text remarks have single quotes doubled, so a remark such as it's
			' is stored literally and does not end the SQL string early. The other text fields are
			' appended as given.
			SqlStr.Append(",'").Append(Replace(PDD.DjBz, "'", "''")).Append("'")
			SqlStr.Append(",'").Append(PDD.Jqbh).Append("'")

			SqlStr.Append(",").Append(PDD.Bkid)
			SqlStr.Append(",").Append(PDD.Cbdj)

			SqlStr.Append(",").Append(PDD.sl)
			SqlStr.Append(",").Append(PDD.pdmy)
			SqlStr.Append(",").Append(PDD.pdsy)
			SqlStr.Append(",").Append(PDD.Pdqsl)
			SqlStr.Append(",").Append(PDD.Pdqmy)
			SqlStr.Append(",").Append(PDD.Pdqsy)
			SqlStr.Append(",").Append(PDD.Yksl)
			SqlStr.Append(",").Append(PDD.Ykmy)
			SqlStr.Append(",").Append(PDD.Yksy)
			SqlStr.Append(",'").Append(Replace(PDD.bz, "'", "''")).Append("'")
			SqlStr.Append(")")
			CNmain.RunSql(SqlStr.ToString)
			Return True
		Catch ex As Exception
			MessageBox.Show("盘点单增加失败！" & vbCrLf & vbCrLf & ex.Message)
			Return False
		End Try
	End Function
#End Region

#Region "转仓单"
	''' <summary>
	''' Recomputes the received and rejected totals of one transfer document. It sums 接收数量 and 拒收数量
	''' over all of the document's rows and writes both sums into 合计接收数 and 合计拒收数 of every row with
	''' that number. For example, rows receiving 3 and 5 and rejecting 1 and 0 give 8 and 1 on both
	''' rows. Save_Type picks [转仓单] for YwDj_Type.Zc_zsd and [转仓待审核单] otherwise. The same table is
	''' used for the query and the update.
	''' </summary>
	Public Function ZCD_update_hjsl(ByVal djbh As String, ByVal Save_Type As String) As Boolean
		Dim RD As OleDb.OleDbDataReader = Nothing
		Try
			Dim HJ_JS_sl, HJ_NO_JS_sl As Decimal
			Dim CX_table_name As String
			HJ_JS_sl = 0
			HJ_NO_JS_sl = 0
			CX_table_name = ""
			If (Save_Type = YwDj_Type.Zc_zsd) = True Then
				CX_table_name = " [转仓单] "
			Else
				CX_table_name = " [转仓待审核单] "
			End If
			SqlStr = New System.Text.StringBuilder
			SqlStr.Append("select sum(接收数量) as 接收数量,sum(拒收数量) as 拒收数量 from " & CX_table_name & " where 单据编号='" & djbh & "'")
			CNmain.RunSql(SqlStr.ToString, RD)
			' An aggregate query without GROUP BY returns one row even when no row matches, so
			' this branch is the normal path. With no matching rows the sums come back as NULL and
			' pass through OC_DbFiledVal_Ret_DecimalVal like any other value.
			If RD.HasRows = True Then
				RD.Read()
				HJ_JS_sl = OC_DbFiledVal_Ret_DecimalVal(RD("接收数量"))
				HJ_NO_JS_sl = OC_DbFiledVal_Ret_DecimalVal(RD("拒收数量"))
			End If
			SqlStr = New System.Text.StringBuilder
			' Both totals go onto every row of the document, in the same way ZCD_ADD repeats
			' header values on each item row.
			SqlStr.Append("update " & CX_table_name & " set 合计接收数=" & HJ_JS_sl & " ,合计拒收数=" & HJ_NO_JS_sl & " where 单据编号='" & djbh & "'")
			CNmain.RunSql(SqlStr.ToString)
			Return True
		Catch ex As Exception
			MessageBox.Show("转仓单更新合计接收拒收数失败！" & vbCrLf & vbCrLf & ex.Message)
			Return False
		Finally
			' Finally closes the reader on every exit, whether the method returns normally or an
			' exception was caught.
			If IsNothing(RD) = False Then
				RD.Close()
			End If
		End Try
	End Function


	''' <summary>
	''' Inserts one transfer row (header plus one item) into [转仓单], or into [转仓待审核单] for any
	''' Save_Type other than YwDj_Type.Zc_zsd. Besides quantities and values, it stores the review
	''' time and the receive and reject details (quantity, time, remark, operator number) exactly as
	''' the structure holds them. The summed 合计接收数 and 合计拒收数 columns are not part of this insert;
	''' ZCD_update_hjsl fills them.
	''' </summary>
	Public Function ZCD_ADD(ByVal ZCD As _DJStruct_ZCD, ByVal Save_Type As String) As Boolean
		Try
			SqlStr = New Text.StringBuilder
			If Save_Type = YwDj_Type.Zc_zsd Then
				SqlStr.Append("insert into [转仓单] (")
			Else
				SqlStr.Append("insert into [转仓待审核单] (")
			End If

			SqlStr.Append("单据编号,作废, 日期, 转出仓库, 转入仓库, 工号, 门店名称, 合计数量, 合计码洋, 合计实洋, 单据备注,机器编号")
			SqlStr.Append(", bkid,数量, 成本单价, 码洋, 实洋,备注,审核时间,接收数量,接收时间,接收备注,拒收数量,拒收时间,拒收原因,接收拒收工号)")
			SqlStr.Append(" values (")

			SqlStr.Append("'").Append(ZCD.djbh).Append("'")
			SqlStr.Append(",'").Append(ZCD.Djzt).Append("'")
			SqlStr.Append(",'").Append(ZCD.Rq.ToString(OC_format_DateTime)).Append("'")
			SqlStr.Append(",'").Append(ZCD.Ck_Out).Append("'")
			SqlStr.Append(",'").Append(ZCD.Ck_In).Append("'")
			SqlStr.Append(",'").Append(ZCD.Gh).Append("'")
			SqlStr.Append(",'").Append(ZCD.StoreName).Append("'")
			SqlStr.Append(",").Append(ZCD.Hjsl)
			SqlStr.Append(",").Append(ZCD.Hjmy)
			SqlStr.Append(",").Append(ZCD.Hjsy)
			SqlStr.Append(",'").Append(Replace(ZCD.DjBz, "'", "''")).Append("'")
			SqlStr.Append(",'").Append(ZCD.Jqbh).Append("'")

			SqlStr.Append(",").Append(ZCD.Bkid)
			SqlStr.Append(",").Append(ZCD.sl)
			SqlStr.Append(",").Append(ZCD.Cbdj)

			SqlStr.Append(",").Append(ZCD.zcmy)
			SqlStr.Append(",").Append(ZCD.zcsy)
			SqlStr.Append(",'").Append(Replace(ZCD.bz, "'", "''")).Append("'")
			' The review, receive and reject times arrive as text already formatted by the caller,
			' unlike Rq, which is formatted here. Zcd_Exch_TO_Temp later resets the receive and
			' reject values to empty text.
			SqlStr.Append(",'").Append(ZCD.ShSJ_text).Append("'")
			SqlStr.Append(",").Append(ZCD.RecSL)
			SqlStr.Append(",'").Append(ZCD.RecSJ_text).Append("'")
			SqlStr.Append(",'").Append(ZCD.RecBZ).Append("'")
			SqlStr.Append(",").Append(ZCD.NoJsSL)
			SqlStr.Append(",'").Append(ZCD.NoJsSJ_text).Append("'")
			SqlStr.Append(",'").Append(ZCD.NoJsBZ).Append("'")
			SqlStr.Append(",'").Append(ZCD.RecNojs_Gh).Append("'")
			SqlStr.Append(")")
			CNmain.RunSql(SqlStr.ToString)
			Return True
		Catch ex As Exception
			MessageBox.Show("转仓单增加失败！" & vbCrLf & vbCrLf & ex.Message)
			Return False
		End Try
	End Function
#End Region

#Region "零售单"
	''' <summary>
	''' Inserts the header row of a retail sale into [零售总表]. The SQL is built in a local string that
	''' hides the module's shared builder, so calling this never disturbs SqlStr. With
	''' err_prompt_flag False, a failure returns False without a message box, leaving the report to
	''' the caller.
	''' </summary>
	Public Function LSD_ADD_ZB(ByVal ZB As _DJStruct_Lsd_ZB, Optional ByVal err_prompt_flag As Boolean = True) As Boolean
		Try

			Dim SqlStr As String

			SqlStr = "insert into [零售总表] ("

			SqlStr += "单据编号,日期,仓库,退货,会员卡号,结算方式,业务员, 工号, 门店名称,机器编号"
			SqlStr += ",合计码洋, 合计金额,合计优惠金额,合计数量,合计商品种类,合计成本金额,合计提成金额,客户给付,找零金额,本单积分,合计毛利金额,合计毛利率,单据备注,欠款,找零方式,找零卡号,打印,打印时间,活动名称,活动类型"

			SqlStr += ")"

			SqlStr += " values ("

			SqlStr += "'" & ZB.djbh & "'"
			SqlStr += ",'" & ZB.rq.ToString(OC_format_DateTime) & "'"
			SqlStr += ",'" & ZB.ck & "'"
			SqlStr += ",'" & ZB.Th & "'"

			SqlStr += ",'" & ZB.hykh & "'"
			SqlStr += ",'" & ZB.jsfs & "'"
			SqlStr += ",'" & ZB.ywy & "'"

			SqlStr += ",'" & ZB.gh & "'"
			SqlStr += ",'" & ZB.StoreName & "'"
			SqlStr += ",'" & ZB.Jqbh & "'"


			SqlStr += "," & ZB.hjmy
			SqlStr += "," & ZB.hjje
			SqlStr += "," & ZB.hjyhje
			SqlStr += "," & ZB.hjsl
			SqlStr += "," & ZB.hjspzl
			SqlStr += "," & ZB.hjcbje
			SqlStr += "," & ZB.hjtcje
			SqlStr += "," & ZB.khgf
			SqlStr += "," & ZB.zlje

			' 本单积分 is always written as 0; the structure has no field for it.
			SqlStr += "," & 0 '本单积分

			SqlStr += "," & ZB.hjmlje
			SqlStr += "," & ZB.hjmll

			SqlStr += ",'" & Replace(ZB.djbz, "'", "''") & "'"

			' Boolean fields joined with & become the text True or False inside the statement. The
			' same applies to Prn_Flag below.
			SqlStr += "," & ZB.HY_QK_Flag

			SqlStr += ",'" & ZB.ZL_Mode & "'"
			SqlStr += ",'" & ZB.ZL_Hykh & "'"

			SqlStr += "," & ZB.Prn_Flag
			SqlStr += ",'" & ZB.Prn_DateTime_Str & "'"

			SqlStr += ",'" & ZB.Hdname & "'"
			SqlStr += ",'" & ZB.Hdtype & "'"

			SqlStr += ")"
			CNmain.RunSql(SqlStr)

			Return True
		Catch ex As Exception
			If err_prompt_flag = True Then
				MessageBox.Show("零售总表增加失败！" & vbCrLf & vbCrLf & ex.Message)
			End If
			Return False
		End Try

	End Function

	''' <summary>
	''' Inserts one item line of a retail sale into [零售明细表], under the same 单据编号 as the header
	''' written by LSD_ADD_ZB. Unlike the header insert, a failure here always shows a message box.
	''' </summary>
	Public Function LSD_ADD_MX(ByVal djmx As _DJStruct_Lsd_MX) As Boolean
		Try
			Dim SqlStr As String

			SqlStr = "insert into [零售明细表] ("

			SqlStr += "单据编号,bkid, 数量, 单价, 折扣, 折后单价,金额 ,码洋,优惠金额,成本单价,成本金额,提成点数,提成金额,毛利金额,毛利率,活动名称,活动类型,已退货数"
			SqlStr += ")"

			SqlStr += " values ("

			SqlStr += "'" & djmx.djbh & "'"
			SqlStr += "," & djmx.Bkid
			SqlStr += "," & djmx.sl
			SqlStr += "," & djmx.dj
			SqlStr += "," & djmx.zk
			SqlStr += "," & djmx.zkdj
			SqlStr += "," & djmx.je
			SqlStr += "," & djmx.lsmy
			SqlStr += "," & djmx.yhje
			SqlStr += "," & djmx.cbdj
			SqlStr += "," & djmx.cbje

			SqlStr += "," & djmx.tcds
			SqlStr += "," & djmx.tcje

			SqlStr += "," & djmx.mlje
			SqlStr += "," & djmx.mll
			SqlStr += ",'" & djmx.Hdname & "'"
			SqlStr += ",'" & djmx.Hdtype & "'"
			SqlStr += "," & djmx.Already_Thsl

			SqlStr += ")"
			CNmain.RunSql(SqlStr)

			Return True
		Catch ex As Exception
			MessageBox.Show("零售明细表增加失败！" & vbCrLf & vbCrLf & ex.Message)
			Return False
		End Try

	End Function

#End Region

#Region "进货单"

	''' <summary>
	''' Writes the header of a purchase document, steered by two separate codes. Save_Type picks the
	''' table: [进货总表] for YwDj_Type.Jh_zsd, otherwise [进货待审核单总表]. ZB.Dj_Type is stored as 业务类型 and
	''' decides 统计用合计数量. 打印 and 打印时间 start from Prn_times and Prn_DateTime_Str; Ywdj_Prn_Flag_Set
	''' later increments and restamps them.
	''' </summary>
	Public Function JHD_ADD_ZB(ByVal ZB As _DJStruct_Jhd_ZB, ByVal Save_Type As String) As Boolean
		Try
			SqlStr = New Text.StringBuilder

			If Save_Type = YwDj_Type.Jh_zsd Then
				SqlStr.Append("insert into [进货总表] (")
			Else
				SqlStr.Append("insert into [进货待审核单总表] (")
			End If

			SqlStr.Append("单据编号,业务类型,供应商编号,供应商流水号,当日流水号,合计数量,统计用合计数量,合计码洋,合计实洋,已付款,去零,应付款")
			SqlStr.Append(",付款期限, 日期, 工号,经手人, 门店名称,单据备注,来货单号,进货方式,批次,退货,作废,结算方式,仓库,价格类型,机器编号,打印,打印时间)")
			SqlStr.Append(" values (")

			SqlStr.Append("'").Append(ZB.djbh).Append("'")
			SqlStr.Append(",'").Append(ZB.Dj_Type).Append("'")
			SqlStr.Append(",'").Append(ZB.gysbh).Append("'")
			SqlStr.Append(",").Append(ZB.gyslsh)
			SqlStr.Append(",").Append(ZB.drlsh)
			SqlStr.Append(",").Append(ZB.hjsl)
			' 统计用合计数量 equals hjsl only when the document's own type is Jh_zsd, and 0 otherwise.
			' For example, hjsl 40 stores 40 for Jh_zsd and 0 for any other Dj_Type, even if the
			' row lands in the final table.
			SqlStr.Append(",").Append(IIf(ZB.Dj_Type = YwDj_Type.Jh_zsd, ZB.hjsl, 0))
			SqlStr.Append(",").Append(ZB.hjmy)
			SqlStr.Append(",").Append(ZB.hjsy)
			SqlStr.Append(",").Append(ZB.hjyfje)
			SqlStr.Append(",").Append(ZB.hjql)
			SqlStr.Append(",").Append(ZB.hjyfzk)
			SqlStr.Append(",'").Append(ZB.fkqx_date.ToString(OC_format_DateTime)).Append("'")
			SqlStr.Append(",'").Append(ZB.rq.ToString(OC_format_DateTime)).Append("'")
			SqlStr.Append(",'").Append(ZB.gh).Append("'")
			SqlStr.Append(",'").Append(ZB.Jsr).Append("'")
			SqlStr.Append(",'").Append(ZB.StoreName).Append("'")
			SqlStr.Append(",'").Append(Replace(ZB.djbz, "'", "''")).Append("'")
			SqlStr.Append(",'").Append(ZB.Lhdh).Append("'")
			SqlStr.Append(",'").Append(ZB.jhfs).Append("'")
			SqlStr.Append(",'").Append(ZB.pc).Append("'")
			SqlStr.Append(",'").Append(ZB.th).Append("'")
			SqlStr.Append(",'").Append(ZB.zf).Append("'")
			SqlStr.Append(",'").Append(ZB.jsfs).Append("'")
			SqlStr.Append(",'").Append(ZB.ck).Append("'")
			SqlStr.Append(",'").Append(ZB.JgType).Append("'")
			SqlStr.Append(",'").Append(ZB.Jqbh).Append("'")
			SqlStr.Append(",").Append(ZB.Prn_times)
			SqlStr.Append(",'").Append(ZB.Prn_DateTime_Str).Append("'")
			SqlStr.Append(")")
			CNmain.RunSql(SqlStr.ToString)
			Return True
		Catch ex As Exception
			MessageBox.Show("进货总表增加失败！" & vbCrLf & vbCrLf & ex.Message)
			Return False
		End Try
	End Function

	''' <summary>
	''' Inserts one purchase item line into [进货明细表] or [进货待审核单明细表], chosen by Save_Type. DjType
	''' decides the statistics quantity, the same way JHD_ADD_ZB does for the header total. 存放货架号 is
	''' always written empty, and thrq goes into 退货日期 as the caller's text.
	''' </summary>
	Public Function JHD_ADD_MXB(ByVal djmx As _DJStruct_Jhd_MX, ByVal Save_Type As String, ByVal DjType As String) As Boolean
		Try

			' djmx is a structure passed ByVal, so setting TJ_Use_sl changes only this copy and
			' the caller's value stays as it was. For example, sl 12 stores 统计用数量 12 for Jh_zsd
			' and 0 for any other DjType.
			If DjType = YwDj_Type.Jh_zsd Then
				djmx.TJ_Use_sl = djmx.sl
			Else
				djmx.TJ_Use_sl = 0
			End If

			SqlStr = New Text.StringBuilder
			If Save_Type = YwDj_Type.Jh_zsd Then
				SqlStr.Append("insert into [进货明细表] (")
			Else
				SqlStr.Append("insert into [进货待审核单明细表] (")
			End If
			SqlStr.Append("单据编号,bkid, 数量,统计用数量, 单价, 折扣, 折后单价,码洋,实洋,存放货架号,备注,退货日期)")
			SqlStr.Append(" values (")
			SqlStr.Append("'").Append(djmx.djbh).Append("'")
			SqlStr.Append(",").Append(djmx.bkid)
			SqlStr.Append(",").Append(djmx.sl)
			SqlStr.Append(",").Append(djmx.TJ_Use_sl)
			SqlStr.Append(",").Append(djmx.dj)
			SqlStr.Append(",").Append(djmx.zk)
			SqlStr.Append(",").Append(djmx.zkdj)
			SqlStr.Append(",").Append(djmx.jhmy)
			SqlStr.Append(",").Append(djmx.jhsy)
			SqlStr.Append(",'").Append("").Append("'")
			SqlStr.Append(",'").Append(Replace(djmx.bz, "'", "''")).Append("'")
			SqlStr.Append(",'").Append(djmx.thrq).Append("'")
			SqlStr.Append(")")
			CNmain.RunSql(SqlStr.ToString)
			Return True
		Catch ex As Exception
			MessageBox.Show("进货明细表增加失败！" & vbCrLf & vbCrLf & ex.Message)
			Return False
		End Try
	End Function
#End Region

#Region "批发单"

	''' <summary>
	''' Wholesale counterpart of JHD_ADD_ZB. Save_Type picks [批发总表] for YwDj_Type.Pf_zsd or
	''' [批发待审核单总表] otherwise, and ZB.Dj_Type decides 统计用合计数量 (hjsl for Pf_zsd, else 0). The row also
	''' carries cost, commission and margin totals plus the receiver and shipping text fields as
	''' supplied. err_prompt_flag False suppresses the message box but still returns False.
	''' </summary>
	Public Function PFD_ADD_ZB(ByVal ZB As _DJStruct_Pfd_ZB, ByVal Save_Type As String, Optional ByVal err_prompt_flag As Boolean = True) As Boolean
		Try

			SqlStr = New Text.StringBuilder


			If Save_Type = YwDj_Type.Pf_zsd Then
				SqlStr.Append("insert into [批发总表] (")
			Else
				SqlStr.Append("insert into [批发待审核单总表] (")
			End If

			' 44 columns across the two appends, matched one-for-one and in the same order by the
			' values appended below.
			SqlStr.Append("单据编号,业务类型,客户编号,客户流水号,当日流水号,合计数量,统计用合计数量,合计码洋,合计实洋,已收款,去零,应收款")
			SqlStr.Append(",收款期限, 日期, 工号,经手人, 门店名称,单据备注,出货方式,批次,退货,作废,结算方式,仓库,业务员,合计成本金额,合计提成金额,合计毛利金额,合计毛利率,价格类型,机器编号,收件联系人,收件电话,收件手机,收件地址,发货时间,物流单号,物流公司,发货说明,签收日期,签收人,实际到款日期,打印,打印时间)")

			SqlStr.Append(" values (")
			SqlStr.Append("'").Append(ZB.djbh).Append("'")
			SqlStr.Append(",'").Append(ZB.Dj_Type).Append("'")
			SqlStr.Append(",'").Append(ZB.khbh).Append("'")
			SqlStr.Append(",").Append(ZB.khlsh)
			SqlStr.Append(",").Append(ZB.drlsh)
			SqlStr.Append(",").Append(ZB.hjsl)
			SqlStr.Append(",").Append(IIf(ZB.Dj_Type = YwDj_Type.Pf_zsd, ZB.hjsl, 0))
			SqlStr.Append(",").Append(ZB.hjmy)
			SqlStr.Append(",").Append(ZB.hjsy)
			SqlStr.Append(",").Append(ZB.hjysje)
			SqlStr.Append(",").Append(ZB.hjql)
			SqlStr.Append(",").Append(ZB.hjyszk)
			SqlStr.Append(",'").Append(ZB.skqx_date.ToString(OC_format_DateTime)).Append("'")
			SqlStr.Append(",'").Append(ZB.rq.ToString(OC_format_DateTime)).Append("'")
			SqlStr.Append(",'").Append(ZB.gh).Append("'")
			SqlStr.Append(",'").Append(ZB.jsr).Append("'")
			SqlStr.Append(",'").Append(ZB.StoreName).Append("'")
			SqlStr.Append(",'").Append(Replace(ZB.djbz, "'", "''")).Append("'")
			SqlStr.Append(",'").Append(ZB.Chfs).Append("'")
			SqlStr.Append(",'").Append(ZB.Pc).Append("'")
			SqlStr.Append(",'").Append(ZB.th).Append("'")
			SqlStr.Append(",'").Append(ZB.zf).Append("'")
			SqlStr.Append(",'").Append(ZB.jsfs).Append("'")
			SqlStr.Append(",'").Append(ZB.ck).Append("'")
			SqlStr.Append(",'").Append(ZB.ywy).Append("'")
			SqlStr.Append(",").Append(ZB.hjcbje)
			SqlStr.Append(",").Append(ZB.hjtcje)
			SqlStr.Append(",").Append(ZB.hjmlje)
			SqlStr.Append(",").Append(ZB.hjmll)
			SqlStr.Append(",'").Append(ZB.JgType).Append("'")
			SqlStr.Append(",'").Append(ZB.Jqbh).Append("'")

			SqlStr.Append(",'").Append(ZB.SHXX_lxr).Append("'")
			SqlStr.Append(",'").Append(ZB.SHXX_dh).Append("'")
			SqlStr.Append(",'").Append(ZB.SHXX_sj).Append("'")
			SqlStr.Append(",'").Append(ZB.SHXX_dz).Append("'")
			SqlStr.Append(",'").Append(ZB.WLXX_fhsj).Append("'")
			SqlStr.Append(",'").Append(ZB.WLXX_dh).Append("'")
			SqlStr.Append(",'").Append(ZB.WLXX_gs).Append("'")
			SqlStr.Append(",'").Append(ZB.WLXX_bz).Append("'")
			SqlStr.Append(",'").Append(ZB.WLXX_qssj).Append("'")
			SqlStr.Append(",'").Append(ZB.WLXX_qsr).Append("'")
			' 实际到款日期 starts as whatever SjDkrq holds. SKD_ADD_ZB and SKD_ADD_MX overwrite it with
			' the receipt date when money is later collected against this document.
			SqlStr.Append(",'").Append(ZB.SjDkrq).Append("'")


			SqlStr.Append(",").Append(ZB.Prn_times)
			SqlStr.Append(",'").Append(ZB.Prn_DateTime_Str).Append("'")
			SqlStr.Append(")")

			CNmain.RunSql(SqlStr.ToString)
			Return True
		Catch ex As Exception
			If err_prompt_flag = True Then
				MessageBox.Show("批发总表增加失败！" & vbCrLf & vbCrLf & ex.Message)
			End If

			Return False
		End Try
	End Function

	''' <summary>
	''' Wholesale item line, following the same pattern as JHD_ADD_MXB. The table follows Save_Type,
	''' and 统计用数量 follows DjType (sl for YwDj_Type.Pf_zsd, otherwise 0, set on the local copy only).
	''' Bh goes into 包号, and the cost, commission and margin figures are stored as given.
	''' </summary>
	Public Function PFD_ADD_MXB(ByVal djmx As _DJStruct_Pfd_MX, ByVal Save_Type As String, ByVal DjType As String) As Boolean
		Try

			If DjType = YwDj_Type.Pf_zsd Then
				djmx.TJ_Use_sl = djmx.sl
			Else
				djmx.TJ_Use_sl = 0
			End If

			SqlStr = New Text.StringBuilder
			If Save_Type = YwDj_Type.Pf_zsd Then
				SqlStr.Append("insert into [批发明细表] (")
			Else
				SqlStr.Append("insert into [批发待审核单明细表] (")
			End If
			SqlStr.Append("单据编号,bkid, 数量,统计用数量, 单价, 折扣, 折后单价,码洋,实洋,备注,包号,成本单价,成本金额,提成点数,提成金额,毛利金额,毛利率)")
			SqlStr.Append(" values (")
			SqlStr.Append("'").Append(djmx.djbh).Append("'")
			SqlStr.Append(",").Append(djmx.Bkid)
			SqlStr.Append(",").Append(djmx.sl)
			SqlStr.Append(",").Append(djmx.TJ_Use_sl)
			SqlStr.Append(",").Append(djmx.dj)
			SqlStr.Append(",").Append(djmx.zk)
			SqlStr.Append(",").Append(djmx.zkdj)
			SqlStr.Append(",").Append(djmx.pfmy)
			SqlStr.Append(",").Append(djmx.pfsy)
			SqlStr.Append(",'").Append(Replace(djmx.bz, "'", "''")).Append("'")
			SqlStr.Append(",'").Append(djmx.Bh).Append("'")

			SqlStr.Append(",").Append(djmx.cbdj)
			SqlStr.Append(",").Append(djmx.cbje)
			SqlStr.Append(",").Append(djmx.tcds)
			SqlStr.Append(",").Append(djmx.tcje)

			SqlStr.Append(",").Append(djmx.mlje)
			SqlStr.Append(",").Append(djmx.mll)

			SqlStr.Append(")")

			CNmain.RunSql(SqlStr.ToString)
			Return True
		Catch ex As Exception
			MessageBox.Show("批发明细表增加失败！" & vbCrLf & vbCrLf & ex.Message)
			Return False
		End Try
	End Function
#End Region

#Region "付款单"


	''' <summary>
	''' 付款单的单据备注添加信息
	''' </summary>
	''' <param name="djbh"></param>
	''' <param name="new_djbz"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function Fkd_djbz_add(ByVal djbh As String, ByVal new_djbz As String) As Boolean
		' Appends a space and new_djbz to 单据备注 of one payment. It then makes the same addition to
		' 备注 of the [出入金记录] rows whose 单据类型_单据编号 is that number and whose 单据类型 is YwDj_Type.Fkd.
		' Fkd_Add writes cash records with Fkdzb.DjType and the source number, so only payments
		' saved with that type and no source number match the second update. Quotes in the new
		' text are doubled once and reused in both statements. For example, remark A plus B
		' becomes A B.
		Try
			Dim strSql As String = ""
			new_djbz = Replace(new_djbz, "'", "''")
			strSql = "update 付款单 set 单据备注=单据备注 + ' " + new_djbz + "' where 单据编号='" + djbh + "'"
			CNmain.RunSql(strSql)

			strSql = "update 出入金记录  set 备注=备注 + ' " + new_djbz + "' where 单据类型_单据编号='" + djbh + "' and 单据类型='" + YwDj_Type.Fkd + "'"
			CNmain.RunSql(strSql)

			Return True
		Catch ex As Exception
			MessageBox.Show("更新付款单的单据备注失败!" & vbCrLf & ex.Message)
			Return False
		End Try
	End Function
#End Region

#Region "收款单"
	''' <summary>
	''' 收款单的单据备注添加信息
	''' </summary>
	''' <param name="djbh"></param>
	''' <param name="new_djbz"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function Skd_djbz_add(ByVal djbh As String, ByVal new_djbz As String) As Boolean
		' Receipt counterpart of Fkd_djbz_add. It adds the same text to 收款单 and to the cash
		' records of type YwDj_Type.Skd filed under this number. Those are the records Skd_Add
		' wrote for receipts saved with that type and no separate source number.
		Try
			Dim strSql As String = ""
			new_djbz = Replace(new_djbz, "'", "''")
			strSql = "update 收款单 set 单据备注=单据备注 + ' " + new_djbz + "' where 单据编号='" + djbh + "'"
			CNmain.RunSql(strSql)

			strSql = "update 出入金记录  set 备注=备注 + ' " + new_djbz + "' where 单据类型_单据编号='" + djbh + "' and 单据类型='" + YwDj_Type.Skd + "'"
			CNmain.RunSql(strSql)

			Return True
		Catch ex As Exception
			MessageBox.Show("更新收款单的单据备注失败!" & vbCrLf & ex.Message)
			Return False
		End Try
	End Function

	''' <summary>
	''' Saves a complete receipt and returns its number, or an empty string on any failure. The
	''' steps run in this order: choose the number, write the cash record (only when Skje is not 0),
	''' write the header, then write each detail line stamped with the header's number. Each step
	''' goes through its own helper. A failure returns at once, and rows written by earlier steps
	''' stay in place.
	''' </summary>
	Public Function Skd_Add(ByVal Skdzb As _DJStruct_Skd_ZB, Optional ByVal Skdmx() As _DJStruct_Skd_mx = Nothing) As String

		Try

			Dim CRJJR As _DJStruct_Crjjr

			' When the source number equals QCJZ_ followed by the unit number (for example
			' QCJZ_K001 for unit K001), that text becomes the receipt number. Every other receipt
			' gets its number from GetORSet_New_Djbh.
			If Skdzb.DjType_djbh = "QCJZ_" + Skdzb.DwType_Dwbh Then
				Skdzb.djbh = "QCJZ_" + Skdzb.DwType_Dwbh
			Else
				Skdzb.djbh = GetORSet_New_Djbh(YwDj_Type.Skd, True, True) '收款单的单据编号
			End If

			' Nothing has been written yet, so returning here leaves no partial receipt.
			If Skdzb.djbh = "" Then Return ""

			' A zero Skje writes no cash record and leaves the settlement method total untouched.
			' A receipt that only uses 从预收款中扣除 or 去零 therefore moves no cash. The void routines
			' likewise skip the offset when the amount is 0.
			If Skdzb.Skje <> 0 Then
				CRJJR = New _DJStruct_Crjjr
				CRJJR.DjType = Skdzb.DjType

				' The cash record points at the source document when one is given, otherwise at
				' the receipt itself. Skd_Del passes the same 单据类型 and number to Crjjr_Del to find
				' it again.
				If Not Skdzb.DjType_djbh = "" Then
					CRJJR.DjType_djbh = Skdzb.DjType_djbh
				Else
					CRJJR.DjType_djbh = Skdzb.djbh
				End If

				CRJJR.Jsr = Skdzb.Jsr '经手人
				CRJJR.gh = Skdzb.Gh
				CRJJR.Hykh = Skdzb.Hykh
				CRJJR.je = Skdzb.Skje
				CRJJR.StoreName = Skdzb.StoreName
				CRJJR.Jsfs = Skdzb.Jsfs
				CRJJR.Rq = Skdzb.Rq
				CRJJR.Ywy = Skdzb.Ywy
				CRJJR.Bz = Skdzb.Bz
				CRJJR.Jqbh = Skdzb.Jqbh
				If Not Crjjr_Add(CRJJR) Then Return ""
			End If

			If SKD_ADD_ZB(Skdzb) = False Then Return ""

			' Each detail's djbh is overwritten with the header's number, so callers may leave it
			' blank or fill it with anything. QTSLD_Add, for instance, puts the source number
			' there.
			If Not Skdmx Is Nothing Then
				For i = 0 To Skdmx.GetUpperBound(0)
					Skdmx(i).djbh = Skdzb.djbh
					If Not SKD_ADD_MX(Skdmx(i), Skdzb) Then Return ""
				Next
			End If

			Return Skdzb.djbh
		Catch ex As Exception
			MsgBox("保存收款单时出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
			Return ""
		End Try
	End Function

	''' <summary>
	''' Inserts the receipt header. It is declared without As, so it returns an Object holding True
	''' or False, which callers compare with False. A missing or blank 作废 state becomes YwDj_Zt.YXDJ
	''' and a missing 操作说明 becomes empty text before the insert. The structure is ByVal, so these
	''' defaults are not seen by the caller.
	''' </summary>
	Public Function SKD_ADD_ZB(ByVal SKDZB As _DJStruct_Skd_ZB)
		Try


			If IsNothing(SKDZB.ZF_state) = True Then SKDZB.ZF_state = YwDj_Zt.YXDJ
			If SKDZB.ZF_state = "" Then SKDZB.ZF_state = YwDj_Zt.YXDJ
			If IsNothing(SKDZB.cz_bz) = True Then SKDZB.cz_bz = ""

			SqlStr = New Text.StringBuilder

			SqlStr.Append("insert into [收款单] (单据编号,日期,单位类型,单位类型_单位编号,收款金额,从预收款中扣除,去零金额,单据金额,单据备注,结算方式,单据类型,单据类型_单据编号,经手人,工号,业务员,门店名称,机器编号,作废,操作说明) values (")
			SqlStr.Append("'").Append(SKDZB.djbh).Append("'")
			SqlStr.Append(",'").Append(SKDZB.Rq.ToString(OC_format_DateTime)).Append("'")
			SqlStr.Append(",'").Append(SKDZB.DwType).Append("'")
			SqlStr.Append(",'").Append(SKDZB.DwType_Dwbh).Append("'")
			SqlStr.Append(",").Append(SKDZB.Skje)
			SqlStr.Append(",").Append(SKDZB.Dec_YSkje)
			SqlStr.Append(",").Append(SKDZB.Qlje)
			SqlStr.Append(",").Append(SKDZB.DjJe)
			SqlStr.Append(",'").Append(Replace(SKDZB.Bz, "'", "''")).Append("'")
			SqlStr.Append(",'").Append(SKDZB.Jsfs).Append("'")
			SqlStr.Append(",'").Append(SKDZB.DjType).Append("'")
			SqlStr.Append(",'").Append(SKDZB.DjType_djbh).Append("'")
			SqlStr.Append(",'").Append(SKDZB.Jsr).Append("'")
			SqlStr.Append(",'").Append(SKDZB.Gh).Append("'")
			SqlStr.Append(",'").Append(SKDZB.Ywy).Append("'")
			SqlStr.Append(",'").Append(SKDZB.StoreName).Append("'")
			SqlStr.Append(",'").Append(SKDZB.Jqbh).Append("'")
			SqlStr.Append(",'").Append(SKDZB.ZF_state).Append("'")
			SqlStr.Append(",'").Append(SKDZB.cz_bz).Append("'")
			SqlStr.Append(")")
			CNmain.RunSql(SqlStr.ToString)

			' When the receipt belongs to a final wholesale document and moves any money, either
			' collected or taken from prepayment, that wholesale header's 实际到款日期 is set to the
			' receipt date.
			If SKDZB.DjType = YwDj_Type.Pf_zsd And (SKDZB.Skje <> 0 Or SKDZB.Dec_YSkje <> 0) Then


				CNmain.RunSql("update 批发总表 set 实际到款日期='" & SKDZB.Rq.ToString(OC_format_DateTime) & "' where 单据编号='" & SKDZB.DjType_djbh & "'")

			End If
			Return True
		Catch ex As Exception
			MessageBox.Show("收款单总表增加失败！" & vbCrLf & vbCrLf & ex.Message)
			Return False
		End Try
	End Function

	''' <summary>
	''' Inserts one detail line linking the receipt to a business document. The amounts are written
	''' inside quotes, so the database converts them to its numeric columns. For a final wholesale
	''' document with a non-zero 本次收款, it also stamps that wholesale header's 实际到款日期 with the
	''' receipt date.
	''' </summary>
	Public Function SKD_ADD_MX(ByVal SKDMX As _DJStruct_Skd_mx, ByVal SKDZB As _DJStruct_Skd_ZB) As Boolean
		Try
			SqlStr = New Text.StringBuilder

			SqlStr.Append("insert into [收款单明细] (单据编号,序号,日期,收款期限,总金额,原欠款金额,本次收款,本次去零,余下欠款,业务类型,业务单据编号) values (")
			SqlStr.Append("'").Append(SKDMX.djbh).Append("'")
			SqlStr.Append(",").Append(SKDMX.Xh)
			SqlStr.Append(",'").Append(SKDMX.Rq.ToString(OC_format_DateTime)).Append("'")
			SqlStr.Append(",'").Append(SKDMX.Skqx).Append("'")
			SqlStr.Append(",'").Append(SKDMX.Zje).Append("'")
			SqlStr.Append(",'").Append(SKDMX.Sou_Qkje).Append("'")
			SqlStr.Append(",'").Append(SKDMX.Bcskje).Append("'")
			SqlStr.Append(",'").Append(SKDMX.BcQlje).Append("'")
			SqlStr.Append(",'").Append(SKDMX.New_Qkje).Append("'")
			SqlStr.Append(",'").Append(SKDMX.Ywlx).Append("'")
			SqlStr.Append(",'").Append(SKDMX.Ywlx_djbh).Append("'")
			SqlStr.Append(")")
			CNmain.RunSql(SqlStr.ToString)

			If SKDMX.Ywlx = YwDj_Type.Pf_zsd And SKDMX.Bcskje <> 0 Then

				Dim RQ_STR As String
				RQ_STR = ""
				' SKDZB is a structure, so IsNothing is False for it and RQ_STR always takes the
				' header date.
				If Not IsNothing(SKDZB) Then RQ_STR = SKDZB.Rq.ToString(OC_format_DateTime)
				CNmain.RunSql("update 批发总表 set 实际到款日期='" & RQ_STR & "' where 单据编号='" & SKDMX.Ywlx_djbh & "'")

			End If
			Return True
		Catch ex As Exception
			MessageBox.Show("收款单明表增加失败！" & vbCrLf & vbCrLf & ex.Message)
			Return False
		End Try
	End Function

	''' <summary>
	''' Removes the receipt created for a source document, found by the source type and number that
	''' Skd_Add stored rather than by the receipt's own number. It deletes the details and then the
	''' header. It then calls Crjjr_Del with the same pair, which also reverses the settlement
	''' method total. Only the first matching receipt is read.
	''' </summary>
	Public Function Skd_Del(ByVal DjType As String, ByVal DjType_djbh As String) As Boolean
		Dim RD As OleDb.OleDbDataReader = Nothing
		Try
			Dim Djbh As String = ""

			SqlStr = New System.Text.StringBuilder
			SqlStr.Append("select  单据编号 from 收款单 where 单据类型='" & DjType & "' and 单据类型_单据编号='" & DjType_djbh & "'")
			CNmain.RunSql(SqlStr.ToString, RD)
			If RD.HasRows = True Then
				RD.Read()
				Djbh = RD("单据编号")
			End If

			' The reader is closed before the deletes because an open data reader occupies its
			' connection. Finally closes it again if an exception came first.
			If IsNothing(RD) = False Then RD.Close()

			CNmain.RunSql("delete * FROM 收款单明细 where 单据编号='" + Djbh + "'")
			CNmain.RunSql("delete * from 收款单 where 单据编号='" + Djbh + "'")

			If Not Crjjr_Del(DjType, DjType_djbh) Then Return False

			Return True
		Catch ex As Exception
			MsgBox("撤消收款单时出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
			Return False
		Finally
			If IsNothing(RD) = False Then RD.Close()
		End Try
	End Function
#End Region


#Region "其它收入单"

	''' <summary>
	''' 预收单的作废操作（审核后）
	''' </summary>
	''' <param name="Ysk_djbh"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function Yskd_zf(ByVal Ysk_djbh As Object) As Boolean
		' Voids a prepayment receipt in two phases. The first phase has no transaction. It checks
		' OC_Check_Ygqx for 销售收款_作废 and loads the receipt. It refuses when the receipt is missing,
		' already void, not of type YwDj_Type.Yskd, or fails Check_JZ_Date for its date. The
		' second phase runs inside a CNmain transaction: it calls Kh_Je_Chg, marks the receipt
		' void and writes an offsetting cash record. Ysk_djbh is an Object and is joined into the
		' SQL as text.
		Dim SqlStr As String = ""
		Dim RD As OleDb.OleDbDataReader = Nothing
		Dim DwType_Dwbh As String = ""


		Dim DjType As String = ""
		Dim Jsfs As String = ""
		Dim DjRq As Date = Now
		Dim zf As String = ""

		Dim je, ql, yef As Decimal

		Try
			If Not OC_Check_Ygqx("销售收款_作废", True, "") Then
				Return False
			End If

			'作废起步检查
			SqlStr = "select * from 收款单  where 单据编号='" & Ysk_djbh & "'"
			CNmain.RunSql(SqlStr, RD)
			If RD.HasRows = False Then
				MessageBox.Show("收款单不存在,不可以作废!")
				Return False
			End If

			RD.Read()
			' The fields are copied into locals before the reader closes, because the second phase
			' needs them after this Try has ended.
			DjType = RD("单据类型")
			DwType_Dwbh = RD("单位类型_单位编号")
			DjRq = OC_DbFiledVal_Ret_DateVal(RD("日期"))
			Jsfs = OC_DbFiledVal_Ret_StrVal(RD("结算方式"))

			je = OC_DbFiledVal_Ret_DecimalVal(RD("收款金额"))
			ql = OC_DbFiledVal_Ret_DecimalVal(RD("去零金额"))
			yef = OC_DbFiledVal_Ret_DecimalVal(RD("从预收款中扣除"))


			zf = OC_DbFiledVal_Ret_StrVal(RD("作废"))
			RD.Close()

			' All checks run before BeginTransaction, so a refusal returns with nothing to roll
			' back.
			If zf = YwDj_Zt.ZFDJ Then
				MessageBox.Show("当前单据已经作废,不可以再次作废!")
				Return False
			End If

			If Not DjType = YwDj_Type.Yskd Then
				MessageBox.Show("当前单据不是预收单,操作失败!")
				Return False
			End If

			If Not Check_JZ_Date(DjRq) Then
				Return False
			End If

		Catch ex As Exception
			MessageBox.Show("检查预收款的作废操作失败!" & vbCrLf & ex.Message)

			Return False
		Finally
			If IsNothing(RD) = False Then RD.Close()
		End Try

		'作废处理
		CNmain.BeginTransaction()
		' Everything from here runs inside the transaction opened just above. An exception is
		' caught below and rolled back.
		Try

			'余额调整


			Dim KH As New Class_Kh

			' Kh_Je_Chg receives the negated 收款金额 in its fourth amount position and zeros
			' elsewhere. A False result jumps to ZF_ERR, which rolls back and returns False.
			If Not KH.Kh_Je_Chg(DwType_Dwbh, 0, 0, -je, 0) Then GoTo ZF_ERR

			'更新单据内容
			SqlStr = "update 收款单 set 作废='作废',操作说明='作废人:" & OC_Curr_Gh & "，时间：" & Now.ToString(OC_format_DateTime) & "'  where 单据编号='" & Ysk_djbh & "'"
			CNmain.RunSql(SqlStr)


			' Matching Skd_Add, a zero amount has no cash record to offset. Otherwise a record of
			' -je is added, and Crjjr_Add lowers the settlement method's 金额 by je. For example, a
			' 500 prepayment gets a -500 record, and the method total drops by 500.
			If Not je = 0 Then
				Dim CRJJR As New _DJStruct_Crjjr
				CRJJR.DjType = YwDj_Type.Yskd
				CRJJR.DjType_djbh = Ysk_djbh
				CRJJR.Jsr = OC_Curr_Gh '经手人
				CRJJR.gh = OC_Curr_Gh
				CRJJR.Hykh = ""
				CRJJR.je = -je
				CRJJR.StoreName = OC_Curr_StoreName
				CRJJR.Jsfs = Jsfs
				CRJJR.Rq = DjRq
				CRJJR.Ywy = ""
				CRJJR.Bz = "预收款单作废，作废人:" + OC_Curr_Gh + "，时间：" + Now.ToString(OC_format_DateTime)
				CRJJR.Jqbh = OC_Curr_jqbh
				If Not Crjjr_Add(CRJJR) Then Return ""
			End If

			CNmain.Commit()
			Return True
		Catch ex As Exception
			CNmain.Rollback()
			MsgBox("预收款单作废操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
			Return False
		Finally

		End Try
' Reached only by GoTo after a failed amount change. The commit and exception paths return before
' this label.
ZF_ERR:
		CNmain.Rollback()
		Return False
	End Function

	''' <summary>
	''' Supplier-side mirror of Yskd_zf. It performs the same checks, using the 采购付款_作废 right and
	''' type YwDj_Type.Yfkd against [付款单]. Inside a transaction it then calls Gys_Je_Chg with the
	''' negated 付款金额 in the fourth position, marks the payment void and writes a cash record.
	''' </summary>
	Public Function Yfkd_zf(ByVal yfk_djbh As Object) As Boolean
		Dim SqlStr As String = ""
		Dim RD As OleDb.OleDbDataReader = Nothing
		Dim DwType_Dwbh As String = ""


		Dim DjType As String = ""
		Dim Jsfs As String = ""
		Dim DjRq As Date = Now
		Dim zf As String = ""

		Dim je, ql, yef As Decimal

		Try
			If Not OC_Check_Ygqx("采购付款_作废", True, "") Then
				Return False
			End If


			'作废起步检查
			SqlStr = "select * from 付款单  where 单据编号='" & yfk_djbh & "'"
			CNmain.RunSql(SqlStr, RD)
			If RD.HasRows = False Then
				MessageBox.Show("付款单不存在,不可以作废!")
				Return False
			End If

			RD.Read()
			DjType = RD("单据类型")
			DwType_Dwbh = RD("单位类型_单位编号")
			DjRq = OC_DbFiledVal_Ret_DateVal(RD("日期"))

			Jsfs = OC_DbFiledVal_Ret_StrVal(RD("结算方式"))

			je = OC_DbFiledVal_Ret_DecimalVal(RD("付款金额"))
			ql = OC_DbFiledVal_Ret_DecimalVal(RD("去零金额"))
			yef = OC_DbFiledVal_Ret_DecimalVal(RD("从预付款中扣除"))

			zf = OC_DbFiledVal_Ret_StrVal(RD("作废"))
			RD.Close()

			If zf = YwDj_Zt.ZFDJ Then
				MessageBox.Show("当前单据已经作废,不可以再次作废!")
				Return False
			End If

			If Not DjType = YwDj_Type.Yfkd Then
				MessageBox.Show("当前单据不是预付单,操作失败!")
				Return False
			End If

			If Not Check_JZ_Date(DjRq) Then
				Return False
			End If

		Catch ex As Exception
			MessageBox.Show("检查预付款的作废操作失败!" & vbCrLf & ex.Message)
			Return False
		Finally
			If IsNothing(RD) = False Then RD.Close()
		End Try

		'作废处理

		CNmain.BeginTransaction()
		Try

			'余额调整
			Dim GYS As New Class_GYS

			If Not GYS.Gys_Je_Chg(DwType_Dwbh, 0, 0, -je, 0) Then GoTo ZF_ERR

			'更新单据内容
			SqlStr = "update 付款单 set 作废='作废',操作说明='作废人:" & OC_Curr_Gh & "，时间：" & Now.ToString(OC_format_DateTime) & "'  where 单据编号='" & yfk_djbh & "'"
			CNmain.RunSql(SqlStr)

			' Fkd_Add stores payments as negative cash records, so the offset here is +je. For
			' example, a 300 payment saved as -300 is matched by +300, and the method's 金额 rises
			' by 300.
			If Not je = 0 Then
				Dim CRJJR As New _DJStruct_Crjjr
				CRJJR.DjType = YwDj_Type.Yfkd
				CRJJR.DjType_djbh = yfk_djbh
				CRJJR.Jsr = OC_Curr_Gh '经手人
				CRJJR.gh = OC_Curr_Gh
				CRJJR.Hykh = ""
				CRJJR.je = je
				CRJJR.StoreName = OC_Curr_StoreName
				CRJJR.Jsfs = Jsfs
				CRJJR.Rq = DjRq
				CRJJR.Ywy = ""
				CRJJR.Bz = "预付款单作废，作废人:" + OC_Curr_Gh + "，时间：" + Now.ToString(OC_format_DateTime)
				CRJJR.Jqbh = OC_Curr_jqbh
				If Not Crjjr_Add(CRJJR) Then Return ""
			End If

			CNmain.Commit()
			Return True
		Catch ex As Exception
			CNmain.Rollback()
			MsgBox("预付款单作废操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
			Return False
		Finally

		End Try
ZF_ERR:
		CNmain.Rollback()
		Return False
	End Function

	'收款单作废 '非采购退货处理
	Public Function Skd_zf(ByVal skd_djbh As String) As Boolean
		' Voids an ordinary receipt and undoes its effect on every linked business document. Phase
		' one checks the right, state, type and date. It then walks the detail lines and refuses
		' if a linked wholesale document is missing or void, or a linked 其它收入 or 费用支出 document is
		' missing. Phase two reloads the details into arrays. In one transaction it then restores
		' each linked document's amounts, calls Kh_Je_Chg, marks the receipt void and offsets its
		' cash record.
		Dim SqlStr As String = ""
		Dim RD As OleDb.OleDbDataReader = Nothing
		Dim RD1 As OleDb.OleDbDataReader = Nothing
		Dim RD2 As OleDb.OleDbDataReader = Nothing

		Dim DwType_Dwbh As String = ""
		Dim DjType As String = ""
		Dim Jsfs As String = ""
		Dim DjRq As Date = Now

		Dim je, ql, yef As Decimal 'yef 从预收款中扣除
		Dim zf As String = ""
		Try
			If Not OC_Check_Ygqx("销售收款_作废", True, "") Then
				Return False
			End If


			SqlStr = "select * from 收款单  where 单据编号='" & skd_djbh & "'"
			CNmain.RunSql(SqlStr, RD)
			If RD.HasRows = False Then
				MessageBox.Show("收款单不存在,不可以作废!")
				Return False
			End If

			RD.Read()
			DjType = RD("单据类型")
			DwType_Dwbh = RD("单位类型_单位编号")
			DjRq = OC_DbFiledVal_Ret_DateVal(RD("日期"))
			Jsfs = OC_DbFiledVal_Ret_StrVal(RD("结算方式"))

			je = OC_DbFiledVal_Ret_DecimalVal(RD("收款金额"))
			ql = OC_DbFiledVal_Ret_DecimalVal(RD("去零金额"))
			yef = OC_DbFiledVal_Ret_DecimalVal(RD("从预收款中扣除"))
			zf = OC_DbFiledVal_Ret_StrVal(RD("作废"))

			RD.Close()

			If zf = YwDj_Zt.ZFDJ Then
				MessageBox.Show("当前单据已经作废,不可以再次作废!")
				Return False
			End If

			If Not DjType = YwDj_Type.Skd Then
				MessageBox.Show("当前单据不是收款单,操作失败!")
				Return False
			End If


			If Not Check_JZ_Date(DjRq) Then
				Return False
			End If

			SqlStr = "select * from 收款单明细 where 单据编号='" & skd_djbh & "'"
			CNmain.RunSql(SqlStr, RD1)
			' A receipt with no detail lines cannot be voided, so phase two expects at least one
			' line to restore.
			If RD1.HasRows = False Then
				MessageBox.Show("当前收款单没有收款单据明细,不可以作废!")
				Return False
			End If

			Dim YW_djbh, YW_type As String

			While RD1.Read
				YW_djbh = RD1("业务单据编号")
				YW_type = RD1("业务类型")

				' Only wholesale, 其它收入 and 费用支出 lines are checked here; a line of any other type
				' passes. The restore loop below treats every type other than Qtsr and Fyzc as a
				' [批发总表] document.
				Select Case YW_type
					Case YwDj_Type.Pf_zsd, YwDj_Type.Pf_cjtzd '收款单 可能 有 批发 销售
						SqlStr = "select 作废 from 批发总表 where 单据编号='" & YW_djbh & "'"
						CNmain.RunSql(SqlStr, RD2)
						If RD2.HasRows = False Then
							MessageBox.Show("批发单据：" & YW_djbh & " 不存在，操作失败！")
							Return False
						End If

						RD2.Read()


						' Compared with the literal 作废, the same text the void routines in this
						' module write into 作废.
						If RD2("作废") = "作废" Then
							MessageBox.Show("批发销售，单号：" & YW_djbh & " 已作废，操作失败！")
							Return False
						End If

						RD2.Close()
					Case YwDj_Type.Qtsr
						SqlStr = "select 单据编号 from 其它收入 where 单据编号='" & YW_djbh & "'"
						CNmain.RunSql(SqlStr, RD2)

						If RD2.HasRows = False Then
							MessageBox.Show("其它收入，单号：" & YW_djbh & " 不存在，操作失败！")
							Return False
						End If

						RD2.Close()

					Case YwDj_Type.Fyzc
						SqlStr = "select 单据编号 from 费用支出 where 单据编号='" & YW_djbh & "'"
						CNmain.RunSql(SqlStr, RD2)

						If RD2.HasRows = False Then
							MessageBox.Show("费用支出，单号：" & YW_djbh & " 不存在，操作失败！")
							Return False
						End If

						RD2.Close()

				End Select
			End While
			RD1.Close()

		Catch ex As Exception
			MessageBox.Show("检查收款明细里的单据失败!" & vbCrLf & ex.Message)
			Return False
		Finally
			If IsNothing(RD) = False Then RD.Close()
			If IsNothing(RD1) = False Then RD1.Close()
			If IsNothing(RD2) = False Then RD2.Close()
		End Try

		' rec_num starts at -1, and each row grows the four parallel arrays by one with ReDim
		' Preserve. Index i therefore holds the same detail line in all four arrays, and rec_num
		' ends as the last index.
		Dim rec_num As Integer = -1
		Dim DC_YW_djbh(), DC_YW_Type() As String
		Dim DC_YW_SKje(), DC_YW_QLje() As Decimal



		' The details are read a second time, after phase one has closed its readers.
		SqlStr = "select * from 收款单明细 where 单据编号='" & skd_djbh & "'"
		CNmain.RunSql(SqlStr, RD1)
		While RD1.Read
			rec_num += 1
			ReDim Preserve DC_YW_djbh(rec_num)
			ReDim Preserve DC_YW_Type(rec_num)
			ReDim Preserve DC_YW_SKje(rec_num)
			ReDim Preserve DC_YW_QLje(rec_num)
			DC_YW_djbh(rec_num) = RD1("业务单据编号")
			DC_YW_Type(rec_num) = RD1("业务类型")
			DC_YW_SKje(rec_num) = OC_DbFiledVal_Ret_DecimalVal(RD1("本次收款"))
			DC_YW_QLje(rec_num) = OC_DbFiledVal_Ret_DecimalVal(RD1("本次去零"))
		End While
		RD1.Close()

		' The restore loop, the amount change, the void mark and the cash record form one
		' transaction. An exception rolls all of them back, and a failed Kh_Je_Chg does the same
		' through ZF_ERR.
		CNmain.BeginTransaction()
		Try

			'0、金额还原
			For i = 0 To rec_num
				' A local string SqlStr hides the module field, so the shared builder is reached
				' through the module name.
				Mdl_金额_收款单_付款单.SqlStr = New Text.StringBuilder


				Select Case DC_YW_Type(i)
					Case YwDj_Type.Qtsr
						' Customer 其它收入 receipts are saved with negated amounts (QTSLD_Add passes
						' -Skje and -Qlje), so the stored values are multiplied by -1 to get the
						' amounts to take back. For example, stored -100 and -2 give [已收款]-100,
						' [去零]-2 and [应收款]+102. & binds looser than + and *, so the sum is
						' computed before it is joined into the text.
						Mdl_金额_收款单_付款单.SqlStr.Append("update [其它收入] set [已收款]=[已收款] - " & DC_YW_SKje(i) * -1 & " ,[去零]=[去零] - " & DC_YW_QLje(i) * -1 & " ,[应收款]=[应收款] + " & DC_YW_SKje(i) * -1 + DC_YW_QLje(i) * -1 & "  where [单据编号]='" & DC_YW_djbh(i) & "'")
					Case YwDj_Type.Fyzc
						' Customer expense receipts hold positive amounts (FYZCD_Add copies Fkje
						' and Qlje as they are). They are subtracted from [已付款] and [去零] and added
						' back to [应付款] unchanged.
						Mdl_金额_收款单_付款单.SqlStr.Append("update [费用支出] set [已付款]=[已付款] - " & DC_YW_SKje(i) & " ,[去零]=[去零] - " & DC_YW_QLje(i) & " ,[应付款]=[应付款] + " & DC_YW_SKje(i) + DC_YW_QLje(i) & " where [单据编号]='" & DC_YW_djbh(i) & "'")
					Case Else
						' Wholesale documents are restored by subtracting the collected and
						' rounding amounts and adding both back to the outstanding amount. For
						' example, 本次收款 300 and 本次去零 5 raise [应收款] by 305.
						Mdl_金额_收款单_付款单.SqlStr.Append("update [批发总表] set [已收款]=[已收款] - " & DC_YW_SKje(i) & " ,[去零]=[去零] - " & DC_YW_QLje(i) & " ,[应收款]=[应收款] + " & DC_YW_SKje(i) + DC_YW_QLje(i) & "  where [单据编号]='" & DC_YW_djbh(i) & "'")
				End Select

				CNmain.RunSql(Mdl_金额_收款单_付款单.SqlStr.ToString)

			Next


			' The call below passes 0, -(je + yef), yef and -ql. For example, 收款金额 100, 从预收款中扣除 20
			' and 去零 2 give 0, -120, 20 and -2. A False result jumps to ZF_ERR for a rollback.
			Dim kh As New Class_Kh
			'1、客户余额调整
			If Not kh.Kh_Je_Chg(DwType_Dwbh, 0, -(je + yef), yef, -ql) Then GoTo ZF_ERR

			'2、更新单据内容
			SqlStr = "update 收款单 set 作废='作废',操作说明='作废人:" & OC_Curr_Gh & "，时间：" & Now.ToString(OC_format_DateTime) & "'   where 单据编号='" & skd_djbh & "'"
			CNmain.RunSql(SqlStr)


			' Receipts saved through Skd_Add carry a cash record of +je, so -je offsets it and
			' lowers the settlement method's 金额 by the same amount.
			If Not je = 0 Then
				Dim CRJJR As New _DJStruct_Crjjr
				CRJJR.DjType = YwDj_Type.Skd
				CRJJR.DjType_djbh = skd_djbh
				CRJJR.Jsr = OC_Curr_Gh '经手人
				CRJJR.gh = OC_Curr_Gh
				CRJJR.Hykh = ""
				CRJJR.je = -je
				CRJJR.StoreName = OC_Curr_StoreName
				CRJJR.Jsfs = Jsfs
				CRJJR.Rq = DjRq
				CRJJR.Ywy = ""
				CRJJR.Bz = "收款单作废，作废人:" + OC_Curr_Gh + "，时间：" + Now.ToString(OC_format_DateTime)
				CRJJR.Jqbh = OC_Curr_jqbh
				If Not Crjjr_Add(CRJJR) Then Return ""
			End If

			CNmain.Commit()
			Return True
		Catch ex As Exception
			CNmain.Rollback()
			MsgBox("收款单作废操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
			Return False
		Finally

		End Try
ZF_ERR:
		CNmain.Rollback()
		Return False
	End Function

	'付款作废
	Public Function Fkd_zf(ByVal fkd_djbh As String) As Boolean
		' Payment counterpart of Skd_zf. It validates the payment and its linked 进货总表, 其它收入 and
		' 费用支出 documents. In one transaction it then restores each linked document, calls
		' Gys_Je_Chg with 0, -(je + yef), yef and -ql, marks the payment void and writes a +je
		' cash record.
		Dim SqlStr As String = ""
		Dim RD As OleDb.OleDbDataReader = Nothing
		Dim RD1 As OleDb.OleDbDataReader = Nothing
		Dim RD2 As OleDb.OleDbDataReader = Nothing

		Dim DwType_Dwbh As String = ""
		Dim DjType As String = ""
		Dim Jsfs As String = ""
		Dim DjRq As Date = Now

		Dim je, ql, yef As Decimal

		Dim zf As String = ""

		Try
			If Not OC_Check_Ygqx("采购付款_作废", True, "") Then
				Return False
			End If


			SqlStr = "select * from 付款单  where 单据编号='" & fkd_djbh & "'"
			CNmain.RunSql(SqlStr, RD)
			If RD.HasRows = False Then
				MessageBox.Show("付款单不存在,不可以作废!")
				Return False
			End If

			RD.Read()
			DjType = RD("单据类型")
			DwType_Dwbh = RD("单位类型_单位编号")
			DjRq = OC_DbFiledVal_Ret_DateVal(RD("日期"))
			Jsfs = OC_DbFiledVal_Ret_StrVal(RD("结算方式"))

			je = OC_DbFiledVal_Ret_DecimalVal(RD("付款金额"))
			ql = OC_DbFiledVal_Ret_DecimalVal(RD("去零金额"))
			yef = OC_DbFiledVal_Ret_DecimalVal(RD("从预付款中扣除"))
			zf = OC_DbFiledVal_Ret_StrVal(RD("作废"))
			RD.Close()

			If zf = YwDj_Zt.ZFDJ Then
				MessageBox.Show("当前单据已经作废,不可以再次作废!")
				Return False
			End If

			If Not DjType = YwDj_Type.Fkd Then
				MessageBox.Show("当前单据不是付款单,操作失败!")
				Return False
			End If

			If Not Check_JZ_Date(DjRq) Then
				Return False
			End If


			SqlStr = "select * from 付款单明细 where 单据编号='" & fkd_djbh & "'"
			CNmain.RunSql(SqlStr, RD1)
			If RD1.HasRows = False Then
				MessageBox.Show("当前付款单没有付款单据明细,不可以作废!")
				Return False
			End If
			Dim YW_djbh, YW_type As String

			While RD1.Read
				YW_djbh = RD1("业务单据编号")
				YW_type = RD1("业务类型")

				Select Case YW_type
					Case YwDj_Type.Jh_zsd  '付款单 可能 是 进货 付
						SqlStr = "select 作废 from 进货总表 where 单据编号='" & YW_djbh & "'"
						CNmain.RunSql(SqlStr, RD2)
						If RD2.HasRows = False Then
							MessageBox.Show("进货单据：" & YW_djbh & " 不存在，操作失败！")
							Return False
						End If

						RD2.Read()


						' The purchase document is refused when its 作废 holds the literal 作废.
						If RD2("作废") = "作废" Then
							MessageBox.Show("进货销售，单号：" & YW_djbh & " 已作废，操作失败！")
							Return False
						End If

						RD2.Close()
					Case YwDj_Type.Qtsr
						SqlStr = "select 单据编号 from 其它收入 where 单据编号='" & YW_djbh & "'"
						CNmain.RunSql(SqlStr, RD2)

						If RD2.HasRows = False Then
							MessageBox.Show("其它收入，单号：" & YW_djbh & " 不存在，操作失败！")
							Return False
						End If

						RD2.Close()

					Case YwDj_Type.Fyzc
						SqlStr = "select 单据编号 from 费用支出 where 单据编号='" & YW_djbh & "'"
						CNmain.RunSql(SqlStr, RD2)

						If RD2.HasRows = False Then
							MessageBox.Show("费用支出，单号：" & YW_djbh & " 不存在，操作失败！")
							Return False
						End If

						RD2.Close()

				End Select
			End While
			RD1.Close()


		Catch ex As Exception
			MessageBox.Show("检查付款明细里的单据失败!" & vbCrLf & ex.Message)
			Return False
		Finally
			If IsNothing(RD) = False Then RD.Close()
			If IsNothing(RD1) = False Then RD1.Close()
			If IsNothing(RD2) = False Then RD2.Close()
		End Try

		Dim rec_num As Integer = -1
		Dim DC_YW_djbh(), DC_YW_Type() As String
		Dim DC_YW_FKje(), DC_YW_QLje() As Decimal

		SqlStr = "select * from 付款单明细 where 单据编号='" & fkd_djbh & "'"
		CNmain.RunSql(SqlStr, RD1)
		While RD1.Read
			rec_num += 1
			ReDim Preserve DC_YW_djbh(rec_num)
			ReDim Preserve DC_YW_Type(rec_num)
			ReDim Preserve DC_YW_FKje(rec_num)
			ReDim Preserve DC_YW_QLje(rec_num)
			DC_YW_djbh(rec_num) = RD1("业务单据编号")
			DC_YW_Type(rec_num) = RD1("业务类型")
			DC_YW_FKje(rec_num) = OC_DbFiledVal_Ret_DecimalVal(RD1("本次付款"))
			DC_YW_QLje(rec_num) = OC_DbFiledVal_Ret_DecimalVal(RD1("本次去零"))
		End While
		RD1.Close()

		' Same transaction scope as in Skd_zf: the restore loop, Gys_Je_Chg, the void mark and the
		' cash record commit or roll back together.
		CNmain.BeginTransaction()
		Try


			'0、金额还原
			For i = 0 To rec_num
				Mdl_金额_收款单_付款单.SqlStr = New Text.StringBuilder


				Select Case DC_YW_Type(i)
					Case YwDj_Type.Qtsr
						' Supplier 其它收入 payments hold positive amounts (QTSLD_Add copies Skje and
						' Qlje into the payment). They are subtracted from [已收款] and [去零] and
						' added back to [应收款] as stored.
						Mdl_金额_收款单_付款单.SqlStr.Append("update [其它收入] set [已收款]=[已收款] - " & DC_YW_FKje(i) & " ,[去零]=[去零] - " & DC_YW_QLje(i) & " ,[应收款]=[应收款] + " & DC_YW_FKje(i) + DC_YW_QLje(i) & " where [单据编号]='" & DC_YW_djbh(i) & "'")
					Case YwDj_Type.Fyzc
						' Supplier expense payments are saved negated (FYZCD_Add passes -Fkje and
						' -Qlje), so the stored values are multiplied by -1. For example, stored
						' -80 and -1 give [已付款]-80, [去零]-1 and [应付款]+81.
						Mdl_金额_收款单_付款单.SqlStr.Append("update [费用支出] set [已付款]=[已付款] - " & DC_YW_FKje(i) * -1 & " ,[去零]=[去零] - " & DC_YW_QLje(i) * -1 & " ,[应付款]=[应付款] + " & DC_YW_FKje(i) * -1 + DC_YW_QLje(i) * -1 & " where [单据编号]='" & DC_YW_djbh(i) & "'")
					Case Else
						' Every type other than Qtsr and Fyzc is treated as a purchase document in
						' [进货总表], restored the same way as wholesale in Skd_zf.
						Mdl_金额_收款单_付款单.SqlStr.Append("update [进货总表] set [已付款]=[已付款] - " & DC_YW_FKje(i) & " ,[去零]=[去零] - " & DC_YW_QLje(i) & " ,[应付款]=[应付款] + " & DC_YW_FKje(i) + DC_YW_QLje(i) & " where [单据编号]='" & DC_YW_djbh(i) & "'")

				End Select

				CNmain.RunSql(Mdl_金额_收款单_付款单.SqlStr.ToString)

			Next

			Dim GYS As New Class_GYS
			If Not GYS.Gys_Je_Chg(DwType_Dwbh, 0, -(je + yef), yef, -ql) Then GoTo ZF_ERR

			SqlStr = "update 付款单 set 作废='作废',操作说明='作废人:" & OC_Curr_Gh & "，时间：" & Now.ToString(OC_format_DateTime) & "'  where 单据编号='" & fkd_djbh & "'"
			CNmain.RunSql(SqlStr)

			If Not je = 0 Then
				Dim CRJJR As New _DJStruct_Crjjr
				CRJJR.DjType = YwDj_Type.Fkd
				CRJJR.DjType_djbh = fkd_djbh
				CRJJR.Jsr = OC_Curr_Gh '经手人
				CRJJR.gh = OC_Curr_Gh
				CRJJR.Hykh = ""
				' +je cancels the -je that Fkd_Add wrote when the payment was saved.
				CRJJR.je = je
				CRJJR.StoreName = OC_Curr_StoreName
				CRJJR.Jsfs = Jsfs
				CRJJR.Rq = DjRq
				CRJJR.Ywy = ""
				CRJJR.Bz = "付款单作废，作废人:" + OC_Curr_Gh + "，时间：" + Now.ToString(OC_format_DateTime)
				CRJJR.Jqbh = OC_Curr_jqbh
				If Not Crjjr_Add(CRJJR) Then Return ""
			End If

			CNmain.Commit()
			Return True
		Catch ex As Exception
			CNmain.Rollback()
			MsgBox("付款单作废操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
			Return False
		Finally

		End Try
ZF_ERR:
		CNmain.Rollback()
		Return False
	End Function

	''' <summary>
	''' Saves a complete payment and returns its number, or an empty string on failure. The order
	''' follows Skd_Add: choose the number (with the same QCJZ_ rule), write the cash record when
	''' Fkje is not 0, write the header, then write the details stamped with the header's number.
	''' </summary>
	Public Function Fkd_Add(ByVal Fkdzb As _DJStruct_Fkd_ZB, Optional ByVal Fkdmx() As _DJStruct_Fkd_mx = Nothing) As String

		Try

			Dim CRJJR As _DJStruct_Crjjr

			If Fkdzb.DjType_djbh = "QCJZ_" + Fkdzb.DwType_Dwbh Then
				Fkdzb.djbh = "QCJZ_" + Fkdzb.DwType_Dwbh
			Else
				Fkdzb.djbh = GetORSet_New_Djbh(YwDj_Type.Fkd, True, True) '付款单的单据编号
			End If

			If Fkdzb.djbh = "" Then Return ""

			If Not Fkdzb.Fkje = 0 Then
				CRJJR = New _DJStruct_Crjjr
				CRJJR.DjType = Fkdzb.DjType
				If Not Fkdzb.DjType_djbh = "" Then
					CRJJR.DjType_djbh = Fkdzb.DjType_djbh
				Else
					CRJJR.DjType_djbh = Fkdzb.djbh
				End If

				CRJJR.Jsr = Fkdzb.Jsr '经手人
				CRJJR.gh = Fkdzb.Gh
				CRJJR.Hykh = ""
				' Payments leave the till, so the cash record is negated, and Crjjr_Add lowers the
				' settlement method's 金额 by Fkje. For example, Fkje 300 gives a record of -300.
				CRJJR.je = Fkdzb.Fkje * -1
				CRJJR.StoreName = Fkdzb.StoreName
				CRJJR.Jsfs = Fkdzb.Jsfs
				' The date is formatted to text and converted back to a Date on assignment, so
				' only what OC_format_DateTime keeps survives.
				CRJJR.Rq = Fkdzb.Rq.ToString(OC_format_DateTime)
				CRJJR.Ywy = ""
				CRJJR.Bz = Fkdzb.Bz
				CRJJR.Jqbh = Fkdzb.Jqbh
				If Not Crjjr_Add(CRJJR) Then Return ""
			End If

			If FKD_ADD_ZB(Fkdzb) = False Then Return ""

			If Not Fkdmx Is Nothing Then
				For i = 0 To Fkdmx.GetUpperBound(0)
					Fkdmx(i).djbh = Fkdzb.djbh
					If Not FKD_ADD_MX(Fkdmx(i)) Then Return ""
				Next
			End If

			Return Fkdzb.djbh
		Catch ex As Exception
			MsgBox("保存付款单时出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
			Return ""
		End Try
	End Function

	''' <summary>
	''' Inserts the payment header, mirroring SKD_ADD_ZB with the payment columns. It returns an
	''' Object holding True or False and defaults a blank 作废 state to YwDj_Zt.YXDJ. Unlike the
	''' receipt header, it does not stamp a date on any linked document.
	''' </summary>
	Public Function FKD_ADD_ZB(ByVal FKDZB As _DJStruct_Fkd_ZB)
		Try


			If IsNothing(FKDZB.ZF_state) = True Then FKDZB.ZF_state = YwDj_Zt.YXDJ
			If FKDZB.ZF_state = "" Then FKDZB.ZF_state = YwDj_Zt.YXDJ
			If IsNothing(FKDZB.cz_bz) = True Then FKDZB.cz_bz = ""

			SqlStr = New Text.StringBuilder

			SqlStr.Append("insert into [付款单] (单据编号,日期,单位类型,单位类型_单位编号,付款金额,从预付款中扣除,去零金额,单据金额,单据备注,结算方式,单据类型,单据类型_单据编号,经手人,工号,业务员,门店名称,机器编号,作废,操作说明) values (")
			SqlStr.Append("'").Append(FKDZB.djbh).Append("'")
			SqlStr.Append(",'").Append(FKDZB.Rq.ToString(OC_format_DateTime)).Append("'")
			SqlStr.Append(",'").Append(FKDZB.DwType).Append("'")
			SqlStr.Append(",'").Append(FKDZB.DwType_Dwbh).Append("'")
			SqlStr.Append(",").Append(FKDZB.Fkje)
			SqlStr.Append(",").Append(FKDZB.Dec_YFkje)
			SqlStr.Append(",").Append(FKDZB.Qlje)
			SqlStr.Append(",").Append(FKDZB.DjJe)
			SqlStr.Append(",'").Append(Replace(FKDZB.Bz, "'", "''")).Append("'")
			SqlStr.Append(",'").Append(FKDZB.Jsfs).Append("'")
			SqlStr.Append(",'").Append(FKDZB.DjType).Append("'")
			SqlStr.Append(",'").Append(FKDZB.DjType_djbh).Append("'")
			SqlStr.Append(",'").Append(FKDZB.Jsr).Append("'")
			SqlStr.Append(",'").Append(FKDZB.Gh).Append("'")
			SqlStr.Append(",'").Append(FKDZB.Ywy).Append("'")
			SqlStr.Append(",'").Append(FKDZB.StoreName).Append("'")
			SqlStr.Append(",'").Append(FKDZB.Jqbh).Append("'")
			SqlStr.Append(",'").Append(FKDZB.ZF_state).Append("'")
			SqlStr.Append(",'").Append(FKDZB.cz_bz).Append("'")
			SqlStr.Append(")")
			CNmain.RunSql(SqlStr.ToString)
			Return True
		Catch ex As Exception
			MessageBox.Show("付款单总表增加失败！" & vbCrLf & vbCrLf & ex.Message)
			Return False
		End Try
	End Function

	''' <summary>
	''' Inserts one payment detail line, with amounts quoted as in SKD_ADD_MX. No linked document is
	''' touched.
	''' </summary>
	Public Function FKD_ADD_MX(ByVal FKDMX As _DJStruct_Fkd_mx) As Boolean
		Try
			SqlStr = New Text.StringBuilder

			SqlStr.Append("insert into [付款单明细] (单据编号,序号,日期,付款期限,总金额,原欠款金额,本次付款,本次去零,余下欠款,业务类型,业务单据编号) values (")
			SqlStr.Append("'").Append(FKDMX.djbh).Append("'")
			SqlStr.Append(",").Append(FKDMX.Xh)
			SqlStr.Append(",'").Append(FKDMX.Rq.ToString(OC_format_DateTime)).Append("'")
			SqlStr.Append(",'").Append(FKDMX.Fkqx).Append("'")
			SqlStr.Append(",'").Append(FKDMX.Zje).Append("'")
			SqlStr.Append(",'").Append(FKDMX.Sou_Qkje).Append("'")
			SqlStr.Append(",'").Append(FKDMX.BcFkje).Append("'")
			SqlStr.Append(",'").Append(FKDMX.BcQlje).Append("'")
			SqlStr.Append(",'").Append(FKDMX.New_Qkje).Append("'")
			SqlStr.Append(",'").Append(FKDMX.Ywlx).Append("'")
			SqlStr.Append(",'").Append(FKDMX.Ywlx_djbh).Append("'")
			SqlStr.Append(")")
			CNmain.RunSql(SqlStr.ToString)
			Return True
		Catch ex As Exception
			MessageBox.Show("付款单明表增加失败！" & vbCrLf & vbCrLf & ex.Message)
			Return False
		End Try
	End Function

	''' <summary>
	''' Payment counterpart of Skd_Del. It finds the payment by source type and number, deletes its
	''' details and header, then removes the source-linked cash record through Crjjr_Del, which also
	''' reverses the settlement method total.
	''' </summary>
	Public Function fkd_Del(ByVal DjType As String, ByVal DjType_djbh As String) As Boolean
		Dim RD As OleDb.OleDbDataReader = Nothing
		Try
			Dim Djbh As String = ""

			SqlStr = New System.Text.StringBuilder
			SqlStr.Append("select  单据编号 from 付款单 where 单据类型='" & DjType & "' and 单据类型_单据编号='" & DjType_djbh & "'")
			CNmain.RunSql(SqlStr.ToString, RD)
			If RD.HasRows = True Then
				RD.Read()
				Djbh = RD("单据编号")
			End If
			If IsNothing(RD) = False Then RD.Close()
			CNmain.RunSql("delete *  from 付款单明细 where 单据编号='" + Djbh + "'")
			CNmain.RunSql("delete *  from 付款单 where 单据编号='" + Djbh + "'")

			If Not Crjjr_Del(DjType, DjType_djbh) Then Return False

			Return True
		Catch ex As Exception
			MsgBox("撤消付款单时出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
			Return False
		Finally
			If IsNothing(RD) = False Then RD.Close()
		End Try
	End Function

	''' <summary>
	''' Saves a 其它收入 document whose lines come as an array. Each element is inserted as its own row
	''' of [其它收入]. The amount change and the optional settlement use only element 0's unit, totals
	''' and remark, so every element must carry the same header values. An empty array skips the
	''' loop, then fails on QTSLD(0) and ends in the Catch with False. No transaction is opened
	''' here.
	''' </summary>
	Public Function QTSLD_Add(ByVal QTSLD() As _DJStruct_QTSLd, ByVal SKD_Add_Flag As Boolean) As Boolean
		Try

			Dim SKDmx As _DJStruct_Skd_mx
			Dim FKDFMX As _DJStruct_Fkd_mx
			For i = 0 To QTSLD.GetUpperBound(0)

				SqlStr = New Text.StringBuilder

				SqlStr.Append("insert into [其它收入] (")
				SqlStr.Append("单位类型,单位类型_单位编号,单据编号,日期, 制单人, 经手人, 门店名称, 合计金额,已收款,去零,应收款,发票单号,单据备注,结算方式,收入类别,摘要,金额,机器编号)")
				SqlStr.Append(" values (")
				SqlStr.Append("'").Append(QTSLD(i).DwType).Append("'")
				SqlStr.Append(",'").Append(QTSLD(i).DwType_Dwbh).Append("'")
				SqlStr.Append(",'").Append(QTSLD(i).djbh).Append("'")
				SqlStr.Append(",'").Append(QTSLD(i).rq.ToString(OC_format_DateTime)).Append("'")
				SqlStr.Append(",'").Append(QTSLD(i).zdr).Append("'")
				SqlStr.Append(",'").Append(QTSLD(i).jsr).Append("'")
				SqlStr.Append(",'").Append(QTSLD(i).StoreName).Append("'")
				SqlStr.Append(",").Append(QTSLD(i).hjje)
				SqlStr.Append(",").Append(QTSLD(i).Skje)
				SqlStr.Append(",").Append(QTSLD(i).Qlje)
				SqlStr.Append(",").Append(QTSLD(i).YSkje)
				SqlStr.Append(",'").Append(QTSLD(i).fpdh).Append("'")
				SqlStr.Append(",'").Append(Replace(QTSLD(i).djbz, "'", "''")).Append("'")
				SqlStr.Append(",'").Append(QTSLD(i).jsfs).Append("'")
				SqlStr.Append(",'").Append(QTSLD(i).sllb).Append("'")
				SqlStr.Append(",'").Append(Replace(QTSLD(i).bz, "'", "''")).Append("'")
				SqlStr.Append(",").Append(QTSLD(i).je)
				'2013.05.30加入机器编号
				SqlStr.Append(",'").Append(QTSLD(i).Jqbh).Append("'")


				SqlStr.Append(")")

				CNmain.RunSql(SqlStr.ToString)
			Next
			' Customers get the negated total, collected and rounding amounts; suppliers below get
			' them positive. QTSLD_DEL applies the opposite signs to undo this. For example, hjje
			' 100 for a customer passes -100 here and +100 there.
			If QTSLD(0).DwType = "客户" Then
				Dim KH As New Class_Kh
				If Not KH.Kh_Je_Chg(QTSLD(0).DwType_Dwbh, -QTSLD(0).hjje, -QTSLD(0).Skje, 0, -QTSLD(0).Qlje) Then Return False
			End If
			If QTSLD(0).DwType = "供应商" Then
				Dim GYS As New Class_GYS
				If Not GYS.Gys_Je_Chg(QTSLD(0).DwType_Dwbh, QTSLD(0).hjje, QTSLD(0).Skje, 0, QTSLD(0).Qlje) Then Return False
			End If

			' With SKD_Add_Flag set, settlement is recorded at save time: a payment for a
			' supplier, a receipt for any other unit.
			If SKD_Add_Flag Then


				If QTSLD(0).DwType = "供应商" Then
					Dim SKDfmx As _DJStruct_Fkd_ZB
					' Assigning Nothing clears every field of the structure. Fields never set
					' here, such as Gh and Ywy, stay Nothing, and appending Nothing to the builder
					' adds no text.
					SKDfmx = Nothing
					SKDfmx.djbh = ""
					SKDfmx.Bz = QTSLD(0).djbz & "_单保存时结款"


					SKDfmx.DjType = YwDj_Type.Qtsr
					SKDfmx.DjType_djbh = QTSLD(0).djbh

					SKDfmx.DwType = QTSLD(0).DwType
					SKDfmx.DwType_Dwbh = QTSLD(0).DwType_Dwbh

					'其它收入单与采购付款单的对应关系_总单
					SKDfmx.DjJe = QTSLD(0).hjje
					' Supplier amounts are passed positive, so Fkd_Add turns Fkje into a negative
					' cash record.
					SKDfmx.Fkje = QTSLD(0).Skje
					SKDfmx.Qlje = QTSLD(0).Qlje
					SKDfmx.Dec_YFkje = 0
					SKDfmx.StoreName = QTSLD(0).StoreName
					SKDfmx.Jsr = QTSLD(0).zdr

					SKDfmx.Jsfs = QTSLD(0).jsfs

					SKDfmx.Rq = QTSLD(0).rq
					'2013.05.30加入机器编号
					SKDfmx.Jqbh = OC_Curr_jqbh

					SKDfmx.ZF_state = YwDj_Zt.YXDJ


					SKDfmx.cz_bz = ""


					'其它收入单与采购付款单的对应关系_分单
					FKDFMX.djbh = ""
					FKDFMX.Xh = 1
					FKDFMX.Rq = SKDfmx.Rq
					FKDFMX.Fkqx = ""
					FKDFMX.Zje = SKDfmx.DjJe

					FKDFMX.Sou_Qkje = FKDFMX.Zje
					FKDFMX.BcFkje = SKDfmx.Fkje
					FKDFMX.BcQlje = SKDfmx.Qlje
					' 余下欠款 is 总金额 minus 本次付款 minus 本次去零. For example, 100 - 95 - 5 = 0.
					FKDFMX.New_Qkje = FKDFMX.Zje - FKDFMX.BcFkje - FKDFMX.BcQlje

					FKDFMX.Ywlx = SKDfmx.DjType
					FKDFMX.Ywlx_djbh = SKDfmx.DjType_djbh

					Dim djbh As String = ""

					' Fkd_Add replaces the blank detail number with the new payment number.
					djbh = Fkd_Add(SKDfmx, {FKDFMX})
					If djbh = "" Then Return False
					Return True
				Else
					Dim SKDZB As _DJStruct_Skd_ZB
					SKDZB = Nothing
					SKDZB.djbh = ""
					SKDZB.Bz = QTSLD(0).djbz
					SKDZB.DjType = YwDj_Type.Qtsr
					SKDZB.DjType_djbh = QTSLD(0).djbh

					SKDZB.DwType = QTSLD(0).DwType
					SKDZB.DwType_Dwbh = QTSLD(0).DwType_Dwbh

					' Customer receipts carry negated amounts, which Skd_zf multiplies by -1 again
					' when restoring. Any unit type other than 客户 is treated as fully collected:
					' the whole hjje counts as received, with no rounding.
					Select Case QTSLD(0).DwType
						Case "客户"
							SKDZB.DjJe = -QTSLD(0).hjje
							SKDZB.Skje = -QTSLD(0).Skje
							SKDZB.Qlje = -QTSLD(0).Qlje
						Case Else
							SKDZB.DjJe = QTSLD(0).hjje
							SKDZB.Skje = QTSLD(0).hjje
							SKDZB.Qlje = 0
					End Select


					SKDZB.Dec_YSkje = 0
					SKDZB.StoreName = QTSLD(0).StoreName
					SKDZB.Jsr = QTSLD(0).zdr

					SKDZB.Jsfs = QTSLD(0).jsfs

					SKDZB.Rq = QTSLD(0).rq
					'2013.05.30加入机器编号
					SKDZB.Jqbh = OC_Curr_jqbh

					SKDZB.ZF_state = YwDj_Zt.YXDJ


					SKDZB.cz_bz = ""


					' Set to the source number here, but Skd_Add overwrites it with the receipt
					' number before inserting.
					SKDmx.djbh = SKDZB.DjType_djbh
					SKDmx.Xh = 1
					SKDmx.Rq = SKDZB.Rq
					SKDmx.Skqx = ""
					SKDmx.Zje = SKDZB.DjJe

					SKDmx.Sou_Qkje = SKDmx.Zje
					SKDmx.Bcskje = SKDZB.Skje
					SKDmx.BcQlje = SKDZB.Qlje
					SKDmx.New_Qkje = SKDmx.Zje - SKDmx.Bcskje - SKDmx.BcQlje

					SKDmx.Ywlx = SKDZB.DjType
					SKDmx.Ywlx_djbh = SKDZB.DjType_djbh

					Dim djbh As String = ""

					djbh = Skd_Add(SKDZB, {SKDmx})
					If djbh = "" Then Return False
					Return True


				End If
			End If
			Return True
		Catch ex As Exception
			MsgBox("保存其它收入时出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
			Return False
		End Try
	End Function

	Public Function QTSLD_DEL(ByVal Djbh As String) As Boolean

		' Deletes a 其它收入 document and what saving it produced, inside one CNmain transaction. It
		' reads the first row for the unit and amounts and undoes the Kh_Je_Chg or Gys_Je_Chg call
		' QTSLD_Add made. It then deletes the linked payment or receipt together with its cash
		' record, and finally deletes all rows of the document. A False from any helper rolls back
		' through Err_And_End, and an exception rolls back in Catch.
		Dim DwType, DwTypeDwbh As String
		Dim RD As OleDb.OleDbDataReader = Nothing
		Dim DT As New DataTable
		' The transaction starts before the read, so the not-found branch below rolls back before
		' returning.
		CNmain.BeginTransaction()
		Try

			SqlStr = New Text.StringBuilder
			' Each row of the document repeats the header values, so the first row is enough.
			SqlStr.Append("select top 1  单据编号,单位类型,单位类型_单位编号,合计金额,已收款,去零,应收款,结算方式 from [其它收入] ")
			SqlStr.Append(" where [单据编号]='").Append(Djbh).Append("'")
			CNmain.RunSql(SqlStr.ToString, RD)
			If RD.HasRows = False Then
				CNmain.Rollback()
				MsgBox("单据不存在，不能作废！")
				Return False
			End If

			DT = New DataTable
			' DT.Load reads the reader to its end, and the values are then taken from the table.
			DT.Load(RD)
			If IsNothing(RD) = False Then RD.Close()

			DwType = OC_DbFiledVal_Ret_StrVal(DT.Rows(0).Item("单位类型"))
			DwTypeDwbh = DT.Rows(0).Item("单位类型_单位编号")
			Dim hjje, Skje, Qlje As Decimal
			hjje = OC_DbFiledVal_Ret_DecimalVal(DT.Rows(0).Item("合计金额"))
			Skje = OC_DbFiledVal_Ret_DecimalVal(DT.Rows(0).Item("已收款"))
			Qlje = OC_DbFiledVal_Ret_DecimalVal(DT.Rows(0).Item("去零"))

			' The amounts are negated here and negated again in the customer call. Customers
			' therefore receive the stored positive values and suppliers the negated ones. For
			' example, stored hjje 100 passes +100 to Kh_Je_Chg or -100 to Gys_Je_Chg, each the
			' opposite of what QTSLD_Add passed.
			hjje = hjje * -1
			Skje = Skje * -1
			Qlje = Qlje * -1

			Select Case DwType
				Case "客户"
					Dim KH As New Class_Kh
					If Not KH.Kh_Je_Chg(DwTypeDwbh, hjje * -1, Skje * -1, 0, Qlje * -1) Then GoTo Err_And_End
				Case "供应商"
					Dim GYS As New Class_GYS
					If Not GYS.Gys_Je_Chg(DwTypeDwbh, hjje, Skje, 0, Qlje) Then GoTo Err_And_End
				Case Else

			End Select


			' Matching QTSLD_Add, suppliers were settled with a payment and every other unit with
			' a receipt. Both are found by type Qtsr and this document number, the pair stored in
			' 单据类型 and 单据类型_单据编号.
			If DwType = "供应商" Then '删掉采购付款单

				If Not fkd_Del(YwDj_Type.Qtsr, Djbh) Then GoTo Err_And_End
			Else

				If Not Skd_Del(YwDj_Type.Qtsr, Djbh) Then GoTo Err_And_End
			End If
			CNmain.RunSql("delete * from [其它收入]   where [单据编号]='" + Djbh + "'")

			CNmain.Commit()
			Return True
		Catch ex As Exception
			CNmain.Rollback()
			MsgBox("其它收入单据删除操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
			Return False
		Finally
			If IsNothing(RD) = False Then RD.Close()

		End Try
' Reached by GoTo when an amount change or a settlement delete returns False.
Err_And_End:

		CNmain.Rollback()
		If IsNothing(RD) = False Then RD.Close()

		Return False
	End Function


#End Region

#Region "冲账单"

	''' <summary>
	''' Inserts one row (header plus one item) into [报损单], or into [报损待审核单] for any Save_Type other
	''' than YwDj_Type.Bs_zsd. It uses the same one-row-per-item layout as PDD_ADD, with the two
	''' remarks quote-doubled.
	''' </summary>
	Public Function KCBSD_ADD(ByVal BSD As _DJStruct_BSD, ByVal Save_Type As String) As Boolean
		Try
			SqlStr = New Text.StringBuilder
			If Save_Type = YwDj_Type.Bs_zsd Then
				SqlStr.Append("insert into [报损单] (")
			Else
				SqlStr.Append("insert into [报损待审核单] (")
			End If

			SqlStr.Append("单据编号,作废, 日期, 仓库, 工号, 门店名称, 合计数量, 合计码洋,合计实洋, 单据备注,机器编号")
			SqlStr.Append(", bkid,报损数量, 成本单价, 码洋,实洋,备注)")
			SqlStr.Append(" values (")

			SqlStr.Append("'").Append(BSD.djbh).Append("'")
			SqlStr.Append(",'").Append(BSD.Djzt).Append("'")
			SqlStr.Append(",'").Append(BSD.Rq.ToString(OC_format_DateTime)).Append("'")
			SqlStr.Append(",'").Append(BSD.Ck).Append("'")
			SqlStr.Append(",'").Append(BSD.Gh).Append("'")
			SqlStr.Append(",'").Append(BSD.StoreName).Append("'")
			SqlStr.Append(",").Append(BSD.Hjsl)
			SqlStr.Append(",").Append(BSD.Hjmy)
			SqlStr.Append(",").Append(BSD.Hjsy)
			SqlStr.Append(",'").Append(Replace(BSD.DjBz, "'", "''")).Append("'")
			SqlStr.Append(",'").Append(BSD.Jqbh).Append("'")

			SqlStr.Append(",").Append(BSD.Bkid)
			SqlStr.Append(",").Append(BSD.sl)
			SqlStr.Append(",").Append(BSD.Cbdj)

			SqlStr.Append(",").Append(BSD.bsmy)
			SqlStr.Append(",").Append(BSD.bssy)
			SqlStr.Append(",'").Append(Replace(BSD.bz, "'", "''")).Append("'")


			SqlStr.Append(")")
			CNmain.RunSql(SqlStr.ToString)

			Return True
		Catch ex As Exception
			MessageBox.Show("保存报损单时出错！" & vbCrLf & vbCrLf & ex.Message, "提示", MessageBoxButtons.OK)
			Return False
		End Try
	End Function

	''' <summary>
	''' Same pattern for [报溢单] and [报溢待审核单], with YwDj_Type.By_zsd selecting the final table.
	''' </summary>
	Public Function KCBYD_ADD(ByVal BYD As _DJStruct_BYD, ByVal Save_Type As String) As Boolean
		Try
			SqlStr = New Text.StringBuilder
			If Save_Type = YwDj_Type.By_zsd Then
				SqlStr.Append("insert into [报溢单] (")
			Else
				SqlStr.Append("insert into [报溢待审核单] (")
			End If
			SqlStr.Append("单据编号,作废, 日期, 仓库, 工号, 门店名称, 合计数量, 合计码洋, 合计实洋, 单据备注,机器编号")
			SqlStr.Append(", bkid,报溢数量, 成本单价, 码洋,实洋,备注)")
			SqlStr.Append(" values (")

			SqlStr.Append("'").Append(BYD.djbh).Append("'")
			SqlStr.Append(",'").Append(BYD.Djzt).Append("'")
			SqlStr.Append(",'").Append(BYD.Rq.ToString(OC_format_DateTime)).Append("'")
			SqlStr.Append(",'").Append(BYD.Ck).Append("'")
			SqlStr.Append(",'").Append(BYD.Gh).Append("'")
			SqlStr.Append(",'").Append(BYD.StoreName).Append("'")

			SqlStr.Append(",").Append(BYD.Hjsl)
			SqlStr.Append(",").Append(BYD.Hjmy)
			SqlStr.Append(",").Append(BYD.Hjsy)
			SqlStr.Append(",'").Append(Replace(BYD.DjBz, "'", "''")).Append("'")
			SqlStr.Append(",'").Append(BYD.Jqbh).Append("'")

			SqlStr.Append(",").Append(BYD.Bkid)
			SqlStr.Append(",").Append(BYD.sl)
			SqlStr.Append(",").Append(BYD.Cbdj)

			SqlStr.Append(",").Append(BYD.bymy)
			SqlStr.Append(",").Append(BYD.bysy)
			SqlStr.Append(",'").Append(Replace(BYD.bz, "'", "''")).Append("'")

			SqlStr.Append(")")
			CNmain.RunSql(SqlStr.ToString)

			Return True
		Catch ex As Exception
			MessageBox.Show("保存报溢单时出错！" & vbCrLf & vbCrLf & ex.Message, "提示", MessageBoxButtons.OK)
			Return False
		End Try
	End Function

	''' <summary>
	''' Same pattern for [调拨单] and [调拨待审核单], with YwDj_Type.Db_zsd selecting the final table. drdc
	''' is stored as 调拨方向 and khbh as 客户编号.
	''' </summary>
	Public Function KCDBD_ADD(ByVal DBD As _DJStruct_DBD, ByVal Save_Type As String) As Boolean
		Try
			SqlStr = New Text.StringBuilder
			If Save_Type = YwDj_Type.Db_zsd Then
				SqlStr.Append("insert into [调拨单] (")
			Else
				SqlStr.Append("insert into [调拨待审核单] (")
			End If
			SqlStr.Append("单据编号,调拨方向,客户编号,作废, 日期, 仓库, 工号, 门店名称, 合计数量, 合计码洋, 合计实洋, 单据备注,机器编号")
			SqlStr.Append(", bkid,调拨数量, 成本单价, 码洋,实洋,备注)")
			SqlStr.Append(" values (")

			SqlStr.Append("'").Append(DBD.djbh).Append("'")
			SqlStr.Append(",'").Append(DBD.drdc).Append("'")
			SqlStr.Append(",'").Append(DBD.khbh).Append("'")
			SqlStr.Append(",'").Append(DBD.zf).Append("'")
			SqlStr.Append(",'").Append(DBD.rq.ToString(OC_format_DateTime)).Append("'")
			SqlStr.Append(",'").Append(DBD.ck).Append("'")
			SqlStr.Append(",'").Append(DBD.gh).Append("'")
			SqlStr.Append(",'").Append(DBD.StoreName).Append("'")
			SqlStr.Append(",").Append(DBD.Hjsl)
			SqlStr.Append(",").Append(DBD.Hjmy)
			SqlStr.Append(",").Append(DBD.Hjsy)
			SqlStr.Append(",'").Append(DBD.Djbz).Append("'")
			SqlStr.Append(",'").Append(DBD.Jqbh).Append("'")

			SqlStr.Append(",").Append(DBD.Bkid)
			SqlStr.Append(",").Append(DBD.SL)
			SqlStr.Append(",").Append(DBD.Cbdj)
			SqlStr.Append(",").Append(DBD.Dbmy)
			SqlStr.Append(",").Append(DBD.Dbsy)

			SqlStr.Append(",'").Append(Replace(DBD.Bz, "'", "''")).Append("'")
			SqlStr.Append(")")
			CNmain.RunSql(SqlStr.ToString)

			Return True
		Catch ex As Exception
			MessageBox.Show("保存调拨单时出错！" & vbCrLf & vbCrLf & ex.Message, "提示", MessageBoxButtons.OK)
			Return False
		End Try
	End Function

#End Region

#Region "费用支出单"

	''' <summary>
	''' Expense counterpart of QTSLD_Add, with the signs and the settlement sides swapped. Customers
	''' get positive amounts and suppliers negated ones. With FKD_Add_Flag set, a customer is
	''' settled by a receipt and every other unit by a payment. Each element becomes a row of
	''' [费用支出], and only element 0 drives the amount change and the settlement.
	''' </summary>
	Public Function FYZCD_Add(ByVal FYZCD() As _DJStruct_FYZCD, ByVal FKD_Add_Flag As Boolean) As Boolean
		Try

			Dim SKDmx As _DJStruct_Skd_mx
			Dim FKDFMX As _DJStruct_Fkd_mx
			For i = 0 To FYZCD.GetUpperBound(0)

				SqlStr = New Text.StringBuilder


				SqlStr.Append("insert into [费用支出] (")
				SqlStr.Append("单位类型,单位类型_单位编号,单据编号,日期, 制单人, 经手人, 门店名称, 合计金额,已付款,去零,应付款,发票单号,单据备注,结算方式,费用类别,摘要,金额,机器编号)")
				SqlStr.Append(" values (")
				SqlStr.Append("'").Append(FYZCD(i).DwType).Append("'")
				SqlStr.Append(",'").Append(FYZCD(i).DwType_Dwbh).Append("'")
				SqlStr.Append(",'").Append(FYZCD(i).djbh).Append("'")
				SqlStr.Append(",'").Append(FYZCD(i).rq.ToString(OC_format_DateTime)).Append("'")
				SqlStr.Append(",'").Append(FYZCD(i).zdr).Append("'")
				SqlStr.Append(",'").Append(FYZCD(i).jsr).Append("'")
				SqlStr.Append(",'").Append(FYZCD(i).StoreName).Append("'")
				SqlStr.Append(",").Append(FYZCD(i).hjje)
				SqlStr.Append(",").Append(FYZCD(i).Fkje)
				SqlStr.Append(",").Append(FYZCD(i).Qlje)
				SqlStr.Append(",").Append(FYZCD(i).YFkje)

				SqlStr.Append(",'").Append(FYZCD(i).fpdh).Append("'")
				SqlStr.Append(",'").Append(Replace(FYZCD(i).djbz, "'", "''")).Append("'")
				SqlStr.Append(",'").Append(FYZCD(i).jsfs).Append("'")
				SqlStr.Append(",'").Append(FYZCD(i).zclb).Append("'")
				SqlStr.Append(",'").Append(Replace(FYZCD(i).bz, "'", "''")).Append("'")
				SqlStr.Append(",").Append(FYZCD(i).je)
				'2013.05.30加入机器编号
				SqlStr.Append(",'").Append(FYZCD(i).Jqbh).Append("'")


				SqlStr.Append(")")

				CNmain.RunSql(SqlStr.ToString)
			Next


			' FYZCD_DEL reverses these calls. A customer total of 200 passes +200 here and -200
			' there; a supplier total of 200 passes -200 here and +200 there.
			If FYZCD(0).DwType = "客户" Then
				Dim KH As New Class_Kh
				If Not KH.Kh_Je_Chg(FYZCD(0).DwType_Dwbh, FYZCD(0).hjje, FYZCD(0).Fkje, 0, FYZCD(0).Qlje) Then Return False
			End If
			If FYZCD(0).DwType = "供应商" Then
				Dim GYS As New Class_GYS
				If Not GYS.Gys_Je_Chg(FYZCD(0).DwType_Dwbh, -FYZCD(0).hjje, -FYZCD(0).Fkje, 0, -FYZCD(0).Qlje) Then Return False
			End If


			If FKD_Add_Flag Then


				' Customer expenses are settled with a receipt carrying the positive paid and
				' rounding amounts. Skd_zf subtracts them unchanged when voiding.
				If FYZCD(0).DwType = "客户" Then
					Dim SKDZB As _DJStruct_Skd_ZB
					SKDZB = Nothing
					SKDZB.djbh = ""
					SKDZB.Bz = FYZCD(0).djbz & "_单保存时结款"


					SKDZB.DjType = YwDj_Type.Fyzc
					SKDZB.DjType_djbh = FYZCD(0).djbh

					SKDZB.DwType = FYZCD(0).DwType
					SKDZB.DwType_Dwbh = FYZCD(0).DwType_Dwbh

					'费用支出单与销售收款单的对应关系_总单
					SKDZB.DjJe = FYZCD(0).hjje
					SKDZB.Skje = FYZCD(0).Fkje
					SKDZB.Qlje = FYZCD(0).Qlje
					SKDZB.Dec_YSkje = 0
					SKDZB.StoreName = FYZCD(0).StoreName
					SKDZB.Jsr = FYZCD(0).zdr

					SKDZB.Jsfs = FYZCD(0).jsfs

					SKDZB.Rq = FYZCD(0).rq
					'2013.05.30加入机器编号
					SKDZB.Jqbh = OC_Curr_jqbh

					SKDZB.ZF_state = YwDj_Zt.YXDJ


					SKDZB.cz_bz = ""


					'费用支出单与销售收款单的对应关系_分单
					SKDmx.djbh = ""
					SKDmx.Xh = 1
					SKDmx.Rq = SKDZB.Rq
					SKDmx.Skqx = ""
					SKDmx.Zje = FYZCD(0).hjje

					SKDmx.Sou_Qkje = FYZCD(0).hjje
					SKDmx.Bcskje = SKDZB.Skje
					SKDmx.BcQlje = SKDZB.Qlje
					SKDmx.New_Qkje = SKDmx.Zje - SKDmx.Bcskje - SKDmx.BcQlje

					SKDmx.Ywlx = YwDj_Type.Fyzc
					SKDmx.Ywlx_djbh = FYZCD(0).djbh

					Dim djbh As String = ""

					djbh = Skd_Add(SKDZB, {SKDmx})


					If djbh = "" Then Return False
					Return True
				Else
					Dim FKDZB As _DJStruct_Fkd_ZB

					FKDZB = Nothing
					FKDZB.djbh = ""
					FKDZB.Bz = FYZCD(0).djbz & "_单据保存时结款"
					FKDZB.DjType = YwDj_Type.Fyzc
					FKDZB.DjType_djbh = FYZCD(0).djbh

					FKDZB.DwType = FYZCD(0).DwType
					FKDZB.DwType_Dwbh = FYZCD(0).DwType_Dwbh

					' Supplier payments carry negated amounts, so the cash record from Fkd_Add
					' (the negated Fkje) comes out positive. Fkd_zf multiplies these stored detail
					' amounts by -1 when restoring. Other unit types count as fully paid, with no
					' rounding.
					Select Case FYZCD(0).DwType
						Case "供应商"
							FKDZB.DjJe = -FYZCD(0).hjje
							FKDZB.Fkje = -FYZCD(0).Fkje
							FKDZB.Qlje = -FYZCD(0).Qlje
						Case Else
							FKDZB.DjJe = FYZCD(0).hjje
							FKDZB.Fkje = FYZCD(0).hjje
							FKDZB.Qlje = 0
					End Select

					FKDZB.Dec_YFkje = 0

					FKDZB.StoreName = FYZCD(0).StoreName
					FKDZB.Jsr = FYZCD(0).zdr

					FKDZB.Jsfs = FYZCD(0).jsfs

					FKDZB.Rq = FYZCD(0).rq
					'2013.05.30加入机器编号
					FKDZB.Jqbh = OC_Curr_jqbh

					FKDZB.ZF_state = YwDj_Zt.YXDJ


					FKDZB.cz_bz = ""


					' FKDZB.djbh is still empty here; Fkd_Add fills in the payment number for each
					' detail.
					FKDFMX.djbh = FKDZB.djbh
					FKDFMX.Xh = 1
					FKDFMX.Rq = FKDZB.Rq
					FKDFMX.Fkqx = ""
					FKDFMX.Zje = FKDZB.DjJe

					FKDFMX.Sou_Qkje = FKDFMX.Zje
					FKDFMX.BcFkje = FKDZB.Fkje
					FKDFMX.BcQlje = FKDZB.Qlje
					FKDFMX.New_Qkje = FKDFMX.Zje - FKDFMX.BcFkje - FKDFMX.BcQlje

					FKDFMX.Ywlx = FKDZB.DjType
					FKDFMX.Ywlx_djbh = FKDZB.DjType_djbh

					Dim djbh As String = ""

					djbh = Fkd_Add(FKDZB, {FKDFMX})
					If djbh = "" Then Return False
					Return True
				End If
			End If
			Return True
		Catch ex As Exception
			MsgBox("保存费用支出时出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
			Return False
		End Try
	End Function

	''' <summary>
	''' Expense counterpart of QTSLD_DEL. In one transaction it reverses the amount change, deletes
	''' the linked receipt (for a customer) or payment (for any other unit) along with its cash
	''' record, then deletes all rows of [费用支出] with this number.
	''' </summary>
	Public Function FYZCD_DEL(ByVal Djbh As String) As Boolean

		Dim DwType, DwTypeDwbh As String
		Dim RD As OleDb.OleDbDataReader = Nothing
		Dim DT As New DataTable
		CNmain.BeginTransaction()
		Try

			SqlStr = New Text.StringBuilder
			SqlStr.Append("select top 1  单据编号,单位类型,单位类型_单位编号,合计金额,已付款,去零,应付款,结算方式 from [费用支出] ")
			SqlStr.Append(" where [单据编号]='").Append(Djbh).Append("'")
			CNmain.RunSql(SqlStr.ToString, RD)
			If RD.HasRows = False Then
				CNmain.Rollback()
				MsgBox("单据不存在，不能作废！")
				Return False
			End If

			DT = New DataTable
			DT.Load(RD)
			If IsNothing(RD) = False Then RD.Close()

			DwType = OC_DbFiledVal_Ret_StrVal(DT.Rows(0).Item("单位类型"))
			DwTypeDwbh = DT.Rows(0).Item("单位类型_单位编号")
			Dim hjje, Skje, Qlje As Decimal
			hjje = OC_DbFiledVal_Ret_DecimalVal(DT.Rows(0).Item("合计金额"))
			Skje = OC_DbFiledVal_Ret_DecimalVal(DT.Rows(0).Item("已付款"))
			Qlje = OC_DbFiledVal_Ret_DecimalVal(DT.Rows(0).Item("去零"))

			' After this negation, customers get the negated stored amounts and suppliers the
			' stored ones, the opposite of the calls FYZCD_Add made.
			hjje = hjje * -1
			Skje = Skje * -1
			Qlje = Qlje * -1

			Select Case DwType
				Case "客户"
					Dim KH As New Class_Kh
					If Not KH.Kh_Je_Chg(DwTypeDwbh, hjje, Skje, 0, Qlje) Then GoTo Err_And_End
				Case "供应商"
					Dim GYS As New Class_GYS
					If Not GYS.Gys_Je_Chg(DwTypeDwbh, -hjje, -Skje, 0, -Qlje) Then GoTo Err_And_End
				Case Else

			End Select


			' The settlement is found by type Fyzc and this number. A customer was settled with a
			' receipt, every other unit with a payment.
			If DwType = "客户" Then '删掉销售收款单
				If Not Skd_Del(YwDj_Type.Fyzc, Djbh) Then GoTo Err_And_End


			Else

				If Not fkd_Del(YwDj_Type.Fyzc, Djbh) Then GoTo Err_And_End
			End If
			CNmain.RunSql("delete * from [费用支出]   where [单据编号]='" + Djbh + "'")

			CNmain.Commit()
			Return True
		Catch ex As Exception
			CNmain.Rollback()
			MsgBox("费用支出单据删除操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
			Return False
		Finally
			If IsNothing(RD) = False Then RD.Close()

		End Try
Err_And_End:

		CNmain.Rollback()
		If IsNothing(RD) = False Then RD.Close()

		Return False
	End Function

#End Region

#Region "出入金记录"
	'当单据保存时，记录出入金日志
	Public Function Crjjr_Add(ByVal crjjr As _DJStruct_Crjjr) As Boolean
		' Changes the settlement method's total first and writes the [出入金记录] row only when that
		' succeeded. The sign of je carries the direction: receipts pass positive amounts and
		' payments negative ones.
		Try

			' Called before the builder below is created, because Jsfs_Je_Chg replaces the shared
			' SqlStr.
			Dim Jsfs_Je_Chg_flag As Boolean = Jsfs_Je_Chg(crjjr.Jsfs, crjjr.je)
			If Jsfs_Je_Chg_flag = False Then
				Return False
			End If

			SqlStr = New Text.StringBuilder
			SqlStr.Append("insert into [出入金记录] (日期,单据类型,单据类型_单据编号,金额,工号,门店名称,结算方式,备注,业务员,会员卡号,机器编号,经手人) values (")
			SqlStr.Append("'").Append(crjjr.Rq.ToString(OC_format_DateTime)).Append("'")
			SqlStr.Append(",'").Append(crjjr.DjType).Append("'")
			SqlStr.Append(",'").Append(crjjr.DjType_djbh).Append("'")
			SqlStr.Append(",").Append(crjjr.je)
			SqlStr.Append(",'").Append(crjjr.gh).Append("'")
			SqlStr.Append(",'").Append(crjjr.StoreName).Append("'")
			SqlStr.Append(",'").Append(crjjr.Jsfs).Append("'")
			SqlStr.Append(",'").Append(Replace(crjjr.Bz, "'", "''")).Append("'")
			SqlStr.Append(",'").Append(crjjr.Ywy).Append("'")
			SqlStr.Append(",'").Append(crjjr.Hykh).Append("'")
			SqlStr.Append(",'").Append(crjjr.Jqbh).Append("'")
			SqlStr.Append(",'").Append(crjjr.Jsr).Append("'")

			SqlStr.Append(")")
			CNmain.RunSql(SqlStr.ToString)
			Return True
		Catch ex As Exception
			MsgBox("保存出入金记录时出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
			Return False
		End Try

	End Function
	''' <summary>
	''' Undoes cash records. It selects them by 单据类型 and source number, or by 单据类型 and 结算方式 when
	''' dj_jsfs is given. The 金额 of the row read is negated and applied to its settlement method,
	''' then the rows matching the same filter are deleted. For example, a record of -300 adds 300
	''' back to that method's 金额.
	''' </summary>
	Public Function Crjjr_Del(ByVal Djtype As String, ByVal Djtype_djbh As String, Optional ByVal dj_jsfs As String = "") As Boolean
		Dim RD As OleDb.OleDbDataReader = Nothing
		Dim Je_z As Decimal = 0
		Dim Jsfs As String = ""
		Try

			SqlStr = New Text.StringBuilder
			If dj_jsfs = "" Then
				SqlStr.Append("select 金额,结算方式 from 出入金记录 where 单据类型='" & Djtype & "' and 单据类型_单据编号 ='" & Djtype_djbh & "'")
			Else
				SqlStr.Append("select 金额,结算方式 from 出入金记录 where 单据类型='" & Djtype & "' and 结算方式 ='" & dj_jsfs & "'")
			End If

			CNmain.RunSql(SqlStr.ToString, RD)
			' No matching record means nothing to undo, so a document saved with a zero amount
			' (which Skd_Add and Fkd_Add record no cash for) still deletes cleanly.
			If RD.HasRows = False Then
				Return True
			End If

			RD.Read()
			Je_z = RD("金额")
			Jsfs = RD("结算方式")
			If IsNothing(RD) = False Then RD.Close()
			' Negating the stored amount reverses the change Crjjr_Add applied when the record was
			' written.
			Je_z = Je_z * -1 '冲掉原来的操作
			If Not Jsfs_Je_Chg(Jsfs, Je_z) Then Return False

			SqlStr = New Text.StringBuilder
			If dj_jsfs = "" Then
				' The delete uses the same filter as the lookup. With dj_jsfs given, it removes
				' the records of that type under that settlement method.
				SqlStr.Append("delete * from 出入金记录 where 单据类型='" & Djtype & "' and 单据类型_单据编号 ='" & Djtype_djbh & "'")
			Else
				SqlStr.Append("delete * from 出入金记录 where 单据类型='" & Djtype & "' and 结算方式 ='" & dj_jsfs & "'")
			End If

			CNmain.RunSql(SqlStr.ToString)


			Return True
		Catch ex As Exception
			MsgBox("撤消出入金记录时出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
			Return False
		Finally
			If IsNothing(RD) = False Then RD.Close()
		End Try

	End Function
#End Region
	''' <summary>
	''' When LOC_Int_QTLS_spje_jd is not 0, adjusts the last decimal digit of an amount. The amount
	''' is first formatted with LOA_Str_dj_xsd. A final digit of 8 or 9 is then rounded into the
	''' previous digit, and a final digit of 1 or 2 is cut off. Any other final digit keeps the
	''' formatted value. With a format such as 0.00: 12.38 gives 12.4, 12.32 gives 12.3, and 12.35
	''' stays 12.35.
	''' </summary>
	Public Function je_to_zero(ByVal je As Decimal) As Decimal

		Dim temp_ary() As String
		Dim dw_ys As String
		Dim dw_ys_val As String
		Dim new_je As Decimal

		Select Case LOC_Int_QTLS_spje_jd
			Case 0
				Return je
			Case Else
				' Assigning the formatted text to a Decimal applies the format's rounding to
				' new_je.
				new_je = je.ToString(LOA_Str_dj_xsd)
				temp_ary = new_je.ToString().Split(".")

				' With no decimal point in the formatted text, or fewer than two decimals, the
				' original je is returned, not the formatted value.
				If temp_ary.GetUpperBound(0) = 0 Then  '没有小数
					Return je
				End If

				If temp_ary(1).Length < 2 Then '小数位数少于2位，不能取角
					Return je
				End If

				dw_ys_val = temp_ary(1).Substring(temp_ary(1).Length - 1, 1)
				' Dropping the format's last character gives one decimal fewer; for example, 0.00
				' becomes 0.0, which rounds 12.38 to 12.4.
				dw_ys = LOA_Str_dj_xsd.Substring(0, LOA_Str_dj_xsd.Length - 1)

				Select Case dw_ys_val
					Case "9", "8"
						new_je = new_je.ToString(dw_ys)
					Case "1", "2"
						' Cuts the last digit without rounding, so 12.32 becomes 12.3.
						new_je = temp_ary(0) + "." + temp_ary(1).Substring(0, temp_ary(1).Length - 1)
					Case Else

				End Select

				Return new_je
		End Select

	End Function

	''' <summary>
	''' Returns the fractional part by cutting the default text form of the number at the decimal
	''' point. For example, 12.35 gives 0.35 and 12 gives 0. qtjelj_je_xs calls it with a
	''' non-negative value.
	''' </summary>
	Private Function Get_Val_Ys(ByVal je As Decimal) As Decimal
		'求得金额的小数部分---》0.35
		Dim i As Integer
		i = je.ToString().IndexOf(".")
		If i < 0 Then Return 0
		Return CDec("0." & je.ToString().Substring(i + 1, je.ToString().Length - i - 1))
	End Function

	''' <summary>
	''' Rounds an amount to the decimals named by LOA_Str_qtljje_xsd_DP (text 0 through 0.0000, any
	''' other text meaning one decimal), under the rule named by LOA_Str_qtljje_xsd_45. It returns
	''' the result as text with exactly that many decimals. The sign is removed first and restored
	''' at the end, so negative amounts round the same way as positive ones.
	''' </summary>
	Function qtjelj_je_xs(ByVal je As Decimal) As String

		Dim zjd As Long, i As Long, mo As Integer
		Dim LOC_DeCimalPart As Decimal
		Dim LOA_Str_gjssd_dw As String
		Dim Str_45_Ret As String

		' mo keeps the sign, and je becomes non-negative, so Int below truncates the magnitude.
		mo = IIf(je < 0, -1, 1)
		je = je * mo

		Select Case LOA_Str_qtljje_xsd_DP
			Case "0"
				zjd = 0
			Case "0.0"
				zjd = 1
			Case "0.00"
				zjd = 2
			Case "0.000"
				zjd = 3
			Case "0.0000"
				zjd = 4
			Case Else
				zjd = 1

		End Select
		'开始截小数点,原余额数字=je
		LOC_DeCimalPart = je
		'生成一个小数部分的 小数---》0.35
		LOC_DeCimalPart = Get_Val_Ys(LOC_DeCimalPart)
		'取得取舍单位
		LOA_Str_gjssd_dw = LOA_Str_qtljje_xsd_45

		Select Case LOA_Str_gjssd_dw
			Case "四舍五入"
				' Adding 0.5 before Int rounds half up. For example, 12.345 with two decimals
				' becomes 1234.5 + 0.5 = 1235, then 12.35.
				je = je * 10 ^ zjd + 0.5 '执行进位动作
			Case "舍弃"
				' Scaling without adding 0.5 makes Int truncate. For example, 12.349 with two
				' decimals gives 1234.9, then 12.34.
				je = je * 10 ^ zjd  '执行舍弃动作

			' The band rules replace the whole fractional part before scaling, and the decimals
			' setting then only truncates. For example, 12.35 falls between 0.3 and 0.7 and
			' becomes 12.5, 12.8 becomes 13, and 12.2 becomes 12. The case text must equal the
			' stored setting exactly.
			Case "0<=金额<0.3元舍弃，0.3<=金额<0.7元进到0.5元，0.7<=金额<1元进到1元"
				If LOC_DeCimalPart >= 0 And LOC_DeCimalPart < 0.3 Then
					je = je - LOC_DeCimalPart
				ElseIf LOC_DeCimalPart >= 0.3 And LOC_DeCimalPart < 0.7 Then
					je = je - LOC_DeCimalPart + 0.5
				Else
					je = je - LOC_DeCimalPart + 1
				End If
				je = je * 10 ^ zjd  '执行舍弃动作

			' Bands at 0.25 and 0.75: 12.24 becomes 12, 12.25 becomes 12.5, and 12.75 becomes 13.
			Case "0<=金额<0.24元舍弃，0.25<=金额<0.74元进到0.5元，0.75<=金额<1元进到1元"

				If LOC_DeCimalPart >= 0 And LOC_DeCimalPart < 0.25 Then
					je = je - LOC_DeCimalPart
				ElseIf LOC_DeCimalPart >= 0.25 And LOC_DeCimalPart < 0.75 Then
					je = je - LOC_DeCimalPart + 0.5
				Else
					je = je - LOC_DeCimalPart + 1
					Debug.Print(LOC_DeCimalPart & vbTab & je)
				End If

				je = je * 10 ^ zjd  '执行舍弃动作

			' Bands at 0.49 and 0.90: 12.48 becomes 12, 12.49 becomes 12.5, and 12.90 becomes 13.
			Case "0<=金额<0.49元舍弃，0.49<=金额<0.90元进到0.5元，0.90<=金额<1元进到1元"
				If LOC_DeCimalPart >= 0 And LOC_DeCimalPart < 0.49 Then
					je = je - LOC_DeCimalPart
				ElseIf LOC_DeCimalPart >= 0.49 And LOC_DeCimalPart < 0.9 Then
					je = je - LOC_DeCimalPart + 0.5
				Else
					je = je - LOC_DeCimalPart + 1
					Debug.Print(LOC_DeCimalPart & vbTab & je)
				End If
				je = je * 10 ^ zjd  '执行舍弃动作

			' A fraction of one half or more goes up to the next whole unit: 12.49 becomes 12 and
			' 12.50 becomes 13.
			Case "0<=金额<=0.49元舍弃，0.50<=金额<1元进到1元"
				If LOC_DeCimalPart >= 0 And LOC_DeCimalPart < 0.5 Then
					je = je - LOC_DeCimalPart
				Else
					je = je - LOC_DeCimalPart + 1

				End If
				je = je * 10 ^ zjd  '执行舍弃动作

			' A fraction of one half or more goes only to .5: 12.49 becomes 12 and 12.80 becomes
			' 12.5.
			Case "0<=金额<=0.49元舍弃，0.50<=金额<1元进到0.5元"
				If LOC_DeCimalPart >= 0 And LOC_DeCimalPart < 0.5 Then
					je = je - LOC_DeCimalPart
				Else
					je = je - LOC_DeCimalPart + 0.5

				End If
				je = je * 10 ^ zjd  '执行舍弃动作

			' An unrecognised rule truncates, the same as 舍弃.
			Case Else
				je = je * 10 ^ zjd
		End Select

		' Int drops whatever lies below the chosen decimals, and the division scales back. For
		' example, 1235 / 100 gives 12.35.
		je = Int(je) / 10 ^ zjd
		' Builds the output format 0, or 0. followed by zjd zeros, such as 0.00 for two decimals,
		' so 12.5 prints as 12.50.
		If zjd = 0 Then
			Str_45_Ret = "0"
		Else
			Str_45_Ret = "0."
			For i = 1 To zjd
				Str_45_Ret = Str_45_Ret + "0"
			Next
		End If

		'返回负数值
		If mo = -1 Then je = "-" & je

		' For a negative input, the sign was restored just above by turning the text - plus the
		' magnitude back into a Decimal. For example, -12.345 with half-up rounding and two
		' decimals returns -12.35.
		Return je.ToString(Str_45_Ret)
	End Function


	''' <summary>
	''' Tells whether a product id already has a row in [盘点过商品清单] for the given warehouse, the rows
	''' SP_Pdflag_ADD writes. A database error also returns False, silently, so a failed check looks
	''' the same as no row found.
	''' </summary>
	Public Function SP_Pdflag_Check_already_Pdflag(ByVal Bkid As Long, ByVal Ck As String) As Boolean
		Dim RD As OleDb.OleDbDataReader = Nothing
		Try
			SqlStr = New Text.StringBuilder
			SqlStr.Append("select top 1 bkid")
			SqlStr.Append(" from [盘点过商品清单] where bkid=").Append(Bkid)
			SqlStr.Append(" and [仓库]='").Append(Ck).Append("'")

			CNmain.RunSql(SqlStr.ToString, RD)
			If RD.HasRows = False Then
				'没有盘点过
				Return False
			Else
				'盘点过
				Return True
			End If
		Catch ex As Exception
			Return False
		Finally
			If IsNothing(RD) = False Then RD.Close()
		End Try

	End Function
	'添加盘点标识
	Public Function SP_Pdflag_ADD(ByVal Bkid As Long, ByVal Ck As String) As Boolean
		' Adds the product and warehouse pair without looking for an existing row.
		' SP_Pdflag_Check_already_Pdflag is the test to run first.
		Try
			SqlStr = New Text.StringBuilder
			SqlStr.Append("insert into [盘点过商品清单] (bkid,仓库) " & " values (").Append(Bkid).Append(",'").Append(Ck).Append("')")
			CNmain.RunSql(SqlStr.ToString)
			Return True
		Catch ex As Exception
			MessageBox.Show("生成商品的盘点标识失败！" & vbCrLf & vbCrLf & ex.Message)
			Return False
		End Try

	End Function

	''' <summary>
	''' Inserts one row of [租借记录表], including the return columns. BKZJ_GH later updates those
	''' columns by 租借ID. Dates are stored as the caller's text.
	''' </summary>
	Public Function BKZJ_ADD(ByVal ZJ As _DJStruct_Zj) As Boolean
		Try
			SqlStr = New Text.StringBuilder

			SqlStr.Append("insert into [租借记录表] (")
			SqlStr.Append("租借ID,租借对象,租借人,租借日期,租借结算方式,bkid,租金,租期,超期租金,押金,租借仓库,租借门店,备注")
			SqlStr.Append(",归还日期,归还仓库,归还门店,归还结算方式,归还租金,实收租金)")
			SqlStr.Append(" values (")
			SqlStr.Append("'").Append(ZJ.ZJid).Append("'")
			SqlStr.Append(",'").Append(ZJ.ZJobject).Append("'")
			SqlStr.Append(",'").Append(ZJ.ZJmc).Append("'")
			SqlStr.Append(",'").Append(ZJ.ZJrq).Append("'")
			SqlStr.Append(",'").Append(ZJ.ZJjsfs).Append("'")
			SqlStr.Append(",").Append(ZJ.bkid)
			SqlStr.Append(",").Append(ZJ.zj)
			SqlStr.Append(",").Append(ZJ.zq)
			SqlStr.Append(",").Append(ZJ.cqzj)
			SqlStr.Append(",").Append(ZJ.yj)

			SqlStr.Append(",'").Append(ZJ.ZJck).Append("'")
			SqlStr.Append(",'").Append(ZJ.ZJstorename).Append("'")
			SqlStr.Append(",'").Append(Replace(ZJ.Bz, "'", "''")).Append("'")
			' Missing return date, warehouse and store are replaced by empty text, so each goes in
			' as an empty quoted value.
			If ZJ.GHrq Is Nothing Then
				ZJ.GHrq = ""
			End If

			If ZJ.GHck Is Nothing Then
				ZJ.GHck = ""
			End If

			If ZJ.GHstorename Is Nothing Then
				ZJ.GHstorename = ""
			End If

			SqlStr.Append(",'").Append(ZJ.GHrq).Append("'")
			SqlStr.Append(",'").Append(ZJ.GHck).Append("'")
			SqlStr.Append(",'").Append(ZJ.GHstorename).Append("'")
			SqlStr.Append(",'").Append(ZJ.GHjsfs).Append("'")
			SqlStr.Append(",").Append(ZJ.GHzj)
			SqlStr.Append(",").Append(ZJ.Sszj)
			SqlStr.Append(")")

			CNmain.RunSql(SqlStr.ToString)
			Return True
		Catch ex As Exception
			MessageBox.Show("保存租借记录时出错！" & vbCrLf & vbCrLf & ex.Message, "提示", MessageBoxButtons.OK)
			Return False
		End Try
	End Function
	''' <summary>
	''' Writes the return date, warehouse, store, settlement method, rent due and rent received onto
	''' the record with this 租借id. The date is caller-formatted text, and the amounts go in
	''' unquoted.
	''' </summary>
	Public Function BKZJ_GH(ByVal ZJid As String, ByVal Ghrq As String, ByVal Ghck As String, ByVal Ghstorename As String, _
						  ByVal Ghjsfs As String, ByVal Ghzj As Decimal, ByVal Sszj As Decimal) As Boolean
		Try

			SqlStr = New Text.StringBuilder

			SqlStr.Append("update 租借记录表 set 归还日期='" & Ghrq & "',归还仓库='" & Ghck & "',归还门店='" & Ghstorename & "',归还结算方式='" & Ghjsfs & "',归还租金=" & Ghzj & ",实收租金=" & Sszj & " where 租借id='" & ZJid & "'")

			CNmain.RunSql(SqlStr.ToString)
			Return True
		Catch ex As Exception
			MessageBox.Show("保存租借记录时出错！" & vbCrLf & vbCrLf & ex.Message, "提示", MessageBoxButtons.OK)
			Return False
		End Try
	End Function
#Region "业务单的打印次数加一"
	''' <summary>
	''' Adds one to 打印 and stamps 打印时间 for a document. Wholesale and purchase types update both the
	''' final and the pending header table, so whichever table holds the number is updated. Types
	''' not listed change nothing and still return True.
	''' </summary>
	Public Function Ywdj_Prn_Flag_Set(ByVal ywlx As String, ByVal Djbh As String) As Boolean
		Try
			Select Case ywlx
				Case YwDj_Type.Lsd, YwDj_Type.Lsthd
					CNmain.RunSql("update [零售总表] set 打印=打印+1,打印时间='" & Now.ToString(OC_format_DateTime) & "' where 单据编号='" & Djbh & "'")

				Case YwDj_Type.Pf_cjtzd, _
				   YwDj_Type.Pf_ydd, _
				   YwDj_Type.Pf_zsd

					CNmain.RunSql("update [批发总表] set 打印=打印+1,打印时间='" & Now.ToString(OC_format_DateTime) & "' where 单据编号='" & Djbh & "'")
					CNmain.RunSql("update [批发待审核单总表] set 打印=打印+1,打印时间='" & Now.ToString(OC_format_DateTime) & "' where 单据编号='" & Djbh & "'")

				Case YwDj_Type.jh_cjtzd, _
				YwDj_Type.Jh_ydd, _
				YwDj_Type.Jh_zsd

					CNmain.RunSql("update [进货总表] set 打印=打印+1,打印时间='" & Now.ToString(OC_format_DateTime) & "' where 单据编号='" & Djbh & "'")
					CNmain.RunSql("update [进货待审核单总表] set 打印=打印+1,打印时间='" & Now.ToString(OC_format_DateTime) & "' where 单据编号='" & Djbh & "'")
			End Select

			Return True
		Catch ex As Exception
			MessageBox.Show("置" & ywlx & "单的打印状态失败！" & vbCrLf & vbCrLf & ex.Message)
			Return False
		End Try
	End Function

	''' <summary>
	''' 读取指定业务单据的打印次数
	''' </summary>
	''' <param name="ywlx"></param>
	''' <param name="Djbh"></param>
	''' <returns>正常>=0,错误返回负数</returns>
	''' <remarks></remarks>
	Public Function Ywdj_Prn_Flag_read(ByVal ywlx As String, ByVal Djbh As String) As Integer
		' Reads 打印 for a document. Retail comes from [零售总表]. Wholesale and purchase come from the
		' final header table, or from the pending one when the number is not in the final table. A
		' number found nowhere returns 0, an unlisted type returns -1, and an exception shows a
		' message and returns 0.
		Dim RD As OleDb.OleDbDataReader = Nothing
		Try
			Select Case ywlx
				Case YwDj_Type.Lsd, YwDj_Type.Lsthd
					CNmain.RunSql("select 打印 from [零售总表]  where 单据编号='" & Djbh & "'", RD)
					If RD.HasRows = False Then
						Return 0
					End If

					RD.Read()
					Return OC_DbFiledVal_Ret_IntegetVal(RD("打印"))

				Case YwDj_Type.Pf_cjtzd, _
				   YwDj_Type.Pf_ydd, _
				   YwDj_Type.Pf_zsd

					CNmain.RunSql("select 打印 from [批发总表]  where 单据编号='" & Djbh & "'", RD)
					If RD.HasRows = False Then
						' The first reader is closed before RD is reused for the pending-table
						' query.
						If IsNothing(RD) = False Then RD.Close()

						CNmain.RunSql("select 打印 from [批发待审核单总表]  where 单据编号='" & Djbh & "'", RD)
						If RD.HasRows = False Then
							Return 0
						End If

						RD.Read()
						Return OC_DbFiledVal_Ret_IntegetVal(RD("打印"))
					End If

					RD.Read()
					Return OC_DbFiledVal_Ret_IntegetVal(RD("打印"))

				Case YwDj_Type.jh_cjtzd, _
				YwDj_Type.Jh_ydd, _
				YwDj_Type.Jh_zsd
					CNmain.RunSql("select 打印 from [进货总表]  where 单据编号='" & Djbh & "'", RD)
					If RD.HasRows = False Then
						If IsNothing(RD) = False Then RD.Close()
						CNmain.RunSql("select 打印 from [进货待审核单总表]  where 单据编号='" & Djbh & "'", RD)
						If RD.HasRows = False Then
							Return 0
						End If

						RD.Read()
						Return OC_DbFiledVal_Ret_IntegetVal(RD("打印"))
					End If

					RD.Read()
					Return OC_DbFiledVal_Ret_IntegetVal(RD("打印"))

				Case Else
					Return -1


			End Select

		Catch ex As Exception
			MessageBox.Show("读取" & ywlx & "单的打印次数失败！" & vbCrLf & vbCrLf & ex.Message)
			Return 0
		Finally
			If IsNothing(RD) = False Then RD.Close()
		End Try
	End Function

#End Region


	''' <summary>
	''' Sends a final transfer back to the pending state. For each row it calls SPKC_Add with the
	''' received quantity for the source warehouse and its negation for the destination. It then
	''' copies all rows, ordered by id, into [转仓待审核单], deletes them from [转仓单], clears the receive
	''' and reject fields and totals on the copies, and logs through Sysrec_Add. No transaction is
	''' opened, and a False from any helper returns False at once.
	''' </summary>
	Public Function Zcd_Exch_TO_Temp(ByVal djbh As String) As Boolean
		Dim SP_CL As New Class_SP
		Dim RD As OleDb.OleDbDataReader = Nothing
		Dim cz_sp_msg As String = ""
		Try

			Dim bkid As Long = 0
			Dim ck_out, ck_in As String
			Dim jssl As Decimal

			ck_out = ""
			ck_in = ""
			jssl = 0

			CNmain.RunSql("select 单据编号,转出仓库,转入仓库,bkid,数量,接收数量 from 转仓单 where 单据编号='" & djbh & "'", RD)

			While RD.Read
				bkid = RD("bkid")
				ck_out = RD("转出仓库")
				ck_in = RD("转入仓库")
				jssl = OC_DbFiledVal_Ret_DecimalVal(RD("接收数量"))

				' Stock moves by 接收数量. For example, 8 received gives +8 for the source warehouse
				' and -8 for the destination.
				If SP_CL.SPKC_Add(bkid, ck_out, jssl, True, False, "", False, 0) = False Then Return False
				If SP_CL.SPKC_Add(bkid, ck_in, -jssl, True, False, "", False, 0) = False Then Return False
			End While


			'移动到临时单表中
			If Not Table_Copy_Cnmain_Table("转仓单", "转仓待审核单", "select * from 转仓单 where 单据编号='" & djbh & "' order by id") Then Return False
			CNmain.RunSql("delete * from 转仓单  WHERE 单据编号='" & djbh & "'")

			'更新临时单状态信息
			CNmain.RunSql("update 转仓待审核单 set 合计接收数=0,合计拒收数=0,接收数量=0,接收时间='',接收备注='',拒收数量=0,拒收时间='',拒收原因='',接收拒收工号=''  where 单据编号='" & djbh & "'")

			'记入系统日志
			Sysrec_Add(Now, OC_Curr_Gh, "转仓单撤回到临时单:单据编号:" & djbh)

			Return True
		Catch ex As Exception
			MessageBox.Show("转仓单置为临时单据状态失败!" & vbCrLf & ex.Message)
			Return False

		Finally
			If IsNothing(RD) = False Then RD.Close()
		End Try

	End Function

	''' <summary>
	''' Fills Zc_rec_nojs with the quantity and the receive and reject details of one product on one
	''' document in [转仓单]. When several rows match, the last row read wins. When none match,
	''' Zc_rec_nojs keeps the caller's values and the result is still True.
	''' </summary>
	Public Function ZCD_Get_sl(ByVal djbh As String, ByVal bkid As Long, ByRef Zc_rec_nojs As _Zc_rec_nojs) As Boolean
		Dim RD As OleDb.OleDbDataReader = Nothing
		Dim cz_sp_msg As String = ""
		Try

			Dim zcsl As Decimal = Nothing


			CNmain.RunSql("select  数量,接收数量,接收时间,接收备注,拒收数量,拒收时间,拒收原因,审核时间,接收拒收工号  from 转仓单 where 单据编号='" & djbh & "' and bkid=" & bkid, RD)


			While RD.Read

				Zc_rec_nojs.ZCSL = OC_DbFiledVal_Ret_DecimalVal(RD("数量"))
				Zc_rec_nojs.recsl = OC_DbFiledVal_Ret_DecimalVal(RD("接收数量"))
				Zc_rec_nojs.recsj_text = OC_DbFiledVal_Ret_StrVal(RD("接收时间"))

				Zc_rec_nojs.recbz = OC_DbFiledVal_Ret_StrVal(RD("接收备注"))
				Zc_rec_nojs.nojssl = OC_DbFiledVal_Ret_DecimalVal(RD("拒收数量"))
				Zc_rec_nojs.nojssj_text = OC_DbFiledVal_Ret_StrVal(RD("拒收时间"))
				Zc_rec_nojs.nojsbz = OC_DbFiledVal_Ret_StrVal(RD("拒收原因"))
				Zc_rec_nojs.RecNojs_Gh = OC_DbFiledVal_Ret_StrVal(RD("接收拒收工号"))

			End While
			Return True
		Catch ex As Exception
			MessageBox.Show("读取转仓里商品的数量失败!" & vbCrLf & ex.Message)
			Return False

		Finally
			If IsNothing(RD) = False Then RD.Close()
		End Try

	End Function

#Region "单据结构"

	''' <summary>
	''' Row image for KCBSD_ADD: document header fields followed by one item's id, quantity, cost
	''' and values.
	''' </summary>
	Public Structure _DJStruct_BSD
		Public djbh As String
		Public Djzt As String
		Public Rq As Date
		Public Ck As String
		Public Gh As String
		Public StoreName As String
		Public Hjsl As Decimal
		Public Hjmy As Decimal
		Public Hjsy As Decimal
		Public DjBz As String
		Public Jqbh As String
		Public Bkid As Long
		Public Cbdj As Decimal
		Public sl As Decimal
		Public bsmy As Decimal
		Public bssy As Decimal
		Public bz As String
	End Structure

	''' <summary>
	''' Row image for KCBYD_ADD, with the same layout as _DJStruct_BSD.
	''' </summary>
	Public Structure _DJStruct_BYD
		Public djbh As String
		Public Djzt As String
		Public Rq As Date
		Public Ck As String
		Public Gh As String
		Public StoreName As String
		Public Hjsl As Decimal
		Public Hjmy As Decimal
		Public Hjsy As Decimal
		Public DjBz As String
		Public Jqbh As String
		Public Bkid As Long
		Public Cbdj As Decimal
		Public sl As Decimal
		Public bymy As Decimal
		Public bysy As Decimal
		Public bz As String
	End Structure

	''' <summary>
	''' One cash record for Crjjr_Add. je is signed: receipts store positive amounts and payments
	''' negative ones, and the same value moves the settlement method's 金额. DjType and DjType_djbh
	''' identify the owning document; Crjjr_Del and the remark routines search by them.
	''' </summary>
	Public Structure _DJStruct_Crjjr
		Public Rq As Date
		Public DjType As String
		Public DjType_djbh As String
		Public je As Decimal
		Public gh As String
		Public StoreName As String
		Public Jsfs As String
		Public Bz As String
		Public Ywy As String
		Public Hykh As String
		Public Jqbh As String
		Public Jsr As String
	End Structure

	''' <summary>
	''' Row image for KCDBD_ADD: header with direction and customer number, then one item.
	''' </summary>
	Public Structure _DJStruct_DBD
		Public djbh As String
		Public drdc As String
		Public khbh As String
		Public zf As String
		Public rq As Date
		Public ck As String
		Public gh As String
		Public StoreName As String
		Public Hjsl As Decimal
		Public Hjmy As Decimal
		Public Hjsy As Decimal
		Public Djbz As String
		Public Jqbh As String
		Public Bkid As Long
		Public SL As Decimal
		Public Cbdj As Decimal
		Public Dbmy As Decimal
		Public Dbsy As Decimal
		Public Bz As String
	End Structure

	''' <summary>
	''' One line of an expense document. FYZCD_Add writes one row per element and reads the header
	''' amounts from element 0 only.
	''' </summary>
	Public Structure _DJStruct_FYZCD
		Public DwType As String
		Public DwType_Dwbh As String
		Public djbh As String
		Public rq As Date
		Public jsr As String
		Public zdr As String
		Public fpdh As String
		Public djbz As String
		Public hjje As Decimal
		Public Fkje As Decimal
		Public Qlje As Decimal
		Public YFkje As Decimal
		Public jsfs As String
		Public StoreName As String
		Public Jqbh As String
		Public zclb As String
		Public je As Decimal
		Public bz As String
	End Structure

	''' <summary>
	''' Payment header for Fkd_Add. DjType and DjType_djbh point at the document being paid, and
	''' djbh is assigned inside Fkd_Add. ZF_state and cz_bz may be left empty for FKD_ADD_ZB to
	''' fill.
	''' </summary>
	Public Structure _DJStruct_Fkd_ZB
		Public djbh As String
		Public Rq As Date
		Public DwType As String
		Public DwType_Dwbh As String
		Public Fkje As Decimal
		Public Dec_YFkje As Decimal
		Public Qlje As Decimal
		Public DjJe As Decimal
		Public Bz As String
		Public Jsfs As String
		Public DjType As String
		Public DjType_djbh As String
		Public Jsr As String
		Public StoreName As String
		Public Jqbh As String
		Public Ywy As String
		Public Gh As String
		Public ZF_state As String
		Public cz_bz As String
	End Structure

	''' <summary>
	''' One payment detail. The callers in this module set New_Qkje to Zje - BcFkje - BcQlje.
	''' </summary>
	Public Structure _DJStruct_Fkd_mx
		Public djbh As String
		Public Xh As Integer
		Public Rq As Date
		Public Fkqx As String
		Public Zje As Decimal
		Public Sou_Qkje As Decimal
		Public BcFkje As Decimal
		Public BcQlje As Decimal
		Public New_Qkje As Decimal
		Public Ywlx As String
		Public Ywlx_djbh As String
	End Structure

	''' <summary>
	''' TJ_Use_sl is overwritten inside JHD_ADD_MXB from DjType, so a value set by the caller is not
	''' what gets stored.
	''' </summary>
	Public Structure _DJStruct_Jhd_MX
		Public djbh As String
		Public bkid As Long
		Public sl As Decimal
		Public TJ_Use_sl As Decimal
		Public dj As Decimal
		Public zk As Decimal
		Public zkdj As Decimal
		Public jhmy As Decimal
		Public jhsy As Decimal
		Public bz As String
		Public thrq As String
	End Structure

	''' <summary>
	''' Purchase header for JHD_ADD_ZB. 统计用合计数量 is derived from Dj_Type and hjsl, not taken from
	''' TJ_Use_hjsl.
	''' </summary>
	Public Structure _DJStruct_Jhd_ZB
		Public djbh As String
		Public Dj_Type As String
		Public gysbh As String
		Public gyslsh As Integer
		Public drlsh As Integer
		Public hjsl As Decimal
		Public TJ_Use_hjsl As Decimal
		Public hjmy As Decimal
		Public hjsy As Decimal
		Public hjyfje As Decimal
		Public hjql As Decimal
		Public hjyfzk As Decimal
		Public fkqx_date As Date
		Public rq As Date
		Public gh As String
		Public StoreName As String
		Public djbz As String
		Public Lhdh As String
		Public pc As String
		Public jhfs As String
		Public th As String
		Public zf As String
		Public jsfs As String
		Public ck As String
		Public JgType As String
		Public Jqbh As String
		Public Jsr As String
		Public Prn_times As Integer
		Public Prn_DateTime_Str As String
	End Structure

	''' <summary>
	''' One retail item line for LSD_ADD_MX.
	''' </summary>
	Public Structure _DJStruct_Lsd_MX
		Public djbh As String
		Public Bkid As Long
		Public sl As Decimal
		Public dj As Decimal
		Public zk As Decimal
		Public zkdj As Decimal
		Public je As Decimal
		Public lsmy As Decimal
		Public yhje As Decimal
		Public cbdj As Decimal
		Public cbje As Decimal
		Public tcds As Decimal
		Public tcje As Decimal
		Public Hdname As String
		Public Hdtype As String
		Public mlje As Decimal
		Public mll As Decimal
		Public Already_Thsl As Decimal
	End Structure

	''' <summary>
	''' Retail header for LSD_ADD_ZB. HY_QK_Flag and Prn_Flag are written as the text True or False.
	''' </summary>
	Public Structure _DJStruct_Lsd_ZB
		Public djbh As String
		Public rq As Date
		Public ck As String
		Public Th As String
		Public hykh As String
		Public jsfs As String
		Public ywy As String
		Public gh As String
		Public StoreName As String
		Public hjmy As Decimal
		Public hjje As Decimal
		Public hjyhje As Decimal
		Public hjsl As Decimal
		Public hjspzl As Decimal
		Public hjcbje As Decimal
		Public hjtcje As Decimal
		Public khgf As Decimal
		Public zlje As Decimal
		Public hjmlje As Decimal
		Public hjmll As Decimal
		Public djbz As String
		Public HY_QK_Flag As Boolean
		Public Jqbh As String
		Public ZL_Mode As String
		Public ZL_Hykh As String
		Public Prn_Flag As Boolean
		Public Prn_DateTime_Str As String
		Public Hdname As String
		Public Hdtype As String
	End Structure

	''' <summary>
	''' One stock-take row. The header totals (Hj fields) are repeated on every item row, followed
	''' by the item's counted, pre-count and difference figures.
	''' </summary>
	Public Structure _DJStruct_PDD
		Public djbh As String
		Public Djzt As String
		Public Rq As Date
		Public Ck As String
		Public PD_MODE As String
		Public Gh As String
		Public StoreName As String
		Public Hjsl As Decimal
		Public Hjmy As Decimal
		Public Hjsy As Decimal
		Public HjPdqsl As Decimal
		Public HjPdqmy As Decimal
		Public HjPdqsy As Decimal
		Public HjYksl As Decimal
		Public HjYkmy As Decimal
		Public HjYksy As Decimal
		Public DjBz As String
		Public Jqbh As String
		Public Bkid As Long
		Public Cbdj As Decimal
		Public sl As Decimal
		Public pdmy As Decimal
		Public pdsy As Decimal
		Public Pdqsl As Decimal
		Public Pdqmy As Decimal
		Public Pdqsy As Decimal
		Public Yksl As Decimal
		Public Ykmy As Decimal
		Public Yksy As Decimal
		Public bz As String
	End Structure

	''' <summary>
	''' One wholesale item line. TJ_Use_sl is recomputed inside PFD_ADD_MXB from DjType.
	''' </summary>
	Public Structure _DJStruct_Pfd_MX
		Public djbh As String
		Public Bkid As Long
		Public sl As Decimal
		Public TJ_Use_sl As Decimal
		Public dj As Decimal
		Public zk As Decimal
		Public zkdj As Decimal
		Public pfmy As Decimal
		Public pfsy As Decimal
		Public bz As String
		Public Bh As String
		Public cbdj As Decimal
		Public cbje As Decimal
		Public tcds As Decimal
		Public tcje As Decimal
		Public mlje As Decimal
		Public mll As Decimal
		Public thsl As Decimal
		Public thrq As String
	End Structure

	''' <summary>
	''' Wholesale header for PFD_ADD_ZB. 统计用合计数量 comes from Dj_Type and hjsl, and SjDkrq is later
	''' overwritten by the receipt routines.
	''' </summary>
	Public Structure _DJStruct_Pfd_ZB
		Public djbh As String
		Public Dj_Type As String
		Public khbh As String
		Public khlsh As Integer
		Public drlsh As Integer
		Public hjsl As Decimal
		Public TJ_Use_hjsl As Decimal
		Public hjmy As Decimal
		Public hjsy As Decimal
		Public hjysje As Decimal
		Public hjql As Decimal
		Public hjyszk As Decimal
		Public skqx_date As Date
		Public rq As Date
		Public gh As String
		Public StoreName As String
		Public djbz As String
		Public Pc As String
		Public Chfs As String
		Public th As String
		Public zf As String
		Public jsfs As String
		Public ck As String
		Public ywy As String
		Public hjcbje As Decimal
		Public hjtcje As Decimal
		Public hjmlje As Decimal
		Public hjmll As Decimal
		Public JgType As String
		Public Jqbh As String
		Public SHXX_dz As String
		Public SHXX_lxr As String
		Public SHXX_dh As String
		Public SHXX_sj As String
		Public WLXX_fhsj As String
		Public WLXX_gs As String
		Public WLXX_dh As String
		Public WLXX_bz As String
		Public WLXX_qssj As String
		Public WLXX_qsr As String
		Public SjDkrq As String
		Public jsr As String
		Public Prn_times As Integer
		Public Prn_DateTime_Str As String
		Public thjd As String
	End Structure

	''' <summary>
	''' One line of a 其它收入 document. QTSLD_Add writes one row per element and uses element 0 for the
	''' amount change and settlement.
	''' </summary>
	Public Structure _DJStruct_QTSLd
		Public DwType As String
		Public DwType_Dwbh As String
		Public djbh As String
		Public rq As Date
		Public jsr As String
		Public zdr As String
		Public fpdh As String
		Public djbz As String
		Public hjje As Decimal
		Public Skje As Decimal
		Public Qlje As Decimal
		Public YSkje As Decimal
		Public jsfs As String
		Public StoreName As String
		Public Jqbh As String
		Public sllb As String
		Public je As Decimal
		Public bz As String
	End Structure

	''' <summary>
	''' Receipt header for Skd_Add. A DjType_djbh equal to QCJZ_ plus DwType_Dwbh makes that text
	''' the receipt number; otherwise Skd_Add assigns djbh.
	''' </summary>
	Public Structure _DJStruct_Skd_ZB
		Public djbh As String
		Public Rq As Date
		Public DwType As String
		Public DwType_Dwbh As String
		Public Skje As Decimal
		Public Dec_YSkje As Decimal
		Public Qlje As Decimal
		Public DjJe As Decimal
		Public Bz As String
		Public Jsfs As String
		Public DjType As String
		Public DjType_djbh As String
		Public Jsr As String
		Public StoreName As String
		Public Ywy As String
		Public Hykh As String
		Public Jqbh As String
		Public Gh As String
		Public ZF_state As String
		Public cz_bz As String
	End Structure

	''' <summary>
	''' One receipt detail. The callers in this module set New_Qkje to Zje - Bcskje - BcQlje, and
	''' Skd_Add overwrites djbh.
	''' </summary>
	Public Structure _DJStruct_Skd_mx
		Public djbh As String
		Public Xh As Integer
		Public Rq As Date
		Public Skqx As String
		Public Zje As Decimal
		Public Sou_Qkje As Decimal
		Public Bcskje As Decimal
		Public BcQlje As Decimal
		Public New_Qkje As Decimal
		Public Ywlx As String
		Public Ywlx_djbh As String
	End Structure

	''' <summary>
	''' Transfer row for ZCD_ADD. HjRecSL and HjNoJsSL are not part of its insert; the stored totals
	''' come from ZCD_update_hjsl.
	''' </summary>
	Public Structure _DJStruct_ZCD
		Public djbh As String
		Public Djzt As String
		Public Rq As Date
		Public Ck_Out As String
		Public Ck_In As String
		Public Gh As String
		Public StoreName As String
		Public Hjsl As Decimal
		Public Hjmy As Decimal
		Public Hjsy As Decimal
		Public DjBz As String
		Public Jqbh As String
		Public Bkid As Long
		Public Cbdj As Decimal
		Public sl As Decimal
		Public zcmy As Decimal
		Public zcsy As Decimal
		Public bz As String
		Public ShSJ_text As String
		Public RecSL As Decimal
		Public RecSJ_text As String
		Public RecBZ As String
		Public NoJsSL As Decimal
		Public NoJsSJ_text As String
		Public NoJsBZ As String
		Public RecNojs_Gh As String
		Public HjRecSL As Decimal
		Public HjNoJsSL As Decimal
	End Structure

	''' <summary>
	''' Rental record for BKZJ_ADD. Dates are kept as text, and the GH fields hold the return
	''' details that BKZJ_GH updates.
	''' </summary>
	Public Structure _DJStruct_Zj
		Public ZJid As String
		Public ZJobject As String
		Public ZJmc As String
		Public ZJrq As String
		Public ZJjsfs As String
		Public bkid As Long
		Public zj As Decimal
		Public zq As Decimal
		Public cqzj As Decimal
		Public yj As Decimal
		Public Bz As String
		Public ZJck As String
		Public ZJstorename As String
		Public GHrq As String
		Public GHstorename As String
		Public GHck As String
		Public GHzj As Decimal
		Public Sszj As Decimal
		Public GHjsfs As String
	End Structure

#End Region

End Module
End Namespace
