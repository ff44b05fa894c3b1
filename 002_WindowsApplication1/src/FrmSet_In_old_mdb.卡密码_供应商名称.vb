' Provides a symmetric character transform that XORs each character with a 7-bit value from a
' reseeded VB random sequence, and a button-driven batch that copies each discount row's supplier
' name into its book's 其它属性2 field, one update per row while the reader stays open.
Imports WindowsApplication1.MyProg.Mdl_公共子程序

Partial Public Class FrmSet_In_old_mdb
    Inherits System.Windows.Forms.Form

    Private Function EDcode(ByVal CharString As String) As String

        Dim f As Long

        'Encrypt/Decrypt a String
        Dim PSWD As Integer = 916

        Dim char1 As String
        Dim pswdChar As String
        Dim asc1 As Integer
        Dim sngRnd As Single
        Dim pswdCode As Integer
        Dim EDStr As String = ""

        Try
            If Len(CharString) = 0 Then
                EDcode = ""
                Exit Function
            End If
            ' Seed the random-number generator with a fixed value.
            sngRnd = Rnd(-PSWD)
            For f = 0 To CharString.Length - 1
                ' Retrieve next character.
                char1 = CharString.Substring(f, 1)
                ' Get ASCII value.
                asc1 = Asc(char1)
                ' Randomize encryption on the fly
                pswdCode = Int(256 * Rnd()) And &H7F
                ' Perform encryption.
                asc1 = asc1 Xor pswdCode
                ' Convert back to character.
                char1 = Chr(asc1)

                EDStr = EDStr + char1
            Next f

            EDcode = EDStr

        Catch ex As Exception
            ' Any failure returns an empty string, the same result as empty input.
            EDcode = ""
        End Try

    End Function

    Private Sub btnupdate_from_bookjhzk_to_sp_gysmc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnupdate_from_bookjhzk_to_sp_gysmc.Click
        update_from_bookjhzk_to_sp_gysmc()
    End Sub

    Private Sub update_from_bookjhzk_to_sp_gysmc()

        Dim dr As System.Data.OleDb.OleDbDataReader = Nothing
        Dim sql As String
        Dim gysmc As String

        ' The left join keeps discount rows that have no matching supplier, with a null name.
        sql = "select zk.bkid,gys.供应商 as gysmc from book进货折扣 as zk left join 供应商信息 as gys on zk.供应商编号=gys.供应商编号 order by zk.id"
        CNmain.RunSql(sql, dr)
        Try
            While dr.Read
                gysmc = OC_DbFiledVal_Ret_StrVal(dr("gysmc"))

                ' If several rows share a bkid, they run in zk.id order, so the last name wins.
                CNmain.RunSql("update bookinfo set 其它属性2='" & Replace(gysmc, "'", "''") & "' where bkid=" & dr("bkid"))
            End While
        Finally
            ' Closing in Finally releases the reader even when an update fails.
            If dr IsNot Nothing Then dr.Close()
        End Try

    End Sub

End Class
