' Fills the first sheet of sprList with each patient's contract details and payment lines and
' works out the amounts still unpaid up to a cutoff date. snBatchListSeek reads the non-cancelled
' lines of one snbatch record. It writes section "0" lines and section "1" lines down two separate
' row cursors. When a cursor runs past the sheet, it calls spreadInsertFromBase to append a row
' and prefill it from the guardian and contract fields that baseInfoReadFromChart loads into the
' snbRecord. restKumakSeekFromSNBL adds up the remainders returned by two overloaded pairs of
' per-batch helpers. The event handlers start the search, export to Excel, close the form, cancel
' a search, keep two checkboxes exclusive and hide the care columns according to a setup flag.
Option Strict Off
Option Explicit On

Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports DevComponents.DotNetBar
Imports GrapeCity.Win.PluginInputMan
Imports DevExpress.XtraEditors
Imports System.Drawing.Printing
Imports pelnodexModCommon
Imports pelnodexModComSpread

Partial Public Class frmPaymentBatchList
    Inherits DevComponents.DotNetBar.OfficeForm

#Region " 퇴원, 일시퇴원 진료비 수납 정보 SEEK "
    ''' <summary>
    ''' Returns False and writes nothing when the batch has no qualifying lines. nMonth chooses
    ''' which numbered column set is filled, and notNextYear keeps only lines dated on or before
    ''' dtpYmd. Example: with sRow 5, three section "0" lines land in rows 5, 6 and 7, and two
    ''' section "1" lines land in rows 5 and 6 of the care columns.
    ''' </summary>
    Private Function snBatchListSeek(ByVal snbR As snbRecord,
                                     ByVal sRow As Integer,
                                     ByVal nMonth As Integer,
                                     ByVal notNextYear As Boolean) As Boolean

        Dim lRow As Integer
        Dim lCareRow As Integer
        Dim iMyymd As String
        Dim SQL As String
        Dim Rs As DataTable
        Dim snblR As snblRecord
        Dim ssR As FarPoint.Win.Spread.SheetView
        Dim Mok As String
        Dim careRest As Double
        Dim snKumak As Double

        ' This eight-digit text is compared as a string against snbl_snymd in the query below.
        iMyymd = Format(dtpYmd.Value, "yyyyMMdd")

        SQL = " SELECT * FROM snbatchlist "
        SQL = SQL & " WHERE snbl_snbauto = " & snbR.Auto & " "

        If notNextYear Then
            SQL = SQL & " AND snbl_snymd <= '" & iMyymd & "' "
        End If

        ' Lines whose snbl_dc is '1' are left out, as in every snbatchlist query in this file.
        SQL = SQL & " AND snbl_dc <> '1' "
        ' Ordering by section and then seq fills each column block in seq order.
        SQL = SQL & " ORDER BY snbl_section ASC, snbl_seq ASC "
        Rs = My_SELECT(myCon, SQL, WSREC.DBDir)
        If Rs.Rows.Count = 0 Then
            Rs = Nothing
            Return False
        End If

        ' Both cursors start one row above sRow because each is incremented before use. The
        ' patient's block is therefore as tall as the longer of the two lists.
        lRow = sRow - 1
        lCareRow = sRow - 1

        ssR = sprList.Sheets(0)

        For Each dR As DataRow In Rs.Rows

            snblR = snblReadFromDR(dR)

            Mok = Trim(snblR.Section)

            Select Case Mok
                Case "0"
                    ' The paid figure is cash plus cash-yong plus card; the discount goes in its
                    ' own column. Example: 100000 cash, 0 and 50000 card gives "150,000".
                    snKumak = snblR.cashKumak + snblR.cashYongKumak + snblR.cardKumak

                    lRow = lRow + 1
                    ' Only a cursor that reaches RowCount adds a row, and that new row is
                    ' prefilled with the patient's base columns. A row that already exists is
                    ' written into as it is.
                    If lRow >= ssR.RowCount Then
                        ssR.RowCount += 1
                        spreadInsertFromBase(snbR, lRow)
                    End If

                    ' Val followed by the "0000-00-00" pattern inserts hyphens, turning 12345678
                    ' into "1234-56-78".
                    ssR.Cells(lRow, ssR.Columns("수납일자(진료)" & nMonth).Index).Value = Format(Val(snblR.Snymd), "0000-00-00")
                    ' The "#,###" pattern renders zero as an empty string, so zero amounts show as
                    ' blank cells.
                    ssR.Cells(lRow, ssR.Columns("수납금액(진료)" & nMonth).Index).Value = Format(snKumak, "#,###")
                    ssR.Cells(lRow, ssR.Columns("할인금액(진료)" & nMonth).Index).Value = Format(snblR.dcKumak, "#,###")
                    ssR.Cells(lRow, ssR.Columns("미납금액(진료)" & nMonth).Index).Value = Format(snblR.restKumak, "#,###")
                Case "1"
                    ' The care unpaid amount shown is the line's care, diaper and other remainders
                    ' added together.
                    careRest = snblR.careRest + snblR.daiperRest + snblR.etcRest

                    lCareRow = lCareRow + 1
                    If lCareRow >= ssR.RowCount Then
                        ssR.RowCount += 1
                        spreadInsertFromBase(snbR, lCareRow)
                    End If

                    ssR.Cells(lCareRow, ssR.Columns("수납일자(케어)" & nMonth).Index).Value = Format(Val(snblR.Snymd), "0000-00-00")
                    ssR.Cells(lCareRow, ssR.Columns("간병비(케어)" & nMonth).Index).Value = Format(snblR.careKumak, "#,###")
                    ssR.Cells(lCareRow, ssR.Columns("기저귀(케어)" & nMonth).Index).Value = Format(snblR.daiperKumak, "#,###")
                    ssR.Cells(lCareRow, ssR.Columns("기타(케어)" & nMonth).Index).Value = Format(snblR.etcKumak, "#,###")
                    ssR.Cells(lCareRow, ssR.Columns("미납금액(케어)" & nMonth).Index).Value = Format(careRest, "#,###")
            End Select
        Next
        Rs = Nothing
        Return True
    End Function
#End Region

#Region " 퇴원, 일시퇴원 기본정보 SEEK "
    ''' <summary>
    ''' snbR is ByRef, and every copied field is reset first. A patient with no snbaseinfo row
    ''' therefore gets blank values instead of values left over from an earlier patient.
    ''' </summary>
    Private Sub baseInfoReadFromChart(ByRef snbR As snbRecord, ByVal Yy As String)
        snbR.guardianName = ""
        snbR.guardianTel = ""
        snbR.guardianName2 = ""
        snbR.guardianTel2 = ""
        snbR.Kind = ""
        snbR.baseEngageKumak = 0
        snbR.baseCareKumak = 0
        snbR.baseDaiperKumak = 0
        snbR.baseEtcKumak = 0
        snbR.baseChamgo = ""

        Dim SQL As String
        Dim Rs As DataTable
        Dim snbiR As snBaseInfoRecord

        SQL = " SELECT * FROM snbaseinfo "
        SQL = SQL & " WHERE sinfo_itauto = " & snbR.itAuto & " "
        SQL = SQL & " AND sinfo_chart = '" & snbR.Chart & "' "
        SQL = SQL & " AND sinfo_ibymd = '" & snbR.Ibymd & "' "
        ' With a discharge date, the newest record on or before that date is used. Without one,
        ' the cutoff is the end of year Yy.
        If Trim(snbR.Teymd) <> "" Then
            SQL = SQL & " AND sinfo_ymd <= '" & snbR.Teymd & "' "
        Else
            SQL = SQL & " AND sinfo_ymd <= '" & Yy & "1231' "
        End If
        SQL = SQL & " ORDER BY sinfo_ymd DESC "
        ' DESC together with LIMIT 1 keeps only the newest qualifying record.
        SQL = SQL & " LIMIT 1 "
        Rs = My_SELECT(myCon, SQL, WSREC.DBDir)
        If Rs.Rows.Count = 0 Then
            Rs = Nothing
            Exit Sub
        End If

        snbiR = baseInfoReadFromDR(Rs.Rows(0))
        Rs = Nothing

        snbR.guardianName = snbiR.guardianName
        snbR.guardianTel = snbiR.guardianTel
        snbR.guardianName2 = snbiR.guardianName2
        snbR.guardianTel2 = snbiR.guardianTel2
        snbR.Kind = snbiR.Kind
        snbR.baseEngageKumak = snbiR.engageKumak
        snbR.baseCareKumak = snbiR.careKumak
        snbR.baseDaiperKumak = snbiR.daiperKumak
        snbR.baseEtcKumak = snbiR.etcKumak
        snbR.baseChamgo = snbiR.Chamgo
    End Sub
#End Region

#Region " 퇴원, 일시퇴원 SPREAD INSERT "
    ''' <summary>
    ''' Row must already exist in the sheet, because the method only sets cell values and never adds
    ''' rows.
    ''' </summary>
    Private Sub spreadInsertFromBase(ByVal snbR As snbRecord, ByVal Row As Integer)
        Dim ssR As FarPoint.Win.Spread.SheetView
        ssR = sprList.Sheets(0)

        With ssR

            .Cells(Row, .Columns("차트번호").Index).Value = snbR.Chart
            .Cells(Row, .Columns("수진자명").Index).Value = snbR.Suname
            .Cells(Row, .Columns("성").Index).Value = snbR.Sex
            .Cells(Row, .Columns("나이").Index).Value = snbR.Age
            .Cells(Row, .Columns("입원일자").Index).Value = Format(Val(snbR.Ibymd), "0000-00-00")
            ' An empty discharge date stays blank instead of going through Val, which would print
            ' "0000-00-00".
            .Cells(Row, .Columns("퇴원일자").Index).Value = If(snbR.Teymd = "", "", Format(Val(snbR.Teymd), "0000-00-00"))
            .Cells(Row, .Columns("유형").Index).Value = yuhyungNameSeek(snbR.Yuhyung)
            .Cells(Row, .Columns("종별").Index).Value = jongblNameSeek(snbR.Jongbl)
            .Cells(Row, .Columns("병실").Index).Value = BscodeStr(snbR.bsCode)

            .Cells(Row, .Columns("주보호자이름").Index).Value = snbR.guardianName
            .Cells(Row, .Columns("주보호자연락처").Index).Value = snbR.guardianTel
            .Cells(Row, .Columns("부보호자이름").Index).Value = snbR.guardianName2
            .Cells(Row, .Columns("부보호자연락처").Index).Value = snbR.guardianTel2
            .Cells(Row, .Columns("수납종류").Index).Value = baseKindNameSeek(snbR.Kind)
            ' Kind "1" is shown in blue; every other kind keeps the default colour.
            If Trim(snbR.Kind) = "1" Then
                .Cells(Row, .Columns("수납종류").Index).ForeColor = Drawing.Color.Blue
            End If
            .Cells(Row, .Columns("진료비(약정)").Index).Value = Format(snbR.baseEngageKumak, "#,###")
            .Cells(Row, .Columns("간병비(약정)").Index).Value = Format(snbR.baseCareKumak, "#,###")
            .Cells(Row, .Columns("기저귀(약정)").Index).Value = Format(snbR.baseDaiperKumak, "#,###")
            .Cells(Row, .Columns("기타(약정)").Index).Value = Format(snbR.baseEtcKumak, "#,###")
            .Cells(Row, .Columns("기본정보참고사항").Index).Value = Trim(snbR.baseChamgo)
        End With
    End Sub
#End Region

#Region " 전년도 미납금액 SEEK "
    ''' <summary>
    ''' All four outputs are reset to zero on entry, so any value the caller passes in is discarded.
    ''' Returns 0 when the chart and admission date have no non-cancelled snbatch row. Otherwise it
    ''' returns restKumak after the remainder of every such batch has been added.
    ''' </summary>
    Private Function restKumakSeekFromSNBL(ByVal Chart As String,
                                           ByVal Ibymd As String,
                                           ByVal Eymd As String,
                                           ByRef restKumak As Double,
                                           ByRef careRest As Double,
                                           Optional ByRef daiperRest As Double = 0,
                                           Optional ByRef etcRest As Double = 0) As Double
        Dim SQL As String
        Dim Rs As DataTable
        Dim snbR As snbRecord

        restKumak = 0
        careRest = 0
        daiperRest = 0
        etcRest = 0

        SQL = " SELECT * FROM snbatch "
        SQL = SQL & " WHERE snb_chart = '" & Chart & "' "
        SQL = SQL & " AND snb_ibymd = '" & Ibymd & "' "
        SQL = SQL & " AND snb_dc <> '1' "
        Rs = My_SELECT(myCon, SQL, WSREC.DBDir)
        If Rs.Rows.Count = 0 Then
            Rs = Nothing
            Return 0
        End If

        For Each dR As DataRow In Rs.Rows

            snbR = snbReadFromRs(dR)

            ' These argument lists pick the overloads that recompute remainders from sums, not the
            ' ones that read a stored remainder.
            Call snblRestKumakSeek(snbR.Auto, Eymd, snbR.snKumak, restKumak)
            Call snblCareRestKumakSeek(snbR.Auto, Eymd, snbR.careKumak, snbR.daiperKumak, snbR.etcKumak, careRest, daiperRest, etcRest)
        Next
        Rs = Nothing
        Return restKumak
    End Function
#End Region

#Region " 전년도 말 미납금액 SEEK(진료) "
    ''' <summary>
    ''' Adds snKumak minus cash, card, cash-yong and discount summed over section "0" lines up to
    ''' Eymd. Example: 300000 billed and 250000 settled adds 50000. Overpayment adds a negative
    ''' amount.
    ''' </summary>
    Private Function snblRestKumakSeek(ByVal snbAuto As Double,
                                       ByVal Eymd As String,
                                       ByVal snKumak As Double,
                                       ByRef restKumak As Double) As Boolean
        Dim SQL As String
        Dim Rs As DataTable
        Dim sKumak As Double

        SQL = " SELECT IFNULL(SUM(snbl_cashkumak), 0) + IFNULL(SUM(snbl_cardkumak), 0) + IFNULL(SUM(snbl_cashyongkumak), 0) + IFNULL(SUM(snbl_dckumak), 0) FROM snbatchlist "
        SQL = SQL & " WHERE snbl_snbauto = " & snbAuto & " "
        SQL = SQL & " AND snbl_section = '0' "
        SQL = SQL & " AND snbl_snymd <= '" & Eymd & "' "
        SQL = SQL & " AND snbl_dc <> '1' "
        SQL = SQL & " ORDER BY snbl_snymd DESC "
        Rs = My_SELECT(myCon, SQL, WSREC.DBDir)

        ' The aggregate query returns one row, and IFNULL turns an empty set into 0, so sKumak
        ' ends up 0 when no lines match.
        If Rs.Rows.Count > 0 Then
            sKumak = Rs.Rows(0)(0)
        End If
        Rs = Nothing

        restKumak += snKumak - sKumak
        Return True
    End Function
#End Region

#Region " 전년도 말 미납금액 SEEK(케어) "
    ''' <summary>
    ''' Works per category like the medical version: for care, diaper and other, the contract amount
    ''' minus cash, card and discount up to Eymd is added to the matching ByRef total.
    ''' </summary>
    Private Function snblCareRestKumakSeek(ByVal snbAuto As Double,
                                           ByVal Eymd As String,
                                           ByVal CareKumak As Double,
                                           ByVal DaiperKumak As Double,
                                           ByVal EtcKumak As Double,
                                           ByRef careRest As Double,
                                           ByRef daiperRest As Double, ByRef etcRest As Double) As Boolean
        Dim SQL As String
        Dim Rs As DataTable
        Dim careMokKumak As Double
        Dim daiperMokKumak As Double
        Dim etcMokKumak As Double

        careMokKumak = 0
        daiperMokKumak = 0
        etcMokKumak = 0

        SQL = " SELECT IFNULL(SUM(snbl_carecashkumak), 0) + IFNULL(SUM(snbl_carecardkumak), 0) + IFNULL(SUM(snbl_caredckumak), 0) carekumak, "
        SQL = SQL & " IFNULL(SUM(snbl_daipercashkumak), 0) + IFNULL(SUM(snbl_daipercardkumak), 0) + IFNULL(SUM(snbl_daiperdckumak), 0) daiperkumak, "
        SQL = SQL & " IFNULL(SUM(snbl_etccashkumak), 0) + IFNULL(SUM(snbl_etccardkumak), 0) + IFNULL(SUM(snbl_etcdckumak), 0) etckumak "
        SQL = SQL & " FROM snbatchlist "
        SQL = SQL & " WHERE snbl_snbauto = " & snbAuto & " "
        SQL = SQL & " AND snbl_section = '1' "
        SQL = SQL & " AND snbl_snymd <= '" & Eymd & "' "
        SQL = SQL & " AND snbl_dc <> '1' "
        SQL = SQL & " ORDER BY snbl_snymd DESC "
        Rs = My_SELECT(myCon, SQL, WSREC.DBDir)

        If Rs.Rows.Count > 0 Then
            careMokKumak = Rs.Rows(0)("carekumak")
            daiperMokKumak = Rs.Rows(0)("daiperkumak")
            etcMokKumak = Rs.Rows(0)("etckumak")
        End If
        Rs = Nothing
        If CareKumak - careMokKumak <> 0 Or DaiperKumak - daiperMokKumak <> 0 Or EtcKumak - etcMokKumak <> 0 Then
            Debug.Print(1)
        End If
        ' Example: CareKumak 200000 with 150000 settled adds 50000 to careRest; the diaper and
        ' other totals change the same way.
        careRest = careRest + (CareKumak - careMokKumak)
        daiperRest = daiperRest + (DaiperKumak - daiperMokKumak)
        etcRest = etcRest + (EtcKumak - etcMokKumak)
        Rs = Nothing

        Return True
    End Function
#End Region

#Region " 전년도 말 미납금액 SEEK(진료) "
    ''' <summary>
    ''' Adds snbl_restkumak from the newest line on or before Eymd instead of recomputing it.
    ''' Returns False and leaves restKumak unchanged when no line qualifies.
    ''' </summary>
    Private Function snblRestKumakSeek(ByVal snbAuto As Double,
                                       ByVal Eymd As String,
                                       ByRef restKumak As Double) As Boolean
        Dim SQL As String
        Dim Rs As DataTable

        SQL = " SELECT * FROM snbatchlist "
        SQL = SQL & " WHERE snbl_snbauto = " & snbAuto & " "
        SQL = SQL & " AND snbl_section = '0' "
        SQL = SQL & " AND snbl_snymd <= '" & Eymd & "' "
        SQL = SQL & " AND snbl_dc <> '1' "
        SQL = SQL & " ORDER BY snbl_snymd DESC "
        Rs = My_SELECT(myCon, SQL, WSREC.DBDir)
        If Rs.Rows.Count = 0 Then
            Rs = Nothing
            Return False
        End If

        restKumak = restKumak + (Rs.Rows(0)("snbl_restkumak"))
        Rs = Nothing
        Return True
    End Function
#End Region

#Region " 전년도 말 미납금액 SEEK(케어) "
    ''' <summary>
    ''' Adds the stored care, diaper and other remainders of the newest line on or before Eymd.
    ''' Returns False with all three totals unchanged when there is none.
    ''' </summary>
    Private Function snblCareRestKumakSeek(ByVal snbAuto As Double,
                                           ByVal Eymd As String,
                                           ByRef careRest As Double,
                                           ByRef daiperRest As Double, ByRef etcRest As Double) As Boolean
        Dim SQL As String
        Dim Rs As DataTable

        SQL = " SELECT * FROM snbatchlist "
        SQL = SQL & " WHERE snbl_snbauto = " & snbAuto & " "
        SQL = SQL & " AND snbl_section = '1' "
        SQL = SQL & " AND snbl_snymd <= '" & Eymd & "' "
        SQL = SQL & " AND snbl_dc <> '1' "
        SQL = SQL & " ORDER BY snbl_snymd DESC "
        Rs = My_SELECT(myCon, SQL, WSREC.DBDir)
        If Rs.Rows.Count = 0 Then
            Rs = Nothing
            Return False
        End If

        careRest = careRest + (Rs.Rows(0)("snbl_carerest"))
        daiperRest = daiperRest + (Rs.Rows(0)("snbl_daiperrest"))
        etcRest = etcRest + (Rs.Rows(0)("snbl_etcrest"))
        Rs = Nothing
        Return True
    End Function
#End Region

#Region " 조회(퇴원자) "
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' The whole search runs through listLoad.
        listLoad()
    End Sub
#End Region

#Region " 엑셀저장 "
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        ' Exports all of sprList under the given title.
        Call modComSpread.SaveExcel("환자별 수납현황", sprList, True)
    End Sub
#End Region

#Region " 종료 "
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
#End Region

#Region " '퇴원'선택시 CHECK "
    Private Sub chkTewonMinap_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTewonMinap.CheckedChanged
        ' FormLoadChk stays False until loading finishes, so changing the checkboxes during setup
        ' does not clear the other box.
        If FormLoadChk = False Then
            Exit Sub
        End If

        ' Checking "퇴원" clears the year-end box. The handler that fires in turn does nothing,
        ' because its box is then unchecked.
        If chkTewonMinap.Checked = True Then
            chkNotNextYear.Checked = False
        End If
    End Sub
#End Region

#Region "년말 Display선택시 CHECK "
    Private Sub chkNotNextYear_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNotNextYear.CheckedChanged
        If FormLoadChk = False Then
            Exit Sub
        End If

        ' Mirrors the other handler, so the two boxes are never checked together.
        If chkNotNextYear.Checked = True Then
            chkTewonMinap.Checked = False
        End If
    End Sub
#End Region

#Region " 중단 클릭시  "
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Sets SearchCancel and empties the sheet at once, dropping rows already written.
        SearchCancel = True
        sprList.Sheets(0).RowCount = 0
    End Sub
#End Region

#Region "케어 보호사 일정 제거 "
    Private Sub CheckCare()
        ' The check is case-insensitive through UCase. Each statement hides a contiguous range of
        ' columns, from the first named column to the last, for months 1 to 12 and for the
        ' contract, prior-year and current unpaid care groups.
        If UCase(WSREC.Setup251) = "Y" Then
            With sprList.Sheets(0)
                For i = 1 To 12
                    .Columns(.Columns("수납일자(케어)" & i).Index, .Columns("미납금액(케어)" & i).Index).Visible = False
                    .Columns(.Columns("간병비(대상)" & i).Index, .Columns("기타(대상)" & i).Index).Visible = False
                Next
                .Columns(.Columns("간병비(약정)").Index, .Columns("기타(약정)").Index).Visible = False
                .Columns(.Columns("케어금액(전년도미납)").Index, .Columns("합계(전년도미납)").Index).Visible = False
                .Columns(.Columns("간병비(현재미납케어)").Index, .Columns("합계(현재미납)").Index).Visible = False
            End With
        End If
    End Sub
#End Region

End Class
