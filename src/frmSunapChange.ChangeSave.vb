' Saves an edit to an existing payment record in two stages. changeTypeSet copies the edited
' amounts from sprAfter and the form controls into the snRecord passed ByRef. It validates them,
' decides whether a cash-receipt or card approval is needed, and returns False to abort.
' sunapChange takes that record and compares it with the form field _originalRecord. It cancels
' earlier approvals, sends new ones, deletes stale misu and tongjang rows, and then either moves
' the record to another yearly table or updates it in place. sunapChange relies on fields that
' changeTypeSet sets, such as cashAuth, cardAuth, cardManual, Chamgo and memoMent.
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread

Partial Public Class frmSunapChange
    Inherits DevComponents.DotNetBar.OfficeForm

    '--------------------------------------------------------------
    '   FUNCTION NAME       : Private Function changeTypeSet(osnR as snRecord) As Boolean
    '   FUNCTION            : 변경된 내용을 내부 변수에 Setting 하는 함수
    '   PARAMETER           :    osnR     - 수납자료 클래스 변수
    '       IN OUT
    '--------------------------------------------------------------
    Private Function changeTypeSet(ByRef osnR As snRecord, tbtnGubun As Integer) As Boolean
        ' Holds the Yes/No/Cancel answer of the large-total cash-receipt prompt further down.
        Dim iResult As Integer

        Dim o_sprMst As SheetView
        ' Every amount below is read from this sheet, through CellX with a row label and the 금액
        ' column.
        o_sprMst = Me.sprAfter.ActiveSheet

        ' Each amount is zeroed before its cell is read, so a blank or non-numeric cell counts as
        ' 0 instead of keeping the value already on the record.
        osnR.Card = 0
        If IsNumeric(CellX(o_sprMst, "카드", "금액").Text) Then
            osnR.Card = CType(CellX(o_sprMst, "카드", "금액").Text, Decimal)
        End If
        osnR.CashYongKumak = 0
        If IsNumeric(CellX(o_sprMst, "현금영수증", "금액").Text) Then
            osnR.CashYongKumak = CType(CellX(o_sprMst, "현금영수증", "금액").Text, Decimal)
        End If
        osnR.Cash = 0
        If IsNumeric(CellX(o_sprMst, "현금", "금액").Text) Then
            osnR.Cash = CType(CellX(o_sprMst, "현금", "금액").Text, Decimal)
        End If
        osnR.dcKumak = 0
        If IsNumeric(CellX(o_sprMst, "할인금액", "금액").Text) Then
            osnR.dcKumak = CType(CellX(o_sprMst, "할인금액", "금액").Text, Decimal)
        End If
        ' Keeps only the first two characters of the reason cell's value; a Nothing value becomes
        ' an empty string under Strings.Left.
        osnR.DcSayu = Strings.Left(CType(CellX(o_sprMst, "할인사유", "금액").Value, String), 2)
        osnR.misuKumak = 0
        If IsNumeric(CellX(o_sprMst, "미수금액", "금액").Text) Then
            osnR.misuKumak = CType(CellX(o_sprMst, "미수금액", "금액").Text, Decimal)
        End If
        osnR.MisuSayu = Strings.Left(CType(CellX(o_sprMst, "미수사유", "금액").Value, String), 2)
        ' Supply value and VAT are stored on the record but are not part of the snKumak total
        ' computed below.
        osnR.gongKumak = 0
        If IsNumeric(CellX(o_sprMst, "공급가액", "금액").Text) Then
            osnR.gongKumak = CType(CellX(o_sprMst, "공급가액", "금액").Text, Decimal)
        End If
        osnR.vatKumak = 0
        If IsNumeric(CellX(o_sprMst, "부가세액", "금액").Text) Then
            osnR.vatKumak = CType(CellX(o_sprMst, "부가세액", "금액").Text, Decimal)
        End If

        o_sprMst = Nothing

        ' jobGubun is copied from the form field and later decides whether cash is folded into the
        ' cash-receipt amount; tbtnGubun comes from the caller.
        osnR.jobGubun = jobGubun
        osnR.btnGubun = tbtnGubun

        osnR.sunapGu = Me.cmbSunapgu.SelectedValue

        ' Val gives 0 for non-numeric text, so an empty or unparsable selection fails this 1 to 6
        ' range check.
        If Val(osnR.sunapGu) < 1 Or Val(osnR.sunapGu) > 6 Then
            MsgBox("수납구분을 확인하세요.!!", MsgBoxStyle.Information, "가 나 시 스 템 (주)")
            Return False
        End If

        ' Only the first character of the combo text is used as the code, and it must fall within
        ' 1 to 3.
        osnR.magamGu = Strings.Mid(Me.cmbMagamgu.Text, 1, 1)
        If Val(osnR.magamGu) < 1 Or Val(osnR.magamGu) > 3 Then
            MsgBox("마감구분을 확인하세요.!!", MsgBoxStyle.Information, "가 나 시 스 템 (주)")
            Return False
        End If

        ' Hyphens are stripped so the date compares as a digit string against Fymd; this is a
        ' string comparison, which orders correctly only for strings of equal length.
        osnR.Ymd = Replace(Me.SunapDatePicker.Text, "-", "")
        If Trim(osnR.Ymd) < Trim(osnR.Fymd) Then
            MsgBox("수납일자가 계산시작일자보다 작습니다.!!", MsgBoxStyle.Information, "가 나 시 스 템 (주)")
            Return False
        End If

        ' Example: card 30000 + cash receipt 0 + cash 20000 + discount 5000 + unpaid 0 gives
        ' snKumak 55000.
        osnR.snKumak = osnR.Card + osnR.CashYongKumak + osnR.Cash + osnR.dcKumak + osnR.misuKumak
        ' DefaultButton2 makes No the default answer, so pressing Enter aborts the save.
        If osnR.snKumak = 0 Then
            If MsgBox("수납으로 입력된 금액이 없습니다.!!" & vbCrLf & "그래도, 계속하시겠습니까?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "가 나 시 스 템 (주)") = MsgBoxResult.No Then
                Return False
            End If
        End If

        ' Checks notNapbu as it stands on the record when this is called; sunapChange recomputes
        ' it later from the new amounts.
        If osnR.notNapbu <> 0 Then
            If MsgBox("미납금액이 존재합니다.!!" & vbCrLf & "그래도, 계속하시겠습니까?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "가 나 시 스 템 (주)") = MsgBoxResult.No Then
                Return False
            End If
        End If

        If osnR.wonSunapKumak < osnR.snKumak Then
            If MsgBox("수납입력금액이 영수금액보다 큽니다.!!" & vbCrLf & "그래도, 계속하시겠습니까?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "가 나 시 스 템 (주)") = MsgBoxResult.No Then
                Return False
            End If
        End If

        ' cashAuth ends as 0 (no receipt), 1 (receipt amount entered), 2 (large-total prompt
        ' answered) or 3 (automatic conversion). The whole block is skipped when Setup230 is "Y".
        osnR.cashAuth = 0
        If (osnR.Cash > 0 Or osnR.CashYongKumak > 0) And UCase(WSREC.Setup230) <> "Y" Then
            If osnR.Cash > 0 Then
                ' With Weibgu "2" and Setup3 "Y", all cash moves into the cash-receipt amount
                ' without asking. Example: Cash 20000 and CashYongKumak 0 become 0 and 20000.
                If Trim(osnR.Weibgu) = "2" And UCase(WSREC.Setup3) = "Y" Then
                    osnR.CashYongKumak = osnR.CashYongKumak + osnR.Cash
                    osnR.Cash = 0
                    osnR.cashAuth = 3
                ElseIf osnR.ChongKumak >= 100000 Or osnR.boninKumak >= 100000 Then
                    iResult = MsgBox("2014년 7월 1일 부터 진료총액 10만원이상 금액은 현금영수증 발행 의무화 대상입니다." & vbCrLf &
                                        "환자의 신분확인번호로 현금영수증을 발행하시겠습니까?" & vbCrLf & vbCrLf &
                                        " ( `Yes` => 환자 주민번호로 승인 " & vbCrLf &
                                        "  `No` => 국세청 대표 번호(010-000-1234)로 승인" & vbCrLf &
                                        "  `Cancel` => 수납취소 )", MsgBoxStyle.YesNoCancel, "가 나 시 스 템 (주)"
                                        )
                    ' Only Cancel aborts; both Yes and No continue with cashAuth 2.
                    If iResult = MsgBoxResult.Cancel Then
                        Return False
                    End If

                    ' When jobGubun is 12, Cash stays separate even though a receipt approval is
                    ' still requested.
                    If osnR.jobGubun <> 12 Then
                        osnR.CashYongKumak = osnR.CashYongKumak + osnR.Cash
                        osnR.Cash = 0
                    End If

                    ' On No, a fixed number is placed in txtCheckNO, so the sinbunNum read below
                    ' comes from that box instead of user input.
                    If iResult = MsgBoxResult.No Then
                        Me.txtCheckNO.Text = "0100001234"
                    End If
                    osnR.cashYongGubun = "0"
                    osnR.spinYn = "1"

                    osnR.cashAuth = 2
                ElseIf osnR.CashYongKumak > 0 Then
                    osnR.cashAuth = 1
                End If
            ElseIf osnR.CashYongKumak > 0 Then
                osnR.cashAuth = 1
            End If
        End If

        ' Any approval mode needs an identification number, so an empty box aborts here.
        If osnR.cashAuth > 0 Then
            osnR.sinbunNum = Trim(Me.txtCheckNO.Text)

            If Trim(osnR.sinbunNum) = "" Then
                MsgBox("현금영수증인경우 신분확인번호를 입력하셔야합니다.!!", MsgBoxStyle.Information, "가 나 시 스 템 (주)")
                Return False
            End If

            ' The option buttons overwrite the values assigned in the prompt branch: cashYongGubun
            ' becomes 1 only for optCashGubun1_2, and spinYn becomes 0 only for optCashGubun2_2.
            osnR.cashYongGubun = 0
            If Me.optCashGubun1_2.Checked = True Then
                osnR.cashYongGubun = 1
            End If
            osnR.spinYn = "1"
            If Me.optCashGubun2_2.Checked = True Then
                osnR.spinYn = 0
            End If

            ' Called after sinbunNum, cashYongGubun and spinYn are set, so it receives the final
            ' values.
            cashRecordSetting(osnR)
        Else
            ' Without a receipt, the identification and receipt fields are blanked so the UPDATE
            ' in sunapChange writes empty values.
            osnR.sinbunNum = ""
            osnR.cashYongGubun = ""
            osnR.cashYongNum = ""
        End If

        ' A card line is set up only when Card > 0 and the third character of Setup99 is "Y". The
        ' manual checkbox chooses a manual slip (cardManual "1") over an approval (cardAuth True).
        osnR.cardAuth = False
        osnR.cardManual = "0"
        If osnR.Card > 0 And UCase(Mid(WSREC.Setup99, 3, 1)) = "Y" Then
            If Me.chkCardManual.Checked Then
                osnR.cardManual = "1"
            Else
                osnR.cardAuth = True
            End If
            cardRecordSetting(osnR, "00")
        End If

        ' The bank, deposit date and depositor come from the form only when the bank box is
        ' checked; a False from tjRecordSetting aborts the save.
        If Me.chkBank.Checked Then      '통장
            osnR.Tongjang = Me.cmbBank.SelectedValue
            osnR.tongYn = "Y"
            osnR.bankInDate = Replace(Me.dtpBankDate.Text, "-", "")
            osnR.bankInName = Trim(Me.txtPerson.Text)

            If tjRecordSetting(osnR) = False Then
                Return False
            End If
        Else
            osnR.tongYn = "N"
            osnR.Tongjang = ""
        End If
        ' Unpaid details are prepared only for a positive amount; a zero amount leaves misu data
        ' untouched here.
        If osnR.misuKumak > 0 Then
            misuRecordSetting(osnR)
        End If

        ' The note box is normalised by textBoxAutoReturn before its trimmed text is compared and
        ' saved.
        textBoxAutoReturn(txtChamgoA)
        osnR.Chamgo = Trim(txtChamgoA.Text)

        ' Compares only amounts, reasons, date, sunapGu, magamGu, tongYn (ignoring case) and
        ' Chamgo. Changing only the bank, depositor name or ID number therefore reports no change
        ' and aborts.
        If _originalRecord.Card = osnR.Card And _originalRecord.CashYongKumak = osnR.CashYongKumak And
               _originalRecord.Cash = osnR.Cash And _originalRecord.dcKumak = osnR.dcKumak And Trim(_originalRecord.DcSayu) = Trim(osnR.DcSayu) And
               _originalRecord.misuKumak = osnR.misuKumak And Trim(_originalRecord.MisuSayu) = Trim(osnR.MisuSayu) And
               Trim(_originalRecord.Ymd) = Trim(osnR.Ymd) And Trim(_originalRecord.sunapGu) = Trim(osnR.sunapGu) And
               Trim(_originalRecord.magamGu) = Trim(osnR.magamGu) And UCase(_originalRecord.tongYn) = UCase(osnR.tongYn) And
               Trim(_originalRecord.Chamgo) = Trim(osnR.Chamgo) Then
            MsgBox("변경된 내용이 없습니다.!!", MsgBoxStyle.Information, "가 나 시 스 템 (주)")
            Return False
        End If

        ' memoMent is Ymd followed by magamGu. Example: an eight-digit Ymd and magamGu "2" give a
        ' nine-character string.
        osnR.memoMent = osnR.Ymd & osnR.magamGu

        Return True
    End Function

    '--------------------------------------------------------------
    '   FUNCTION NAME       :  sunapChange
    '   FUNCTION            : 변경된 내용을 저장
    '   STRING INPUT        : osnR - 테이블에 저장할 항목을 설정한 수납자료 클래스
    '--------------------------------------------------------------
    Private Function sunapChange(ByRef osnR As snRecord, logIndex As String) As Boolean
        ' One string variable is reused for each statement built below.
        Dim selectQuery As String
        Dim saveTableName As String

        ' Payments are kept in yearly tables named "sn" plus the first four characters of Ymd, so
        ' the new date decides the target table.
        saveTableName = "sn" & Mid(osnR.Ymd, 1, 4)

        ' Returns before touching any data when the yearly table is missing.
        If Not TableExist(myCon, "sunap", WSREC.DBDir, saveTableName, False) Then
            Return False
        End If

        ' Runs before any cancellation, so existing collections against the unpaid amount stop the
        ' whole change while nothing has been modified yet.
        If _originalRecord.misuKumak <> osnR.misuKumak And _originalRecord.misuKumak > 0 Then
            If _originalRecord.misuExist Then
                If misuSunapCheck(_originalRecord.Chart, _originalRecord.Auto, _originalRecord.Ymd, False) Then
                    MsgBox("해당 수납건에 대한 미수수납자료가 존재합니다.!!" & vbCrLf & vbCrLf & " 미수수납자료를 취소하시고 작업하셔야 합니다.!!", MsgBoxStyle.Information, "가 나 시 스 템 (주)")
                    Return False
                End If
            End If
        End If

        '----------------------------------------------------------------
        If _originalRecord.CashYongKumak <> osnR.CashYongKumak And (_originalRecord.CashYongKumak > 0 Or osnR.CashYongKumak > 0) Then
            If _originalRecord.cashExist And _originalRecord.CashYongKumak > 0 Then
                '기존 현금영수증 승인취소 할때
                If MsgBox("해당 수납건에 대한 현금영수증 승인내역이 존재합니다.!!" & vbCrLf & vbCrLf &
                       " 현금영수증 승인내역을 취소하시겠습니까?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "가 나 시 스 템 (주)") = MsgBoxResult.No Then
                    Return False
                End If

                '현금영수증 승인취소
                osnR.sinbunNum = Trim(Me.txtCheckNO.Text)
                If cashAuthCancel(osnR, saveTableName, False) = False Then
                    MsgBox("해당 수납건에 대한 현금영수증승인내역을 승인취소중 오류가 발생 했습니다.!!", MsgBoxStyle.Information, "가 나 시 스 템 (주)")
                    Return False
                End If                  '현금영수증 승인취소
            End If                  '기존 현금영수증 승인취소 할때
        Else
            osnR.cashAuth = 0
        End If

        '카드승인취소
        If _originalRecord.Card <> osnR.Card And (_originalRecord.Card > 0 Or osnR.Card > 0) Then
            If _originalRecord.cardExist And _originalRecord.Card > 0 Then
                If Trim(_originalRecord.cardManual) = "1" Then
                    If MsgBox("해당 수납건에 대한 카드 수기전표가 존재합니다.!!" & vbCrLf & vbCrLf &
                       " 카드 수기전표를 삭제하시겠습니까?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "가 나 시 스 템 (주)") = MsgBoxResult.No Then
                        Return False
                    End If
                    cardManualCancel(_originalRecord, saveTableName, True)
                Else
                    '기존 카드승인 취소할때
                    If MsgBox("해당 수납건에 대한 카드 승인내역이 존재합니다.!!" & vbCrLf & vbCrLf &
                       " 카드 승인내역을 취소하시겠습니까?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "가 나 시 스 템 (주)") = MsgBoxResult.No Then
                        Return False
                    End If

                    '카드 승인취소
                    If cardAuthCancel(_originalRecord, saveTableName, True) = False Then
                        MsgBox("해당 수납건에 대한 카드승인내역을 승인취소중 오류가 발생 했습니다.!!", MsgBoxStyle.Information, "가 나 시 스 템 (주)")
                        Return False
                    End If                  '카드 승인취소
                End If
                '기존 카드승인 취소할때
            End If
        Else
            ' An unchanged card amount clears cardAuth, so no new card approval or card insert
            ' happens below.
            osnR.cardAuth = False
        End If

        '새로운 현금영수증 승인요청
        If osnR.cashAuth > 0 Then
            '새로운 현금영수증 승인요청
            If cashAuthSend(osnR, False) = False Then
                MsgBox("현금영수증 승인중 오류가 발생하였습니다.!!" & vbCrLf & osnR.cashR.authErrorMsg, MsgBoxStyle.Information, "가 나 시 스 템 (주")
                Return False
            End If
        Else
            ' With no new approval, existing uncancelled cash rows for this patient and number
            ' only get the new payment type and date.
            If _originalRecord.cashExist = True Then
                '기존에 승인내역은 없었고 사업자번호만 변경되는 경우
                selectQuery = String.Format(" UPDATE cash SET 
          ca_sunapgu = '{0}',
          ca_ymd = '{1}'
          WHERE ca_number = {2}
          AND ca_saup = '{3}'
          AND ca_weibgu = '{4}'
          AND ca_chart = '{5}'
          AND ca_yuhyung = '{6}'
          AND ca_cancel = '0' ",
                                MySqlHelper.EscapeString(osnR.sunapGu), MySqlHelper.EscapeString(osnR.Ymd), osnR.Number,
                                MySqlHelper.EscapeString(osnR.Saup), MySqlHelper.EscapeString(osnR.Weibgu), MySqlHelper.EscapeString(osnR.Chart), MySqlHelper.EscapeString(osnR.Yuhyung)
                                )
                My_EXECUTE(myCon, selectQuery, WSREC.DBDir)
            End If
        End If

        If osnR.cardAuth Then       '카드일때
            '새로운 카드승인 요청할때
            If Trim(osnR.cardManual) = "1" And osnR.Card > 0 Then
                If cardManualInput(osnR) = False Then
                    Return False
                End If
            Else
                '새로운 카드승인 요청
                If cardAuthSend(osnR, False) = False Then
                    Return False
                End If                                      '새로운 카드승인 요청
            End If
            '새로운 카드승인 요청할때
        Else
            ' Same date and payment-type carry-over as for cash, applied to existing uncancelled
            ' card rows.
            If _originalRecord.cardExist = True Then
                '기존에 승인내역은 없었고 사업자번호만 변경되는 경우
                selectQuery = String.Format(" UPDATE card SET 
          ca_sunapgu = '{0}',
          ca_ymd = '{1}'
          WHERE ca_number = {2}
          AND ca_saup = '{3}'
          AND ca_weibgu = '{4}'
          AND ca_chart = '{5}'
          AND ca_yuhyung = '{6}'
          AND ca_cancel = '0' ",
                                MySqlHelper.EscapeString(osnR.sunapGu), MySqlHelper.EscapeString(osnR.Ymd), osnR.Number,
                                MySqlHelper.EscapeString(osnR.Saup), MySqlHelper.EscapeString(osnR.Weibgu), MySqlHelper.EscapeString(osnR.Chart), MySqlHelper.EscapeString(osnR.Yuhyung)
                                )
                My_EXECUTE(myCon, selectQuery, WSREC.DBDir)
            End If
        End If                          '카드일때

        ' Unpaid rows are matched on the original chart, Auto and date, so they are found even
        ' when the date is being changed.
        If _originalRecord.misuKumak <> osnR.misuKumak And _originalRecord.misuKumak > 0 Then
            If _originalRecord.misuExist Then
                selectQuery = " DELETE FROM misu "
                selectQuery &= " WHERE ms_chart = '" & MySqlHelper.EscapeString(_originalRecord.Chart) & "' "
                selectQuery &= " AND ms_snauto = " & _originalRecord.Auto & " "
                selectQuery &= " AND ms_ymd = '" & MySqlHelper.EscapeString(_originalRecord.Ymd) & "' "
                My_EXECUTE(myCon, selectQuery, WSREC.DBDir)
            End If
        End If

        ' Bank rows are deleted only when tongYn changes from "Y" to "N"; a change from "N" to "Y"
        ' deletes nothing.
        If UCase(_originalRecord.tongYn) <> UCase(osnR.tongYn) Then    '통장이 변경되었을때

            If UCase(_originalRecord.tongYn) = "Y" Then
                selectQuery = " DELETE FROM tongjang "
                selectQuery &= " WHERE tj_snauto = '" & _originalRecord.Auto & "' "
                selectQuery &= " AND tj_chart = '" & MySqlHelper.EscapeString(_originalRecord.Chart) & "' "
                selectQuery &= " AND tj_ymd = '" & MySqlHelper.EscapeString(_originalRecord.Ymd) & "' "
                My_EXECUTE(myCon, selectQuery, WSREC.DBDir)
            End If
        End If

        ' Example: boninKumak 50000, cash 30000, card 10000 and everything else 0 leave 10000
        ' unpaid; overpayment is floored to 0 below.
        osnR.notNapbu = osnR.boninKumak - osnR.Cash - osnR.Card - osnR.CashYongKumak - osnR.dcKumak - osnR.misuKumak - osnR.kiTotal

        If osnR.notNapbu < 0 Then
            osnR.notNapbu = 0
        End If

        If osnR.notNapbu < 0 Then
            osnR.notNapbu = 0
        End If

        ' Reasons are cleared when their amount is zero, so stale reason codes are not saved.
        If osnR.dcKumak = 0 Then
            osnR.DcSayu = ""
        End If
        If osnR.misuKumak = 0 Then
            osnR.MisuSayu = ""
        End If

        ' Moving to another year deletes the row from the old yearly table and saves a new one
        ' through saveTable. In that case, none of the cash, card, bank or unpaid inserts below
        ' run from here.
        If Mid(_originalRecord.Ymd, 1, 4) <> Mid(osnR.Ymd, 1, 4) Then
            '변경된 수납년도가 기존과 다르면
            If snDelete(_originalRecord.Auto, _originalRecord.Ymd, False) = False Then
                Return False
            End If
            ' Auto is cleared so saveTable does not reuse the old table's key.
            osnR.Auto = Nothing
            saveTable(osnR, logIndex, False, False)
        Else
            '년도가 다르지않으면
            selectQuery = " UPDATE " & saveTableName & " SET "
            selectQuery &= " sn_etc14 = '" & MySqlHelper.EscapeString(osnR.cardManual) & "', "      '카드결제 구분
            selectQuery &= " sn_enctype = '" & MySqlHelper.EscapeString(WSREC.Setup237) & "', "
            selectQuery &= " sn_sinbunnum = " & Encryptsql(osnR.sinbunNum) & ", "
            selectQuery &= " sn_ymd = '" & MySqlHelper.EscapeString(osnR.Ymd) & "', "
            selectQuery &= " sn_chamgo = '" & MySqlHelper.EscapeString(osnR.Chamgo) & "', "
            selectQuery &= " sn_sunapgu = '" & MySqlHelper.EscapeString(osnR.sunapGu) & "', "
            selectQuery &= " sn_magamgu = '" & MySqlHelper.EscapeString(osnR.magamGu) & "', "
            selectQuery &= " sn_memoment = '" & MySqlHelper.EscapeString(osnR.memoMent) & "', "
            selectQuery &= " sn_cash = " & osnR.Cash & ", "
            selectQuery &= " sn_cashyongkumak = " & osnR.CashYongKumak & ", "
            selectQuery &= " sn_card = " & osnR.Card & ", "
            selectQuery &= " sn_dckumak = " & osnR.dcKumak & ", "
            selectQuery &= " sn_dcsayu = '" & MySqlHelper.EscapeString(osnR.DcSayu) & "', "
            selectQuery &= " sn_misukumak = " & osnR.misuKumak & ", "
            selectQuery &= " sn_misusayu = '" & MySqlHelper.EscapeString(osnR.MisuSayu) & "', "
            selectQuery &= " sn_cashyonggubun = '" & MySqlHelper.EscapeString(osnR.cashYongGubun) & "', "
            selectQuery &= " sn_cashyongnum = '" & MySqlHelper.EscapeString(osnR.cashYongNum) & "', "
            selectQuery &= " sn_tongyn = '" & MySqlHelper.EscapeString(osnR.tongYn) & "', "
            selectQuery &= " sn_tongjang = '" & MySqlHelper.EscapeString(osnR.Tongjang) & "', "
            selectQuery &= " sn_notnapbu = " & osnR.notNapbu & ", "
            selectQuery &= " sn_etc9 = '" & MySqlHelper.EscapeString(USERNAME) & "', "
            selectQuery &= " sn_etc10 = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "
            ' The row is matched by sn_auto alone.
            selectQuery &= " WHERE sn_auto = " & osnR.Auto & " "
            My_EXECUTE(myCon, selectQuery, WSREC.DBDir)

            '수납이력 발행
            snLogSave(logIndex, osnR.Saup, osnR.Weibgu, osnR.Chart, osnR.Yuhyung, osnR.Jinchal, osnR.Ymd, osnR.Number, "")

            ' A new approval gets a fresh cash row. Otherwise an existing approval, matched by its
            ' original keys and authorisation number, only has its date moved.
            If osnR.cashAuth > 0 Then           '현금영수증 승인
                cashTableInsert(osnR, False)
            Else
                If Trim(_originalRecord.cashR.AuthNum) <> "" Then
                    selectQuery = " UPDATE cash SET "
                    selectQuery &= " ca_ymd = '" & MySqlHelper.EscapeString(osnR.Ymd) & "' "
                    selectQuery &= " WHERE ca_gubun = '" & MySqlHelper.EscapeString(_originalRecord.cashR.Gubun) & "' "
                    selectQuery &= " AND ca_ymd = '" & MySqlHelper.EscapeString(_originalRecord.cashR.Ymd) & "' "
                    selectQuery &= " AND ca_number = " & _originalRecord.cashR.Number & " "
                    selectQuery &= " AND ca_cancel = '0' "
                    selectQuery &= " AND ca_sunapgu = '" & MySqlHelper.EscapeString(_originalRecord.cashR.sunapGu) & "' "
                    selectQuery &= " AND ca_authnum = '" & MySqlHelper.EscapeString(_originalRecord.cashR.AuthNum) & "' "
                    My_EXECUTE(myCon, selectQuery, WSREC.DBDir)
                End If
            End If

            ' A card row is inserted for a new approval or a manual slip; otherwise an existing
            ' approval's date is moved the same way as for cash.
            If osnR.cardAuth Or Trim(osnR.cardManual) = "1" Then       '카드일때
                cardTableInsert(osnR, False, False, False)
            Else
                If Trim(_originalRecord.cardR.AuthNum) <> "" Then
                    selectQuery = " UPDATE card SET "
                    selectQuery &= " ca_ymd = '" & MySqlHelper.EscapeString(osnR.Ymd) & "' "
                    selectQuery &= " WHERE ca_ymd = '" & MySqlHelper.EscapeString(_originalRecord.cardR.Ymd) & "' "
                    selectQuery &= " AND ca_number = " & _originalRecord.cardR.Number & " "
                    selectQuery &= " AND ca_cancel = '0' "
                    selectQuery &= " AND ca_sunapgu = '" & MySqlHelper.EscapeString(_originalRecord.cardR.sunapGu) & "' "
                    selectQuery &= " AND ca_authnum = '" & MySqlHelper.EscapeString(_originalRecord.cardR.AuthNum) & "' "
                    My_EXECUTE(myCon, selectQuery, WSREC.DBDir)
                End If
            End If          '카드일때

            ' Bank rows are inserted whenever the bank flag is "Y", including when it was already
            ' "Y".
            If UCase(osnR.tongYn) = "Y" Then
                tjTableInsert(osnR)
            End If

            ' New unpaid rows are added only when the amount changed to a positive value; the old
            ' rows were deleted above.
            If _originalRecord.misuKumak <> osnR.misuKumak And osnR.misuKumak > 0 Then
                misuTableInsert(osnR)
            End If

            ' snDuplicateKumakUpdated receives both records when any of the five payment amounts
            ' changed.
            If _originalRecord.Card <> osnR.Card Or _originalRecord.CashYongKumak <> osnR.CashYongKumak Or _originalRecord.Cash <> osnR.Cash Or
                _originalRecord.dcKumak <> osnR.dcKumak Or _originalRecord.misuKumak <> osnR.misuKumak Then
                snDuplicateKumakUpdated(osnR, _originalRecord, saveTableName)
            End If          '중복금액 변경시 해당금액 모두 수정

            ' misuUpdate runs only for original payment type "6", and only when one of the four
            ' paid amounts changed; the unpaid amount is left out of this check.
            If _originalRecord.Card <> osnR.Card Or _originalRecord.CashYongKumak <> osnR.CashYongKumak Or _originalRecord.Cash <> osnR.Cash Or
               _originalRecord.dcKumak <> osnR.dcKumak Then
                If Trim(_originalRecord.sunapGu) = "6" Then
                    misuUpdate(osnR)
                End If
            End If
        End If      '년도가 다르지않으면

        Return True
    End Function

End Class
