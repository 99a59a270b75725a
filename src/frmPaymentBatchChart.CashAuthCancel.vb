' Cancels a recorded cash-receipt approval for a payment batch entry and rolls the payment record
' back to match. cashAuthCheck looks up an uncancelled approval row in the cash table and, once
' the user confirms, loads it into a cashAuthRecord. It then hands that record to cashAuthCancel.
' cashAuthCancel asks for a cancel reason and calls the configured cancel module. Only after that
' call succeeds does it write the cancel row and a log row, mark the original approval cancelled,
' and move the amount back into the yearly sn table.
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexDrawPrint.KIOSK
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComboGrid
Imports pelnodexModComSpread.modComSpread
Imports pelnodexRefInterface.clsRef95
Imports priveVik.modPaymentBatchWork
Imports MySql.Data.MySqlClient

Partial Public Class frmPaymentBatchChart
	Inherits DevComponents.DotNetBar.OfficeForm

	''' <summary>
	''' Returns True when an uncancelled approval still stands: the user declined, or the cancel
	''' failed. Returns False when there is no approval, or the cancel succeeded. Callers can
	''' therefore treat True as "stop, a live receipt remains".
	''' </summary>
	Private Function cashAuthCheck(snbmR As snbmRecord, yNumber As Double) As Boolean
		Dim readDB As New DataTable
		Dim BuildSql As String = " SELECT *, " & Decryptsql("ca_jumin", "cajumin") & " FROM cash "
		BuildSql += " WHERE ca_gubun =  '0'  "
		BuildSql += " AND ca_saup = '" & SqlStr(snbmR.Saup) & "' "
		BuildSql += " AND ca_weibgu = '" & SqlStr(snbmR.Weibgu) & "' "
		BuildSql += " AND ca_chart = '" & SqlStr(snbmR.Chart) & "' "
		BuildSql += " AND ca_ymd = '" & SqlStr(snbmR.Ymd) & "' "
		BuildSql += " AND ca_number = " & yNumber & " "
		BuildSql += " AND ca_sunapgu = '" & SqlStr(snbmR.Sunapgu) & "' "
		BuildSql += " AND ca_cancel = '0' "
		readDB = My_SELECT(myCon, BuildSql, WSREC.DBDir)
		' No matching approval row means there is nothing to cancel, so the caller may proceed.
		If readDB.Rows.Count = 0 Then Return False

		' Declining leaves the approval in place, so the result is True, the same as a failed
		' cancel.
		If Msg("현금영수증 승인내역이 있습니다.!!" & vbCrLf & " 현금영수증 승인취소 하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then Return True

		Dim ocaR As New cashAuthRecord(True)
		With readDB.Rows(0)
			ocaR.Gubun = Trim(.Item("ca_gubun") & "")
			ocaR.Ymd = Trim(.Item("ca_ymd") & "")
			ocaR.Number = .Item("ca_number")
			ocaR.Cancel = Trim(.Item("ca_cancel") & "")
			ocaR.Sunapgu = Trim(.Item("ca_sunapgu") & "")
			ocaR.Saup = Trim(.Item("ca_saup") & "")
			ocaR.Weibgu = Trim(.Item("ca_weibgu") & "")
			ocaR.Chart = Trim(.Item("ca_chart") & "")
			ocaR.Yuhyung = Trim(.Item("ca_yuhyung") & "")
			ocaR.Jinchal = Trim(.Item("ca_jinchal") & "")
			ocaR.Suname = Trim(.Item("ca_suname") & "")
			' The stored number is decrypted by the SQL expression aliased cajumin, then decoded
			' with the row's own encryption type.
			ocaR.Jumin = DecryptValue(Trim(.Item("cajumin") & ""), Trim(.Item("ca_enctype") & ""))
			ocaR.Cash = .Item("ca_cash")
			ocaR.Okymd = Trim(.Item("ca_okymd") & "")
			ocaR.AuthNum = Trim(.Item("ca_authnum") & "")

			ocaR.Kumak = .Item("ca_kumak")
			ocaR.Vat = .Item("ca_vat")
			ocaR.svcKumak = .Item("ca_svckumak")
			ocaR.cardNO = Trim(.Item("ca_cardno") & "")
			ocaR.entTerm = Trim(.Item("ca_endterm") & "")
			ocaR.Allot = Trim(.Item("ca_allot") & "")
			ocaR.cardPass = Trim(.Item("ca_cardpass") & "")
			ocaR.prevAuthNum = Trim(.Item("ca_prevauthnum") & "")
			ocaR.prevOkymd = Trim(.Item("ca_prevokymd") & "")
			ocaR.ptCardCD = Trim(.Item("ca_ptcardcd") & "")
			ocaR.ptCardNO = Trim(.Item("ca_ptcardno") & "")
			ocaR.Username = Trim(.Item("ca_username") & "")
			ocaR.Etc1 = Trim(.Item("ca_etc1") & "")
			ocaR.Etc2 = Trim(.Item("ca_etc2") & "")
			ocaR.Etc3 = Trim(.Item("ca_etc3") & "")
			ocaR.Etc4 = Trim(.Item("ca_etc4") & "")
			ocaR.Etc5 = Trim(.Item("ca_etc5") & "")
			' The cancel module takes these two values, which are stored in the Etc3 and Etc4
			' columns.
			ocaR.rnTrader = ocaR.Etc3
			ocaR.sPinYn = ocaR.Etc4

			ocaR.vanGu = Trim(.Item("ca_vangu") & "")
			ocaR.encType = Trim(.Item("ca_enctype") & "")
			' Only the first matching row is cancelled, even if the query returned several.
			If cashAuthCancel(ocaR) = True Then Return False

			Return True
		End With

	End Function


	''' <summary>
	''' The result is the function's own return variable. The cancel-module branches assign it, and
	''' any Setup95 value outside 1–5 leaves it False. That False reaches the failure message, and
	''' nothing is written.
	''' </summary>
	Private Function cashAuthCancel(ocaR As cashAuthRecord) As Boolean
		Dim ncsR As New cashAuthRecord(True)
		With ncsR
			.Gubun = "0"
			.Ymd = ocaR.Ymd
			.Number = ocaR.Number
			' A cancel row has ca_cancel 1. The original row is later set to 2, so neither is
			' matched again by the ca_cancel = '0' lookups.
			.Cancel = 1
			.Sunapgu = ocaR.Sunapgu

			.Saup = ocaR.Saup
			.Weibgu = ocaR.Weibgu
			.Chart = ocaR.Chart
			.Yuhyung = ocaR.Yuhyung
			.Jinchal = ocaR.Jinchal
			.Suname = ocaR.Suname
			.Jumin = ocaR.Jumin

			.Cash = ocaR.Cash
			.Kumak = ocaR.Kumak
			.Vat = ocaR.Vat
			.svcKumak = ocaR.svcKumak
			.cardNO = ocaR.cardNO
			.entTerm = ocaR.entTerm
			.Allot = ocaR.Allot
			.cardPass = ocaR.cardPass
			' The original approval's number and date become the "previous" pair that the cancel
			' module uses to identify the transaction to reverse.
			.prevAuthNum = ocaR.AuthNum
			.prevOkymd = ocaR.Okymd
			.ptCardCD = ocaR.ptCardCD
			.ptCardNO = ocaR.ptCardNO

			' The cancel row records the operator who performed the cancel, not the one who issued
			' the receipt.
			.Username = pUsrR.ID
			.Etc1 = ocaR.Etc1
			.Etc2 = ocaR.Etc2
			.Etc3 = ocaR.Etc3
			.Etc4 = ocaR.Etc4
			.Etc5 = ocaR.Etc5
			.rnTrader = ocaR.rnTrader
			.sPinYn = ocaR.sPinYn
			.vanGu = ocaR.vanGu
			.encType = ocaR.encType
			.cancelSayu = InputBox("현금영수증 취소사유를 입력하세요.!!" & vbCrLf & vbCrLf & _
								   vbTab & "1. 거래취소" & vbCrLf & _
								   vbTab & "2. 오류발급" & vbCrLf & _
								   vbTab & "3. 기타", "현금영수증 취소사유 입력", "1")
			' Val turns an empty string (from the InputBox Cancel button) or text into 0, which is
			' rejected along with anything above 3. For example, "2" passes and "0" or "4" fail.
			If Val(.cancelSayu) < 1 Or Val(.cancelSayu) > 3 Then
				Msg("현금영수증 취소사유를 잘 못 입력하셨습니다.!!" & vbCrLf & _
					"    1. 거래취소" & vbCrLf & _
					"    2. 오류발급" & vbCrLf & _
					"    3. 기타", MessageBoxButtons.OK, 1, "")
				Return False
			End If
		End With

		Dim buildSql As String
		Select Case Trim(WSREC.Setup95)
			Case "1", "2", "3", "4"
				Dim oClass As Object
				' The class is loaded by reflection and called late-bound through Object, so the
				' argument list must match the DLL's method exactly.
				oClass = DllReflection("pelnodexCashAuth.dll", "clsCashAuth")
				cashAuthCancel = oClass.KOCESCashAuthCancel("2", ncsR.Saup, ncsR.Jumin, ncsR.Kumak,
											ncsR.Vat, ncsR.svcKumak, ncsR.AuthNum, ncsR.Okymd, ncsR.ResCode, ncsR.rnTrader,
											ncsR.sPinYn, False, ncsR.prevAuthNum, ncsR.prevOkymd, ncsR.cancelSayu)
				oClass = Nothing
			Case "5"
				Dim stPrice As String = "4"
				Dim stRegulator As String = ""
				Dim stResCode As String = ""
				cashAuthCancel = Ref.PelnodexCashAuth.NPCashAuthCancel(ncsR.Saup, stPrice, ncsR.Kumak, ncsR.Vat, 0,
																  ncsR.Jumin, ncsR.rnTrader, ncsR.AuthNum, ncsR.Okymd, stResCode, _
																  stRegulator, ncsR.prevAuthNum)
				If cashAuthCancel = True Then
					' On success, the second and third "|"-separated fields of the returned string
					' hold the new approval number and date. For "a|N|D", AuthNum becomes N and
					' Okymd becomes D.
					Dim stSplit() As String = Split(stRegulator, "|")
					ncsR.AuthNum = stSplit(1)
					ncsR.Okymd = stSplit(2)
				End If
		End Select

		If cashAuthCancel = False Then
			Msg("해당건이 취소승인이 완료되지않았습니다.!!", MessageBoxButtons.OK, 1, "")
			Return False
		End If

		' The cancel row is written with the new approval number and date. Its etc3 and etc4
		' columns take rnTrader and sPinYn, and its encryption type is the current Setup237
		' setting rather than the original row's.
		buildSql = " REPLACE INTO cash "
		buildSql += " ( ca_gubun, ca_ymd, ca_number, ca_cancel, ca_sunapgu, ca_saup, ca_weibgu, ca_chart, ca_yuhyung, ca_jinchal, ca_suname, ca_jumin, ca_cash, ca_okymd, ca_authnum, "
		buildSql += " ca_kumak, ca_vat, ca_svckumak, ca_cardno, ca_endterm, ca_allot, ca_cardpass, ca_prevauthnum, ca_prevokymd, ca_ptcardcd, ca_ptcardno, ca_username, ca_etc1, "
		buildSql += " ca_etc2, ca_etc3, ca_etc4, ca_etc5, ca_vangu, ca_enctype ) "
		buildSql += " VALUES ( "
		buildSql += " '" & SqlStr(ncsR.Gubun) & "', '" & SqlStr(ncsR.Ymd) & "', " & ncsR.Number & ", '" & SqlStr(ncsR.Cancel) & "', '" & SqlStr(ncsR.Sunapgu) & "', '" & SqlStr(ncsR.Saup) & "', '" & SqlStr(ncsR.Weibgu) & "', '" & SqlStr(ncsR.Chart) & "', '" & SqlStr(ncsR.Yuhyung) & "', "
		buildSql += " '" & SqlStr(ncsR.Jinchal) & "', '" & SqlStr(ncsR.Suname) & "', " & Encryptsql(ncsR.Jumin) & ", " & ncsR.Cash & ", '" & SqlStr(ncsR.Okymd) & "', '" & SqlStr(ncsR.AuthNum) & "', " & ncsR.Kumak & ", " & ncsR.Vat & ", "
		buildSql += " " & ncsR.svcKumak & ", '" & SqlStr(ncsR.cardNO) & "', '" & SqlStr(ncsR.entTerm) & "', '" & SqlStr(ncsR.Allot) & "', '" & SqlStr(ncsR.cardPass) & "', '" & SqlStr(ncsR.prevAuthNum) & "', '" & SqlStr(ncsR.prevOkymd) & "', '" & SqlStr(ncsR.ptCardCD) & "', "
		buildSql += " '" & SqlStr(ncsR.ptCardNO) & "', '" & SqlStr(ncsR.Username) & "', '" & SqlStr(ncsR.Etc1) & "', '" & SqlStr(ncsR.Etc2) & "', '" & SqlStr(ncsR.rnTrader) & "', '" & SqlStr(ncsR.sPinYn) & "', '" & SqlStr(ncsR.Etc5) & "', '" & SqlStr(ncsR.vanGu) & "', '" & SqlStr(WSREC.Setup237) & "' ) "
		My_EXECUTE(myCon, buildSql, WSREC.DBDir)

		' Every cancel is also logged with the VAN setting, a server timestamp formatted as
		' yyyyMMddHHmmss, and this workstation's COMNAME.
		buildSql = " REPLACE INTO cashlog "
		buildSql += " ( ca_van, ca_gubun, ca_ymd, ca_number, ca_cancel, ca_sunapgu, ca_saup, ca_weibgu, ca_chart, ca_yuhyung, ca_jinchal, ca_suname, ca_jumin, ca_cash, ca_okymd, ca_authnum, "
		buildSql += " ca_kumak, ca_vat, ca_svckumak, ca_cardno, ca_endterm, ca_allot, ca_cardpass, ca_prevauthnum, ca_prevokymd, ca_ptcardcd, ca_ptcardno, ca_username, ca_etc1, ca_etc2, "
		buildSql += " ca_etc3, ca_etc4, ca_etc5, ca_sysdate, ca_comname, ca_enctype ) "
		buildSql += " VALUES ( "
		buildSql += " '" & SqlStr(WSREC.Setup234) & "', '" & SqlStr(ncsR.Gubun) & "', '" & SqlStr(ncsR.Ymd) & "', " & ncsR.Number & ", '" & SqlStr(ncsR.Cancel) & "', '" & SqlStr(ncsR.Sunapgu) & "', '" & SqlStr(ncsR.Saup) & "', '" & SqlStr(ncsR.Weibgu) & "', "
		buildSql += " '" & SqlStr(ncsR.Chart) & "', '" & SqlStr(ncsR.Yuhyung) & "', '" & SqlStr(ncsR.Jinchal) & "', '" & SqlStr(ncsR.Suname) & "', " & Encryptsql(ncsR.Jumin) & ", " & ncsR.Cash & ", '" & SqlStr(ncsR.Okymd) & "', '" & SqlStr(ncsR.AuthNum) & "', " & ncsR.Kumak & ", "
		buildSql += " " & ncsR.Vat & ", " & ncsR.svcKumak & ", '" & SqlStr(ncsR.cardNO) & "', '" & SqlStr(ncsR.entTerm) & "', '" & SqlStr(ncsR.Allot) & "', '" & SqlStr(ncsR.cardPass) & "', '" & SqlStr(ncsR.prevAuthNum) & "', '" & SqlStr(ncsR.prevOkymd) & "', "
		buildSql += " '" & SqlStr(ncsR.ptCardCD) & "', '" & SqlStr(ncsR.ptCardNO) & "', '" & SqlStr(ncsR.Username) & "', '" & SqlStr(ncsR.Etc1) & "', '" & SqlStr(ncsR.Etc2) & "', '" & SqlStr(ncsR.rnTrader) & "', '" & SqlStr(ncsR.sPinYn) & "', '" & SqlStr(ncsR.Etc5) & "', "
		buildSql += "  DATE_FORMAT(NOW(), '%Y%m%d%H%i%S') , '" & SqlStr(COMNAME) & "', '" & SqlStr(WSREC.Setup237) & "' ) "
		My_EXECUTE(myCon, buildSql, WSREC.DBDir)

		' This step must come after the insert above. Filtering on ca_cancel = '0' and on the
		' original approval number matches only the original row. The new cancel row carries
		' ca_cancel 1 and a different number, so it is not matched.
		buildSql = " UPDATE cash SET "
		buildSql += " ca_cancel = '2' "
		buildSql += " WHERE ca_gubun = '0'"
		buildSql += " AND ca_number = " & ocaR.Number & " "
		buildSql += " AND ca_cancel = '0' "
		buildSql += " AND ca_Saup = '" & SqlStr(ocaR.Saup) & "' "
		buildSql += " AND ca_Chart = '" & SqlStr(ocaR.Chart) & "' "
		buildSql += " AND ca_Weibgu = '" & SqlStr(ocaR.Weibgu) & "' "
		buildSql += " AND ca_Yuhyung = '" & SqlStr(ocaR.Yuhyung) & "' "
		buildSql += " AND ca_authnum = '" & SqlStr(ncsR.prevAuthNum) & "' "
		buildSql += " AND ca_etc1 = '" & SqlStr(ocaR.Etc1) & "' "
		buildSql += " AND ca_etc2 = '" & SqlStr(ocaR.Etc2) & "' "
		My_EXECUTE(myCon, buildSql, WSREC.DBDir)

		' The payment table is chosen by year. The first four characters of Ymd, YYYY, select
		' table snYYYY, and any backtick is doubled so it stays inside the quoted identifier.
		buildSql = " UPDATE `sn" & Replace(Strings.Left(ocaR.Ymd, 4), "`", "``") & "` SET  "
		' The receipt amount is added back to sn_cash, and the receipt-amount, receipt-number and
		' identity-number fields are cleared.
		buildSql += " sn_cash = sn_cash + " & ocaR.Cash & ", "
		buildSql += " sn_cashyongkumak = 0, "
		buildSql += " sn_cashyongnum = '', "
		buildSql += " sn_sinbunnum = '' "
		buildSql += " WHERE sn_saup = '" & SqlStr(ocaR.Saup) & "' "
		buildSql += " AND sn_weibgu = '" & SqlStr(ocaR.Weibgu) & "' "
		buildSql += " AND sn_chart = '" & SqlStr(ocaR.Chart) & "' "
		buildSql += " AND sn_yuhyung = '" & SqlStr(ocaR.Yuhyung) & "' "
		' The sn_jinchal match is added only when the site's kSetup10 is "M" or kSetup28 is "Y",
		' compared trimmed and case-insensitively. Otherwise every row for the visit with this
		' number and payment type is updated.
		If UCase(Trim(WKSREC(ocaR.Saup).kSetup10)) = "M" Or UCase(Trim(WKSREC(ocaR.Saup).kSetup28)) = "Y" Then
			buildSql += " AND sn_jinchal = '" & SqlStr(ocaR.Jinchal) & "' "
		End If
		buildSql += " AND sn_sunapgu =  '" & SqlStr(ocaR.Sunapgu) & "'  "
		buildSql += " AND sn_number = " & ocaR.Number & " "
		My_EXECUTE(myCon, buildSql, WSREC.DBDir)

		Return True

	End Function


	''' <summary>
	''' Concatenating with "" turns Nothing into an empty string before MySqlHelper escapes quotes
	''' and backslashes. Callers still wrap the result in single quotes themselves.
	''' </summary>
	Private Shared Function SqlStr(value As Object) As String
		Return MySqlHelper.EscapeString(value & "")
	End Function


End Class
