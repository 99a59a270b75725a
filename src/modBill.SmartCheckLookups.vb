' Builds a delimited payload for a smart-check service from a billing record, and offers helpers
' used around billing. These helpers map short codes to display labels, fill a bank combo box and
' a spreadsheet combo cell from code tables, and find a doctor's saup or kwamok valid on a given
' day. The database lookups all go through My_SELECT on the shared connection myCon, reading paths
' from wsRec. Printing reads the matching kb rows and sends each one to a class loaded by
' reflection.
Option Explicit On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json
Imports System.Reflection
Imports System.Drawing
Imports DevExpress.Utils
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon.modCommon

Partial Module modBill

#Region "Smart Check Data "

    ''' <summary>
    ''' The result is a single string of segments joined by "^", with fields inside each segment
    ''' joined by "|". First comes the patient segment, then one segment per skR entry, then one per
    ''' qualifying slR entry. Both loops start at index 1, so entry 0 of each array is never sent.
    ''' For example, one disease and two qualifying lines give "1|...^2|...^3|0001|...^3|0002|...".
    ''' </summary>
    Public Function smartCheckDataSetting(ByVal osnR As pelnodexCalculateStructure.clsCalculateStructure.snRecord) As String
        Dim strData As String = ""

        ' Initialize is called on each record before its fields are set. sscDR and sscJR are
        ' initialized again on every loop pass, so no field leaks from the previous entry.
        Dim sscPR As modYoungsuSmartCheck.smartCheckPatientRecord = Nothing
        Dim sscDR As modYoungsuSmartCheck.smartCheckDiseaseRecord = Nothing
        Dim sscJR As modYoungsuSmartCheck.smartCheckJinryoRecord = Nothing

        sscPR.Initialize()
        sscPR.Gubun = "1"                                                                               '  DATA 구분 1.진료 2.상병 3.진료
        sscPR.Version = "M002"                                                                          ' DB Version
        sscPR.NursingPlanNumber = WKSREC(osnR.Saup).Yoyangno                                            ' 요양개시번호
        sscPR.Jumin = pelnodexModCommon.modCommon.wjJuminSeek(osnR.Chart, "")                                ' 주민번호
        ' Weibgu "1" gives Seosik 1 for Yuhyung "04" and 3 for "05". Any other Weibgu gives 2 for
        ' "04", and for "05" gives 5 when yType is "2", otherwise 4. Any other Yuhyung leaves
        ' Seosik as Initialize set it.
        If Trim(osnR.Weibgu) = "1" Then
            Select Case Trim(osnR.Yuhyung)                                                                  ' 서식구분 
                Case "04"                                                                                       ' 사업장
                    sscPR.Seosik = "1"
                Case "05"                                                                                       ' 지방
                    sscPR.Seosik = "3"
            End Select
        Else
            Select Case Trim(osnR.Yuhyung)                                                                  ' 서식구분 
                Case "04"                                                                                       ' 사업장
                    sscPR.Seosik = "2"
                Case "05"                                                                                       ' 지방
                    If Trim(osnR.yType) = "2" Then
                        sscPR.Seosik = "5"
                    Else
                        sscPR.Seosik = "4"
                    End If

            End Select
        End If

        ' When skR holds at least one entry past index 0, the kwamok and start date come from
        ' skR(1). Otherwise they come from the record's own Kwamok and Fymd.
        If UBound(osnR.skR) >= 1 Then
            sscPR.Kwamok = osnR.skR(1).Kwamok                                                               '  진료과목 * smartCheck Code
            sscPR.Symd = osnR.skR(1).Symd
        Else
            sscPR.Kwamok = osnR.Kwamok                                                               '  진료과목 * smartCheck Code
            sscPR.Symd = osnR.Fymd
        End If
        ' Padded to three digits, so 7 days becomes "007".
        sscPR.Ilsu = Format(osnR.Ilsu, "000")                                                               ' 일수
        sscPR.vCode = osnR.vCode                                                                            '  질병입원코드
        sscPR.Suname = osnR.Suname                                                                          '  환자명
        sscPR.Chart = osnR.Chart                                                                      ' 챠트번호

        ' This field order is the patient segment layout, so reordering it shifts every field the
        ' receiver reads.
        strData = sscPR.Gubun & "|" & sscPR.Version & "|" & sscPR.NursingPlanNumber & "|" & sscPR.Jumin & "|" & sscPR.Seosik & "|" & sscPR.Kwamok & "|" & sscPR.Symd & "|" & sscPR.Ilsu & "|" & sscPR.vCode & "|" & sscPR.Suname & "|" & sscPR.Chart

        Dim sct As Long = UBound(osnR.skR)
        Dim I As Long
        Dim sDiseas As String
        For I = 1 To sct
            ' SmartCheck Disease Code
            sDiseas = ""

            sscDR.Initialize()
            sscDR.Gubun = "2"                                                                               '  DATA 구분 1.진료 2.상병 3.진료
            ' Dots are removed from the disease code, so "J06.9" is sent as "J069".
            sscDR.skCode = Replace(osnR.skR(I).skCode, ".", "")        '  상병코드
            sscDR.skGubun = Trim(osnR.skR(I).skGubun)                                     ' 상병구분

            sDiseas = sscDR.Gubun & "|" & sscDR.skCode & "|" & sscDR.skGubun
            strData = strData & "^" & sDiseas

        Next

        Dim jline As Long = 0
        Dim sJinryo As String

        sct = UBound(osnR.slR)
        For I = 1 To sct
            ' A Gu that compares below "1" as a string, an empty one included, is written back as
            ' "0" in the line entry. Only Gu "0", "3" and "5" are sent, and every other line is
            ' skipped.
            If Trim(osnR.slR(I).Gu) < "1" Then
                osnR.slR(I).Gu = "0"
            End If
            Select Case Trim(osnR.slR(I).Gu)
                Case Is = "0", "3", "5"

                Case Else
                    Continue For
            End Select

            sJinryo = ""
            ' jline counts only lines that pass the filter, so numbering stays contiguous even
            ' when lines are skipped. The first sent line is "0001".
            jline = jline + 1
            sscJR.Initialize()
            sscJR.Gubun = "3"                                                                               '  DATA 구분 1.진료 2.상병 3.진료
            sscJR.lineNO = Format(jline, "0000")                                                            '  PC COUNT NO
            sscJR.hCode = Trim(osnR.slR(I).ohCode)                                                          '  의보코드
            sscJR.mCode = Trim(osnR.slR(I).omCode)  
                                                                ' 의료보험수가
            sscJR.hmCode = modYoungsuSmartCheck.hmCodeSeek(osnR.slR(I).ohCode, osnR.slR(I).omCode, osnR.slR(I).Yakgu, osnR.slR(I).Gu, osnR.slR(I).dpGubun, osnR.Gongsang, "")   ' 의료보험수가
            sscJR.DrugClass = Trim(osnR.slR(I).Yakgu)                                                       '  약구분
            sscJR.yCode = Trim(osnR.slR(I).yCode)                                                           '  원내코드
            sscJR.ysCode = Trim(osnR.slR(I).ysCode)                                                           '  원내수가

            ' The first two characters of hmCode (set by hmCodeSeek) decide the quantities. For
            ' "03" or "04" with DrugClass "3", Ilto is taken from Haesu and the dose from hToyak;
            ' every other case uses Ilto and a fixed dose. Formatting with fixed decimals and then
            ' stripping the dot gives implied-decimal, fixed-width text. For example, 2.5 becomes
            ' "00002.50" and then "0000250", and a dose of 1 becomes "000010000", the same as the
            ' fixed value.
            Select Case Left(sscJR.hmCode, 2)
                Case "03", "04"         '  주사나 처치인경우에 환산지수가 들어가야함
                    If Trim(sscJR.DrugClass) = "3" Then         '  주사인 경우에는 횟수에 다회 투약분을 곱해서
                        sscJR.Ilto = Replace(Format(osnR.slR(I).Haesu, "00000.00"), ".", "")
                        sscJR.DrugDose = Replace(Format(osnR.slR(I).hToyak, "00000.0000"), ".", "")
                    Else
                        sscJR.Ilto = Replace(Format(osnR.slR(I).Ilto, "00000.00"), ".", "")
                        sscJR.DrugDose = "000010000"
                    End If
                Case Else
                    sscJR.Ilto = Replace(Format(osnR.slR(I).Ilto, "00000.00"), ".", "")
                    sscJR.DrugDose = "000010000"

            End Select

            ' The "000" pattern has no decimal point, so the Replace normally changes nothing; a
            ' total of 12 is sent as "012".
            sscJR.Chonto = Replace(Format(osnR.slR(I).Chongto, "000"), ".", "")
            sscJR.TreatmentDate = Trim(osnR.slR(I).Symd)                                                    ' 일자
            sscJR.Wecode = "1"                                                                              ' 위탁코드 1.일반 2.위탁진료
            ' Wecode stays "1" unless the line has an "03"/"04" hmCode, DrugClass "3" and a blank
            ' Wecode of its own, in which case it becomes "2". A line with a non-blank Wecode
            ' keeps "1".
            If (Left(sscJR.hmCode, 2) = "03" Or Left(sscJR.hmCode, 2) = "04") And Trim(sscJR.DrugClass) = "3" And Trim(osnR.slR(I).Wecode) = "" Then sscJR.Wecode = "2"   ' 의보코드가 주사
            ' Only the first five characters of exCode are sent.
            sscJR.exCode = Left(osnR.slR(I).exCode, 5)                                                      ' 주사제 코드
          
            ' This field order is the treatment segment layout that the receiver parses
            ' positionally.
            sJinryo = sscJR.Gubun & "|" & sscJR.lineNO & "|" & sscJR.hmCode & "|" & sscJR.DrugClass & "|" & sscJR.yCode & "|" & sscJR.ysCode & "|" & sscJR.Ilto & "|" & sscJR.Chonto & "|" & sscJR.DrugDose & "|" & sscJR.TreatmentDate & "|" & sscJR.Wecode & "|" & sscJR.exCode

            strData = strData & "^" & sJinryo

        Next

        Return strData
    End Function

#End Region


    ''' <summary>
    ''' The code is trimmed before matching, and "1" through "6" each map to a label. Any other
    ''' value, blank included, returns an empty string.
    ''' </summary>
    Public Function sunapGubunNameSeek(sunapGu As String) As String
        Select Case Trim(sunapGu)
            Case Is = "1"
                Return "외래"
            Case Is = "2"
                Return "퇴원"
            Case Is = "3"
                Return "중간"
            Case Is = "4"
                Return "보증금"
            Case Is = "5"
                Return "환불"
            Case Is = "6"
                Return "미수"

        End Select

        Return ""
    End Function

    ''' <summary>
    ''' Unlike sunapGubunNameSeek, an unknown or blank code falls back to the same label as "2"
    ''' instead of an empty string.
    ''' </summary>
    Public Function magamGubunNameSeek(ByVal magamGu As String) As String
        Select Case Trim(magamGu)
            Case Is = "1"
                Return "심야2"
            Case Is = "2"
                Return "정상"
            Case Is = "3"
                Return "심야1"
            Case Else
                Return "정상"

        End Select

    End Function


    ''' <summary>
    ''' The dialog is shown only when firstSetting accepts the given snAuto and snYmd. The form is
    ''' disposed after the dialog closes or was never shown.
    ''' </summary>
    Public Sub sunapChange(ByVal snAuto As Double, ByVal snYmd As String)
        Dim fmSC As New frmSunapChange
        With fmSC
            If .firstSetting(snAuto, snYmd) Then
                .ShowDialog()
            End If
        End With
        fmSC.Dispose()
    End Sub

    ''' <summary>
    ''' Only br rows whose code starts with "50" are loaded. Each key is the code with those two
    ''' characters dropped, and the display text is "key  name / user / number". With no rows the
    ''' combo is left as it was. A repeated key makes Dictionary.Add throw.
    ''' </summary>
    Public Sub bankComboSet(ByRef cmbObj As Object)
        Dim sql As String
        Dim Dt As DataTable
        Dim Dr As DataRow
        Dim sNum As String

        sql = " SELECT MID(br_code, 3) AS BankCode, br_myung AS BankName, br_username AS UserName , br_toyak AS BankNumber "
        sql = sql & ControlChars.CrLf & " FROM br "
        sql = sql & ControlChars.CrLf & " WHERE LEFT(br_code, 2) = '50' "
        sql = sql & ControlChars.CrLf & " ORDER BY br_code ASC "
        Dt = My_SELECT(myCon, sql, WSREC.DBDir)
        If Dt.Rows.Count = 0 Then
            Dt = Nothing
            Exit Sub
        End If

        Dim cbData As New Dictionary(Of String, String)
        For Each Dr In Dt.Rows
            ' The alias is BankCode but is read as "bankCode". DataRow column lookup falls back to
            ' a case-insensitive match, so the value is still found.
            sNum = Trim(Dr.Item("bankCode") & "")
            cbData.Add(sNum, sNum & Space(2) & Dr.Item("BankName") & " / " & Dr.Item("UserName") & " / " & Dr.Item("BankNumber"))
        Next

        Dt = Nothing

        ' Binding a dictionary through BindingSource exposes KeyValuePair items, which is why the
        ' members are "Key" and "Value".
        cmbObj.DataSource = New BindingSource(cbData, Nothing)
        cmbObj.DisplayMember = "Value"
        cmbObj.ValueMember = "Key"
    End Sub

    ''' <summary>
    ''' Puts an editable combo on one spreadsheet cell, listing kt rows whose two-character prefix
    ''' equals ktGubun, excluding the "00" suffix. Each item shows "suffix name". Its item data is
    ''' the suffix with kt_kita appended directly when present, so suffix "01" with kt_kita "10"
    ''' stores "0110". Because EditorValue is ItemData, the cell's value is that item data rather
    ''' than the shown text. With no rows, an empty combo is still installed.
    ''' </summary>
    Public Sub sayuComboSet(ByVal sprObj As Object, ByVal Row As Integer, ByVal Col As Integer, ByVal ktGubun As String)
        Dim strSql As String
        Dim Dt As DataTable
        Dim cbObj As New ComboBoxCellType
        Dim sLst As New List(Of String)
        Dim sVal As New List(Of String)

        strSql = " SELECT MID(kt_code, 3) AS dcsayu, kt_myung, kt_kita as dcyul FROM kt "
        strSql = strSql & " WHERE LEFT(kt_code,  2) = '" & MySqlHelper.EscapeString(ktGubun & "") & "' "
        strSql = strSql & " AND MID(kt_code,  3) <> '00'  "
        strSql = strSql & " ORDER BY kt_code ASC   "
        Dt = My_SELECT(myCon, strSql, wsRec.DBDir)
        If Dt.Rows.Count > 0 Then
            For Each Dr As DataRow In Dt.Rows
                sLst.Add(Trim(Dr.Item("dcsayu") & "") & " " & Trim(Dr.Item("kt_myung") & ""))
                If Trim(Dr.Item("dcyul") & "") = "" Then
                    sVal.Add(Dr.Item("dcsayu"))
                Else
                    sVal.Add(Trim(Dr.Item("dcsayu") & "") & Dr.Item("dcyul"))
                End If
            Next
        End If
        Dt = Nothing

        With cbObj
            .Editable = True
            .Items = sLst.ToArray
            .ItemData = sVal.ToArray
            .EditorValue = EditorValue.ItemData
            .AutoSearch = FarPoint.Win.AutoSearch.None
            .ListWidth = 150
        End With

        sprObj.ActiveSheet.Cells(Row, Col).CellType = cbObj

    End Sub

    ''' <summary>
    ''' A doctor row counts when it started on or before Ymd and either has no doctor_jungji or one
    ''' on or after Ymd. These are string comparisons, so Ymd must use the same fixed-width format
    ''' as the columns. When several rows match, descending doctor_ymd makes the latest start win.
    ''' An empty string comes back when none match.
    ''' </summary>
    Public Function jinchalSaupSeek(Jinchal As String, Ymd As String) As String
        Dim strSql As String
        Dim Dt As DataTable

        strSql = " SELECT doctor_saup, doctor_kwamok FROM doctor "
        strSql = strSql & " WHERE doctor_code = '" & MySqlHelper.EscapeString(Jinchal & "") & "' "
        strSql = strSql & " AND (( doctor_jungji = '' AND doctor_ymd <= '" & MySqlHelper.EscapeString(Ymd & "") & "' ) "
        strSql = strSql & " OR ( doctor_jungji <> '' AND doctor_ymd <= '" & MySqlHelper.EscapeString(Ymd & "") & "' AND doctor_jungji >= '" & MySqlHelper.EscapeString(Ymd & "") & "' ))"
        strSql = strSql & " ORDER BY doctor_ymd DESC "
        Dt = My_SELECT(myCon, strSql, wsRec.DBDir)
        If Dt.Rows.Count = 0 Then
            jinchalSaupSeek = ""
        Else
            jinchalSaupSeek = Trim(Dt.Rows(0)("doctor_saup") & "")
        End If
        Dt = Nothing

    End Function

    ''' <summary>
    ''' Uses the same validity filter and latest-start ordering as jinchalSaupSeek but returns
    ''' doctor_kwamok.
    ''' </summary>
    Public Function jinchalKwamokSeek(Jinchal As String, Ymd As String) As String
        Dim strSql As String
        Dim Dt As DataTable

        strSql = " SELECT doctor_kwamok FROM doctor "
        strSql = strSql & " WHERE doctor_code = '" & MySqlHelper.EscapeString(Jinchal & "") & "' "
        strSql = strSql & " AND (( doctor_jungji = '' AND doctor_ymd <= '" & MySqlHelper.EscapeString(Ymd & "") & "' ) "
        strSql = strSql & " OR ( doctor_jungji <> '' AND doctor_ymd <= '" & MySqlHelper.EscapeString(Ymd & "") & "' AND doctor_jungji >= '" & MySqlHelper.EscapeString(Ymd & "") & "' ))"
        strSql = strSql & " ORDER BY doctor_ymd DESC "
        Dt = My_SELECT(myCon, strSql, wsRec.DBDir)
        If Dt.Rows.Count = 0 Then
            Return ""
        End If

        Return Trim(Dt.Rows(0)("doctor_kwamok") & "")
    End Function

    ''' <summary>
    ''' "1" and "2" map to their own labels, and any other value, blank included, returns the label
    ''' for all.
    ''' </summary>
    Public Function dataIndexNameSeek(dataIndex As String) As String
        Select Case Trim(dataIndex)
            Case Is = "1"
                Return "위탁진료"
            Case Is = "2"
                Return "위탁진료이외"

        End Select

        Return "전체"

    End Function

    ''' <summary>
    ''' Reads the kb rows for one patient, doctor and day, then prints each one through clsChPrint.
    ''' KbPrintBool and the return value are False when no row matches. When rows exist, True is
    ''' returned even if every row is skipped for its gyobu.
    ''' </summary>
    Public Function prescriptionPrint(ByVal Saup As String, ByVal Weibgu As String, ByVal Chart As String, ByVal Yuhyung As String, ByVal Jinchal As String,
                                      ByVal Ymd As String, Optional prtImg As Boolean = False, Optional ByVal printerName As String = "", Optional ByRef KbPrintBool As Boolean = False) As Boolean
        Dim objChPrint As Object
        Dim reSnR As New reSnRecord
        Dim Dt As DataTable
        Dim sql As String
        Dim fDir As String
        ' The table is chosen per month from the first six characters of Ymd. It is looked up in
        ' the database folder JinryoDir followed by Saup.
        Dim kbTable = "kb" & Left(Ymd, 6)
        Dim magamGu As Integer
        Dim gyobu As Integer
        fDir = wsRec.JinryoDir & Saup

        reSnR.Initialize()
        reSnR.Saup = Saup                                                             ' 진료구분
        reSnR.Weibgu = Weibgu                                                         ' 위임구분
        reSnR.Chart = Chart                                                           ' 접수번호
        reSnR.Yuhyung = Yuhyung                                                       ' 수진자 유형
        reSnR.Jinchal = Jinchal
        reSnR.Ymd = Ymd
        ' Dd is taken from characters seven and eight of Ymd.
        reSnR.Dd = Mid(Ymd, 7, 2)

        sql = " SELECT * From " & kbTable & " "
        sql = sql & ControlChars.Lf & " WHERE kb_saup = '" & MySqlHelper.EscapeString(Saup & "") & "' "
        sql = sql & ControlChars.Lf & " AND kb_weibgu = '" & MySqlHelper.EscapeString(Weibgu & "") & "' "
        sql = sql & ControlChars.Lf & " AND kb_chart = '" & MySqlHelper.EscapeString(Chart & "") & "' "
        sql = sql & ControlChars.Lf & " AND kb_yuhyung = '" & MySqlHelper.EscapeString(Yuhyung & "") & "' "
        sql = sql & ControlChars.Lf & " AND kb_jinchal = '" & MySqlHelper.EscapeString(Jinchal & "") & "' "
        sql = sql & ControlChars.Lf & " AND kb_ymd = '" & MySqlHelper.EscapeString(Ymd & "") & "' "
        sql = sql & ControlChars.Lf & " ORDER BY kb_gyobu ASC "
        Dt = My_SELECT(myCon, sql, fDir)
        If Dt.Rows.Count < 1 Then
            Dt.Dispose()
            Dt = Nothing
            KbPrintBool = False
            Return False
        End If
        KbPrintBool = True

        objChPrint = DllReflection("pelnodexChPrint.dll", "clsChPrint")
 
        For Each Dr As DataRow In Dt.Rows
            ' kb_gigan is passed to chPrint as the magamGu argument, and kb_gyobu as gyobu. Rows
            ' come in ascending gyobu order.
            magamGu = Dr("kb_gigan")
            gyobu = Dr("kb_gyobu")

            ' Rows with gyobu 0 or below are skipped without printing.
            If gyobu < 1 Then Continue For

            ' The two calls differ only in the Boolean just before prtImg. It is False when prtImg
            ' is set and True otherwise.
            If prtImg Then
                objChPrint.chPrint(myCon, wsRec, wkSRec, reSnR, CurrentUser, False, gyobu, magamGu, , , , , , , , False, prtImg, printerName)

            Else
                objChPrint.chPrint(myCon, wsRec, wkSRec, reSnR, CurrentUser, False, gyobu, magamGu, , , , , , , , True, prtImg, printerName)

            End If

        Next
        Dt.Dispose()
        Dt = Nothing
        objChPrint = Nothing
        Return True
    End Function

 
End Module
