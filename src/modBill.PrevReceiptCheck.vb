' Adds up earlier payment records from a given table that match a current record, and adds those
' totals into a running accumulator. prevYongsuCheck builds the SQL text, passing each
' interpolated record value through prevYongsuSqlText, then runs it with My_SELECT. The
' accumulator prevR is passed ByRef and only ever added to, so calls over several tables build one
' combined total.
Option Strict Off
Option Explicit On

Imports Newtonsoft.Json
Imports System.Data.OleDb
Imports System.Data.Common
Imports diCon = MySql.Data.MySqlClient
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexDrawPrint
Imports pelnodexModCommon.modCommon

Partial Module modBill
    ''' <summary>
    ''' Returns True and adds to prevR only when the summed charge total or the summed payment
    ''' amounts are nonzero; otherwise prevR is left unchanged.
    ''' </summary>
    Private Function prevYongsuCheck(snTbl As String, ByRef osnR As snRecord, ByRef prevR As prevSunapRecord) As Boolean
        Dim strSql As String = " "
        strSql += " SELECT IFNULL(SUM(sn_cash), 0) AS cash, IFNULL(SUM(sn_cashyongkumak), 0) AS cashyongkumak, IFNULL(SUM(sn_card), 0) AS card, IFNULL(SUM(sn_dckumak), 0) AS dckumak, "
        strSql += "        IFNULL(SUM(sn_misukumak), 0) AS misukumak, IFNULL(SUM(sn_hbkumak), 0) AS hbkumak, IFNULL(SUM(sn_chongkumak), 0) AS chongkumak, "
        strSql += "        IFNULL(SUM(sn_chungkumak), 0) AS chungkumak, IFNULL(SUM(sn_boninkumak), 0) AS boninkumak, IFNULL(SUM(sn_bigupkumak), 0) AS bigupkumak, "
        strSql += "        IFNULL(SUM(sn_jangkumak), 0) AS jangkumak, IFNULL(SUM(sn_etc1), 0) AS jiwonkumak, IFNULL(SUM(sn_etc2), 0) AS pregkumak, "
        strSql += "        IFNULL(SUM(sn_daebulkumak), 0) AS daebulkumak, IFNULL(SUM(sn_sanghankumak), 0) AS sanghankumak, IFNULL(SUM(sn_all100), 0) AS all100, "
        strSql += "        IFNULL(SUM(sn_chong), 0) AS chong, IFNULL(SUM(sn_bchung), 0) AS bchung, IFNULL(SUM(sn_achong), 0) AS achong, IFNULL(SUM(sn_bchong), 0) AS bchong "
        strSql += " FROM " & snTbl & " "
        strSql += " WHERE sn_weibgu = '" & prevYongsuSqlText(osnR.Weibgu) & "' "
        ' When Setup100 is "T", the sn_saup filter is dropped, so matching rows from every saup
        ' value count.
        If UCase(WSREC.Setup100) <> "T" Then strSql += " AND sn_saup = '" & prevYongsuSqlText(osnR.Saup) & "' "
        strSql += "  AND sn_chart = '" & prevYongsuSqlText(osnR.Chart) & "' "
        strSql += "  AND sn_yuhyung = '" & prevYongsuSqlText(osnR.Yuhyung) & "' "
        ' CInt(osnR.Saup) is used as an index into WKSREC, so Saup must be numeric and within
        ' range. The sn_jinchal filter is added only when Weibgu is "2".
        If (UCase(Trim(WKSREC(CInt(osnR.Saup)).kSetup10)) = "M") Or
           (UCase(Trim(WKSREC(CInt(osnR.Saup)).kSetup28)) = "Y") Then
            If Trim(osnR.Weibgu) = "2" Then strSql += " AND sn_jinchal = '" & prevYongsuSqlText(osnR.Jinchal) & "' "
        End If
        strSql += "  AND sn_sunapgu < '5' "
        ' A row must start on or after Fymd and end between Fymd and Lymd. A row that starts
        ' before Fymd is excluded even if it ends inside the range.
        strSql += "  AND sn_fymd >= '" & prevYongsuSqlText(osnR.Fymd) & "' "
        strSql += "  AND ( sn_lymd BETWEEN '" & prevYongsuSqlText(osnR.Fymd) & "' AND '" & prevYongsuSqlText(osnR.Lymd) & "' ) "

        Dim WR As System.Data.DataTable = My_SELECT(myCon, strSql, WSREC.DBDir)
        ' An aggregate query without GROUP BY returns one row even when nothing matches, and
        ' IFNULL turns its sums into zeros. The zero test below is what detects "nothing found".
        If WR.Rows.Count = 0 Then
            WR = Nothing
            Return False
        End If

        Dim myCash As Double = CDbl(WR.Rows(0).Item("Cash"))
        Dim myCashYongKumak As Double = CDbl(WR.Rows(0).Item("CashYongKumak"))
        Dim myCard As Double = CDbl(WR.Rows(0).Item("Card"))
        Dim myDcKumak As Double = CDbl(WR.Rows(0).Item("dcKumak"))
        Dim myMisuKumak As Double = CDbl(WR.Rows(0).Item("misuKumak"))
        ' Payment total is cash plus cash-yong plus card plus discount plus unpaid, e.g. 1000 cash
        ' and 500 card give 1500.
        Dim mySunapKum As Double = myCash + myCashYongKumak + myCard + myDcKumak + myMisuKumak
        Dim myChongKumak As Double = CDbl(WR.Rows(0).Item("ChongKumak"))

        If myChongKumak = 0 And mySunapKum = 0 Then
            WR = Nothing
            Return False
        End If
        prevR.Cash += myCash
        prevR.CashYongKumak += myCashYongKumak
        prevR.Card += myCard
        prevR.misuKumak += myMisuKumak
        prevR.dcKumak += myDcKumak
        prevR.ChongKumak += myChongKumak
        ' These columns are added through late binding under Option Strict Off. The DataTable
        ' column lookup ignores case, so these names match the lowercase aliases.
        prevR.chungKumak += WR.Rows(0).Item("chungKumak")
        prevR.boninKumak += WR.Rows(0).Item("boninKumak")
        prevR.bigupKumak += WR.Rows(0).Item("bigupKumak")
        prevR.JangKumak += WR.Rows(0).Item("JangKumak")
        prevR.jiwonKumak += WR.Rows(0).Item("jiwonKumak")
        prevR.pregKumak += WR.Rows(0).Item("pregKumak")
        prevR.DaebulKumak += WR.Rows(0).Item("DaebulKumak")
        prevR.sanghanKumak += WR.Rows(0).Item("sanghanKumak")
        prevR.All100 += WR.Rows(0).Item("All100")
        prevR.Chong += WR.Rows(0).Item("Chong")
        prevR.BChung += WR.Rows(0).Item("BChung")
        prevR.AChong += WR.Rows(0).Item("AChong")
        prevR.BChong += WR.Rows(0).Item("BChong")
        WR = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Escapes quotes and special characters so values cannot end the SQL literal early. Nothing
    ''' converts to an empty string.
    ''' </summary>
    Private Function prevYongsuSqlText(ByVal value As Object) As String
        Return diCon.MySqlHelper.EscapeString(Convert.ToString(value))
    End Function
End Module
