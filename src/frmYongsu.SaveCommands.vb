' Turns the amount grid and the form controls into payment records (snRecord entries in Sections),
' checking them before a receipt is saved, printed or sent for card or cash-receipt approval, and
' handles the form's buttons. saveReady picks one or two Sections entries by receipt type and runs
' spreadToType on each. spreadToType reads the 양방 or 한방 column of sprKumak, rejects or confirms
' bad input through message boxes and sets notSave/notPrint. It also adds the cash-receipt, card,
' bank and misu sub-records. The card and cash cancel handlers act on Sections(0) and move the
' cancelled amount back into cash before the screen is cleared and reloaded.
Imports FarPoint.Win.Spread
Imports Newtonsoft.Json
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports FarPoint.Win
Imports ThoughtWorks.QRCode
Imports System.Windows.Forms
Imports pelnodexCalculateStructure
Imports pelnodexModCommon
Imports pelnodexModComSpread



Partial Public Class frmYongsu
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Returns True when at least one spreadToType call succeeds. For type 3 both entries run with
    ''' msgDisplay True, so messages name the receipt. Because returnValue is only ever set to True,
    ''' a failing Sections(1) with a passing Sections(2) still returns True. Type 4 reads the 양방
    ''' column into Sections(0). Any other type returns False.
    ''' </summary>
    Private Function saveReady(ByVal tyongsuType As Integer, ByVal tbtnGubun As Integer) As Boolean
        Dim returnValue As Boolean = False
        Select Case tyongsuType
            Case 1  '= 양방 
                If spreadToType(Sections(1), 1, tbtnGubun) Then returnValue = True
            Case 2  '= 한방
                If spreadToType(Sections(2), 2, tbtnGubun) Then returnValue = True
            Case 3  ' = 양,한방
                If spreadToType(Sections(1), 1, tbtnGubun, True) Then returnValue = True
                If spreadToType(Sections(2), 2, tbtnGubun, True) Then returnValue = True
            Case 4  '= 한방통합
                If spreadToType(Sections(0), 1, tbtnGubun) Then returnValue = True
        End Select
        Return returnValue
    End Function

    ''' <summary>
    ''' osnR is passed ByRef so the values written here land in the caller's Sections entry. The
    ''' function returns False, its default, on every Return False path and also when yIndex is
    ''' neither 1 nor 2.
    ''' </summary>
    Private Function spreadToType(ByRef osnR As clsCalculateStructure.snRecord, ByVal yIndex As Integer, ByVal tbtnGubun As Integer, Optional ByVal msgDisplay As Boolean = False) As Boolean
        Dim chk As Integer = 0
        Dim jobGubunName As String = ""
        Dim jobGubunMsg As String = ""
        ' yIndex picks the grid column name used by every CellX read below. Any other value exits
        ' before osnR is touched.
        Select Case yIndex
            Case 1  '1=>양방
                chk = 2
                jobGubunName = "양방"
                If msgDisplay Then jobGubunMsg = "(양방영수증)"
            Case 2  '2=>한방
                chk = 3
                jobGubunName = "한방"
                If msgDisplay Then jobGubunMsg = "(한방영수증)"
            Case Else
                Exit Function
        End Select

        ' Both flags start True, so any early Return False leaves the record marked as neither
        ' saved nor printed.
        osnR.notSave = True     '자료저장 않음
        osnR.notPrint = True    '영수증 출력않함
        With Me.sprKumak
            ' Each amount is reset to 0 and only overwritten when the cell is numeric, so a blank
            ' or text cell counts as 0.
            osnR.Card = 0
            If IsNumeric(CellX(.ActiveSheet, "카드", jobGubunName).Value) Then osnR.Card = CellX(.ActiveSheet, "카드", jobGubunName).Value
            osnR.CashYongKumak = 0
            If IsNumeric(CellX(.ActiveSheet, "현금영수증", jobGubunName).Value) Then osnR.CashYongKumak = CellX(.ActiveSheet, "현금영수증", jobGubunName).Value
            osnR.Cash = 0
            If IsNumeric(CellX(.ActiveSheet, "현금", jobGubunName).Value) Then osnR.Cash = CellX(.ActiveSheet, "현금", jobGubunName).Value
            osnR.dcKumak = 0
            If IsNumeric(CellX(.ActiveSheet, "할인금액", jobGubunName).Value) Then osnR.dcKumak = CellX(.ActiveSheet, "할인금액", jobGubunName).Value
            ' Only the first two characters of the reason cells are kept, and they are also used
            ' at 142 to decide whether anything was entered.
            osnR.DcSayu = Microsoft.VisualBasic.Left(CellX(.ActiveSheet, "할인사유", jobGubunName).Value, 2)
            osnR.misuKumak = 0
            If IsNumeric(CellX(.ActiveSheet, "미수금액", jobGubunName).Value) Then osnR.misuKumak = CellX(.ActiveSheet, "미수금액", jobGubunName).Value
            osnR.MisuSayu = Microsoft.VisualBasic.Left(CellX(.ActiveSheet, "미수사유", jobGubunName).Value, 2)
            osnR.gongKumak = 0
            If IsNumeric(CellX(.ActiveSheet, "공급가액", jobGubunName).Value) Then osnR.gongKumak = CellX(.ActiveSheet, "공급가액", jobGubunName).Value
            osnR.vatKumak = 0
            If IsNumeric(CellX(.ActiveSheet, "부가세액", jobGubunName).Value) Then osnR.vatKumak = CellX(.ActiveSheet, "부가세액", jobGubunName).Value
        End With

        osnR.jobGubun = jobGubun    'JOBGUBUN
        osnR.btnGubun = tbtnGubun   '버튼국분
        ' Dashes are stripped from the picker text so the dates are stored and compared as plain
        ' digit strings.
        osnR.Pymd = Replace(Me.dtpPymd.Text, "-", "")
        osnR.napbuChecked = False
        If Me.chkNapbu.Checked Then osnR.napbuChecked = True
        osnR.submitChecked = False
        If Me.chkSubmit.Checked Then osnR.submitChecked = True

        textBoxAutoReturn(Me.txtChamgo)
        osnR.Chamgo = Trim(Me.txtChamgo.Text)
        osnR.sunapGu = Me.cmbSunapgu.SelectedValue
        ' The payment type must be 1 to 5. Val of an empty selection gives 0, so having nothing
        ' selected fails here.
        If CDbl(Val(osnR.sunapGu)) < 1 Or CDbl(Val(osnR.sunapGu)) > 5 Then
            MsgBox("수납구분을 확인하세요.!!", vbInformation, "예시회사 (주)")
            Return False
        End If
        ' The closing type is the first character of the combo text and must be 1 to 3. The
        ' previous value comes from the Tag and is checked at 160.
        osnR.magamGu = Mid(Me.cmbMagamgu.Text, 1, 1)
        If CDbl(Val(osnR.magamGu)) < 1 Or CDbl(Val(osnR.magamGu)) > 3 Then
            MsgBox("마감구분을 확인하세요.!!", vbInformation, "예시회사 (주)")
            Return False
        End If
        osnR.prevMagamGu = Microsoft.VisualBasic.Left(Me.cmbMagamgu.Tag, 1)
        osnR.Ymd = Replace(Me.dtpSnymd.Text, "-", "")
        ' This is a string comparison. It follows date order only while both values have the same
        ' digit layout, and it only asks the user, it does not block.
        If Trim(osnR.Ymd) < Trim(osnR.Fymd) Then
            If MsgBox("수납일자가 계산시작일자보다 작습니다.!!" & vbCrLf & "그래도, 저장하시겠습니까?", MsgBoxStyle.YesNo, "예시회사 (주)") = MsgBoxResult.No Then
                Return False
            End If
        End If

        '카드/현금영수증/현금/할인/미수/
        If osnR.Card < 0 Then
            MsgBox(jobGubunMsg & " 카드금액은 `0`원보다 작을수 없습니다.!!", vbInformation, "예시회사 (주)")
            Return False
        End If

        If osnR.CashYongKumak < 0 Then
            MsgBox(jobGubunMsg & " 현금영수증금액은 `0`원보다 작을수 없습니다.!!", vbInformation, "예시회사 (주)")
            Return False
        End If

        ' A negative discount only triggers a warning with No as the default, unlike card,
        ' cash-receipt and misu amounts, which are rejected outright.
        If osnR.dcKumak < 0 Then
            If MsgBox(jobGubunMsg & " 할인금액은 `0`원보다 작습니다.!!" & vbCrLf & " 그래도,저장하시겠습니까?", vbYesNo + vbDefaultButton2, "예시회사 (주)") = MsgBoxResult.No Then
                Return False
            End If
        End If
        If osnR.misuKumak < 0 Then
            MsgBox(jobGubunMsg & " 미수금액은 `0`원보다 작을수 없습니다.!!", vbInformation, "예시회사 (주)")
            Return False
        End If

        ' Sign rules: for any type other than refund ("5"), cash must be at least 0. For a refund,
        ' cash, cash-receipt and card must all be 0 or less. They are turned positive at 253.
        If Trim(osnR.sunapGu) <> "5" Then '환불이 아닌경우
            If osnR.Cash < 0 Then
                MsgBox(jobGubunMsg & " 수납구분이 `환불`이 아닌경우 현금금액은 `0`원보다 작을수 없습니다.!!", vbInformation, "예시회사 (주)")
                Return False
            End If
        Else
            If osnR.Cash > 0 Or osnR.CashYongKumak > 0 Or osnR.Card > 0 Then '환불
                MsgBox(jobGubunMsg & " 수납구분이 `환불`인경우 금액은 `0`원보다 작아야합니다.!!", vbInformation, "예시회사 (주)")
                Return False
            End If
        End If

        With osnR
            ' snKumak is the sum of all five entries, and notNapbu is what remains of
            ' wonSunapKumak. Example: wonSunapKumak 50000, card 30000, cash 15000 gives snKumak
            ' 45000 and notNapbu 5000, which triggers the warning at 153.
            .snKumak = .Card + .CashYongKumak + .Cash + .dcKumak + .misuKumak
            .notNapbu = .wonSunapKumak - .snKumak
        End With
        ' For Weibgu "2" with Fymd different from Lymd, it returns True straight away as
        ' print-only (notSave stays True). This skips the remaining checks and every sub-record
        ' below.
        If Trim(osnR.Weibgu) = "2" And Trim(osnR.Fymd) <> Trim(osnR.Lymd) Then
            osnR.notSave = True     '자료저장 않음
            osnR.notPrint = False   '영수증 출력함
            Return True
        End If
        If osnR.snKumak = 0 And Trim(osnR.DcSayu) = "" And Trim(osnR.MisuSayu) = "" And Trim(osnR.Chamgo) = "" Then
            If MsgBox(jobGubunMsg & " 수납으로 입력된 금액이 없거나, 저장할 내용이 없습니다.!!" & vbCrLf & "그래도, 저장하시겠습니까?", MsgBoxStyle.YesNo + vbDefaultButton2, "예시회사 (주)") = MsgBoxResult.No Then
                Return False
            End If
        End If
        ' The overpayment and unpaid-balance prompts apply only when the payment type is not
        ' refund.
        If Trim(osnR.sunapGu) <> "5" Then   '수납구분이 환불이 아닌경우
            If osnR.wonSunapKumak < osnR.snKumak Then
                If MsgBox(jobGubunMsg & " 수납입력금액이 영수금액보다 큽니다.!!" & vbCrLf & "그래도, 저장하시겠습니까?", MsgBoxStyle.YesNo + vbDefaultButton2, "예시회사 (주)") = MsgBoxResult.No Then
                    Return False
                End If
            End If
            If osnR.notNapbu > 0 Then
                If MsgBox(jobGubunMsg & " 미납금액이 존재합니다.!!" & vbCrLf & "그래도, 저장하시겠습니까?", MsgBoxStyle.YesNo + vbDefaultButton2, "예시회사 (주)") = MsgBoxResult.No Then
                    Return False
                End If
            End If
        End If
        '해당건의 마감구분이?1.2.3?인경우 확인 "1. 이전마감 2. 일반 3. 마감"
        If Trim(osnR.Weibgu) = "2" Then
            If WSREC.Local = "M" Or UCase(WSREC.Setup173) = "Y" Then
                If Trim(osnR.prevMagamGu) >= "1" Then
                    If Trim(osnR.prevMagamGu) <= "3" Then
                        If Trim(osnR.magamGu) <> Trim(osnR.prevMagamGu) Then
                            If MsgBox("해당건은 마감구분이 `" & osnR.prevMagamGu & " " & magamGubunNameSeek(osnR.prevMagamGu) & "`으로 수납된 건이 존재합니다.!!" & vbCrLf & "그래도, 계속하시겠습니까?", MsgBoxStyle.YesNo + vbDefaultButton2, "예시회사 (주)") = MsgBoxResult.No Then
                                Return False
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' Both approval markers are cleared first, so only the branches below can request a
        ' cash-receipt or card approval.
        osnR.cashAuth = 0             '현금영수증인경우 1=>현금영수증,2=>국세청대표번호,3=>심평원원장님영수증)
        osnR.cardAuth = False

        ' When napbu or submit is checked, it returns True with printing enabled but notSave still
        ' True, and no sub-records are built.
        If osnR.napbuChecked = True Or osnR.submitChecked = True Then
            spreadToType = True
            osnR.notPrint = False
        Else
            ' Any dataIndex other than "1" or "2", including an empty selection, is stored as "0".
            osnR.dataIndex = csCombo.SelectedValue(Me.cmbIndex, 0)
            Select Case Trim(osnR.dataIndex)
                Case "1", "2" '
                Case Else
                    osnR.dataIndex = "0"
            End Select
            osnR.coronaIndex = "0" : If Me.chkCorona.Checked Then osnR.coronaIndex = "1"
            ' Cash-receipt handling is skipped entirely when Setup230 is Y. cashAuth ends as 3
            ' when Weibgu is "2" and Setup3 is Y (all cash folded into CashYongKumak). It ends as
            ' 2 after the Yes/No/Cancel prompt when ChongKumak or boninKumak reaches 100000.
            ' Otherwise it is 1 if a cash-receipt amount was typed. Example: cash 120000 with
            ' ChongKumak 120000, answered No, gives CashYongKumak +120000, Cash 0, cashAuth 2 and
            ' txtCheckNO set to the fixed number.
            If (osnR.Cash > 0 Or osnR.CashYongKumak > 0) And UCase(WSREC.Setup230) <> "Y" Then
                If osnR.Cash > 0 Then
                    If Trim(osnR.Weibgu) = "2" And UCase(pelnodexModCommon.modCommon.WSREC.Setup3) = "Y" Then    '영수증 출력옵션=>외래수납인경우 국세청대표번호로 승인?
                        osnR.CashYongKumak = osnR.CashYongKumak + osnR.Cash
                        osnR.Cash = 0
                        osnR.cashAuth = 3
                    Else
                        If osnR.ChongKumak >= 100000 Or osnR.boninKumak >= 100000 Then '총금액이 10만원 이상인
                            Dim result As Integer
                            result = MsgBox(jobGubunMsg & "2014년 7월 1일 부터 진료총액 10만원이상 금액은 현금영수증 발행 의무화 대상입니다." & vbCrLf & "환자의 신분확인번호로 현금영수증을 발행하시겠습니까?" & vbCrLf & vbCrLf & " ( `Yes` => 환자 주민번호로 승인 " & vbCrLf & "  `No` => 국세청 대표 번호(010-000-1234)로 승인" & vbCrLf & "  `Cancel` => 수납취소 )", vbYesNoCancel, "예시회사 (주)")
                            If result = vbCancel Then        '//수납취소
                                Return False
                            End If
                            ' For jobGubun 12 the cash stays as plain cash, but cashAuth is still
                            ' set to 2 below.
                            If osnR.jobGubun <> 12 Then   '<기타수납>은 현금영수증 자동입력않함
                                osnR.CashYongKumak = osnR.CashYongKumak + osnR.Cash
                                osnR.Cash = 0
                            End If
                            ' The No answer writes the fixed number into txtCheckNO so the
                            ' identification check at 219 passes. checkNOInjukUpdate skips this
                            ' same number.
                            If result = vbNo Then       '국세청 대표 번호(010-000-1234)로 승인
                                Me.txtCheckNO.Text = "0100001234"
                            End If
                            osnR.cashYongGubun = "0"
                            osnR.spinYn = "1"
                            osnR.cashAuth = 2
                        ElseIf osnR.CashYongKumak > 0 Then
                            osnR.cashAuth = 1
                        End If
                    End If
                ElseIf osnR.CashYongKumak > 0 Then
                    osnR.cashAuth = 1
                End If
                ' Every approval path needs an identification number. The radio buttons then
                ' override the cashYongGubun and spinYn defaults set at 207 and 208 before
                ' cashRecordSetting builds the sub-record.
                If osnR.cashAuth > 0 Then
                    osnR.sinbunNum = Trim(Me.txtCheckNO.Text)
                    If Trim(osnR.sinbunNum) = "" Then
                        MsgBox("현금영수증인경우 신분확인번호를 입력하셔야합니다.!!", vbInformation, "예시회사 (주)")
                        Return False
                    End If
                    '승인인경우 수정할 필요없음
                    If optCashGubun1_1.Checked Then osnR.cashYongGubun = 0 '소득공제
                    If optCashGubun1_2.Checked Then osnR.cashYongGubun = 1 '지출증빙
                    If optCashGubun2_1.Checked Then osnR.spinYn = "1" ' 자진발급
                    If optCashGubun2_2.Checked Then osnR.spinYn = 0 ' 의무발급
                    cashRecordSetting(osnR)
                End If
            End If

            ' The card sub-record is built only when the third character of Setup99 is Y. A manual
            ' slip marks cardManual "1" instead of asking for approval.
            If osnR.Card > 0 And UCase(Mid(WSREC.Setup99, 3, 1)) = "Y" Then '카드금액이 있는경우
                If chkCardManual.Checked Then    '수기인경우
                    osnR.cardManual = "1"
                Else
                    osnR.cardAuth = True
                End If
                cardRecordSetting(osnR, "00")
            End If

            ' A False result from tjRecordSetting aborts the whole save. Sub-records already set
            ' above remain on osnR.
            If chkBank.Checked Then '은행입금정보가 있는경우
                osnR.Tongjang = Me.cmbBank.SelectedValue
                osnR.tongYn = "Y"
                osnR.bankInDate = Replace(Me.dtpBankDate.Text, "-", "")
                osnR.bankInName = Trim(Me.txtPerson.Text)
                If tjRecordSetting(osnR) = False Then Return False
            End If

            If osnR.misuKumak > 0 Then
                misuRecordSetting(osnR)
            End If

            ' For a refund, the amounts checked as negative at 121 are stored as positive values
            ' from here on. wonSunapKumak is flipped too.
            If Trim(osnR.sunapGu) = "5" Then  '환불인경우 수납구분이 일반이면 환불로 변경
                If osnR.Cash < 0 Then osnR.Cash = -osnR.Cash
                If osnR.Card < 0 Then osnR.Card = -osnR.Card
                If osnR.CashYongKumak < 0 Then osnR.CashYongKumak = -osnR.CashYongKumak
                If osnR.wonSunapKumak < 0 Then osnR.wonSunapKumak = -osnR.wonSunapKumak
            Else
                ' For a non-refund record whose calculateTrue is False, it returns True early.
                ' Saving and printing are enabled only for Weibgu "2"; otherwise both flags stay
                ' True.
                If osnR.calculateTrue = False Then
                    spreadToType = True
                    If Trim(osnR.Weibgu) = "2" Then
                        osnR.notSave = False    '자료저장
                        osnR.notPrint = False   '영수증 출력
                    End If
                    Exit Function
                End If
            End If
            osnR.notSave = False    '자료저장
            osnR.notPrint = False   '영수증 출력인경우

            osnR.Ending = "0"
            ' Ending becomes "1" only when the 수납마감 option is in use, the user's Part is "9" and
            ' chkEnd is checked. etcKumak2 carries the same value as 0 or 1.
            If BaseListR.수납마감.사용 Then
                If Trim(CurrentUser.Part) = "9" Then  '부장인경우
                    If Me.chkEnd.Checked Then
                        '수납마감완료
                        osnR.Ending = "1"
                    End If
                End If
            End If
            osnR.etcKumak2 = Val(osnR.Ending)
            spreadToType = True
        End If
    End Function

    ''' <summary>
    ''' Stores the identification number and cash-receipt options for the chart. When neither radio
    ''' button in a group is checked, the values default to "0" for sbunChk and "1" for
    ''' cashSpinPart. An empty number and the fixed number written at 205 are never passed on.
    ''' </summary>
    Private Sub checkNOInjukUpdate(ByVal Chart As String)
        Dim sbunChk As String = ""
        Dim cashSpinPart As String = ""

        Dim sbunNum As String = Trim(Me.txtCheckNO.Text)
        If Me.optCashGubun1_1.Checked Then sbunChk = "0"
        If Me.optCashGubun1_2.Checked Then sbunChk = "1"

        If Me.optCashGubun2_1.Checked Then cashSpinPart = "1"
        If Me.optCashGubun2_2.Checked Then cashSpinPart = "0"

        If Trim(sbunNum) = "" Then Exit Sub
        If Trim(sbunNum) = "0100001234" Then Exit Sub
        If Trim(sbunChk) <> "1" Then sbunChk = "0"
        If Trim(cashSpinPart) <> "0" Then cashSpinPart = "1"

        Call checkNOUpdate(Chart, sbunNum, sbunChk, cashSpinPart)

    End Sub

    Private Sub optIb_CheckedChanged(sender As Object, e As EventArgs) Handles optIb.CheckedChanged
        If optIb.Checked = True Then
            Call SunapGubunSet("1")
        End If
    End Sub

    ''' <summary>
    ''' Rebinds the payment-type combo. Weibgu "2" offers keys 1 and 5, and any other value offers 2
    ''' to 5. The keys become SelectedValue, which spreadToType checks against the range 1 to 5.
    ''' </summary>
    Public Sub SunapGubunSet(ByVal Weibgu As String)
        Dim iList As New Dictionary(Of String, String)
        If Weibgu = "2" Then
            iList.Add("1", "1. 외래수납")
            iList.Add("5", "5. 환불")
        Else
            iList.Add("2", "2. 퇴원수납")
            iList.Add("3", "3. 중간수납")
            iList.Add("4", "4. 보증금 ")
            iList.Add("5", "5. 환불 ")
        End If

        ' Binding a new source replaces the list and its current selection each time the option
        ' changes.
        Me.cmbSunapgu.DataSource = New BindingSource(iList, Nothing)
        Me.cmbSunapgu.DisplayMember = "Value"
        Me.cmbSunapgu.ValueMember = "Key"
    End Sub

    Private Sub optWe_CheckedChanged(sender As Object, e As EventArgs) Handles optWe.CheckedChanged
        If optWe.Checked = True Then
            Call SunapGubunSet("2")
        End If
    End Sub

    ''' <summary>
    ''' Button code 3 is passed to yongsuSave. The form is cleared and the list reloaded only when
    ''' the save succeeds, so a rejected entry stays on screen for correction.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        If yongsuSave(yongsuType, 3, "3") Then
            Call yongsuClear()
            Call listLoad()
        End If
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Call yongsuClear()
    End Sub

    ''' <summary>
    ''' One handler serves both print buttons. The sender name, compared in upper case, decides
    ''' whether yongsuPrint gets the exam flag, and printing happens only after a successful save
    ''' with code 2.
    ''' </summary>
    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click, btnExamPrint.Click
        Dim examPrint As Boolean = False
        If UCase(sender.name) = "BTNEXAMPRINT" Then
            examPrint = True
        End If
        If yongsuSave(yongsuType, 2, "3") Then
            Call yongsuPrint(examPrint)
            Call yongsuClear()
            Call listLoad()
        End If
    End Sub

    Private Sub cmdSetting_Click(sender As Object, e As EventArgs) Handles cmdSetting.Click

    End Sub

    ''' <summary>
    ''' Same flow as cmdSave_Click but with button code 1.
    ''' </summary>
    Private Sub cmdCashCardAuth_Click(sender As Object, e As EventArgs) Handles cmdCashCardAuth.Click
        If yongsuSave(yongsuType, 1, "3") Then
            Call yongsuClear()
            Call listLoad()
        End If
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdCardCancel_Click(sender As Object, e As EventArgs) Handles cmdCardCancel.Click
        Dim ok As Boolean = False
        Dim usnR As clsCalculateStructure.snRecord = Sections(0)
        ' The table name is "sn" plus the first four characters of Ymd. The handler returns
        ' silently when that table does not exist.
        Dim tQ As String = "sn" & Mid(usnR.Ymd, 1, 4)
        If TableExist(myCon, "sunap", WSREC.DBDir, tQ, False) = False Then Exit Sub

        Dim csnR As clsCalculateStructure.snRecord
        ' Runs only when the record has a card approval number and cardExist is set. A manual slip
        ' (cardManual "1") is deleted with cardManualCancel; any other card approval is cancelled
        ' with cardAuthCancel.
        If Trim(usnR.cardR.AuthNum) <> "" And usnR.cardExist = True Then
            If Trim(usnR.cardManual) = "1" Then '수기자료인경우
                If MsgBox(" 카드 수기전표을 삭제하시겠습니까?", vbYesNo + vbDefaultButton2, "예시회사 (주)") = MsgBoxResult.No Then
                    Exit Sub
                End If
                ok = cardManualCancel(usnR, tQ, False)
            Else
                If MsgBox(" 카드 승인내역을 취소하시겠습니까?", vbYesNo + vbDefaultButton2, "예시회사 (주)") = MsgBoxResult.No Then
                    Exit Sub
                End If
                ok = cardAuthCancel(usnR, tQ, False)
            End If
            If ok Then
                csnR = usnR
                ' The card amount is added to cash before Card is zeroed, so the total is
                ' unchanged. Example: cash 10000, card 40000 becomes cash 50000, card 0.
                ' snDuplicateKumakUpdated then receives both the updated record and csnR.
                usnR.Cash = usnR.Cash + csnR.Card
                usnR.Card = 0
                snDuplicateKumakUpdated(usnR, csnR, tQ)
                '다시 화면정보 출력
                Call yongsuClear()
                Call listLoad()
            End If
        End If

    End Sub

    Private Sub cmdCashCancel_Click(sender As Object, e As EventArgs) Handles cmdCashCancel.Click
        Dim ok As Boolean = False
        Dim usnR As clsCalculateStructure.snRecord = Sections(0)
        Dim csnR As clsCalculateStructure.snRecord
        Dim tQ As String = "sn" & Mid(usnR.Ymd, 1, 4)
        If TableExist(myCon, "sunap", WSREC.DBDir, tQ, False) = False Then Exit Sub

        ' Same pattern as the card cancel, for cash-receipt approvals: it needs an approval number
        ' and cashExist.
        If Trim(usnR.cashR.AuthNum) <> "" And usnR.cashExist = True Then
            If MsgBox(" 현금영수증 승인내역을 취소하시겠습니까?", vbYesNo + vbDefaultButton2, "예시회사 (주)") = MsgBoxResult.No Then
                Exit Sub
            End If
            ok = cashAuthCancel(usnR, tQ, False)
            If ok Then
                csnR = usnR
                ' CashYongKumak is folded back into cash before being zeroed, so the record total
                ' stays the same after the approval is cancelled.
                usnR.Cash = usnR.Cash + csnR.CashYongKumak
                usnR.CashYongKumak = 0
                snDuplicateKumakUpdated(usnR, csnR, tQ)
                '다시 화면정보 출력
                Call yongsuClear()
                Call listLoad()
            End If
        End If
    End Sub

    Private Sub cmdList_Click(sender As Object, e As EventArgs) Handles cmdList.Click
        Call listLoad()
    End Sub

    Private Sub cmdPrint1_Click(sender As Object, e As EventArgs) Handles cmdPrint1.Click
        PrintDialog1.ShowDialog()
    End Sub

End Class
