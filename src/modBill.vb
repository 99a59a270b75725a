' Holds the billing module's shared state and its database helpers for receipt records. Receipt
' rows live in year-suffixed "sn" tables, and the module offers several helpers over them.
' maxYongsuNumberSeek derives the next receipt number for a month. snReadFromAuto loads one row
' into an snRecord and sets up its running-payment baseline. MediReadFormRs looks up a stored card
' approval and formats it for display. Most queries go through the shared myCon connection and
' WSREC.DBDir, so those must be set before any of these helpers is called.
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json.Linq
Imports ThoughtWorks.QRCode.Codec
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon
Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread.CellType
Imports GrapeCity.Win.PluginInputMan

Partial Module modBill
    Friend isBohun As Boolean = False
    Friend clsCareObject As Object
    Friend careR As message4InRecord
    Friend jobGubun As Integer
    Friend yongsuType As Integer
    Friend CurrentUser As pelnodexVarSetup.clsVarSetup.userRecord
    ''' <summary>
    ''' Resets the first three slots of the array, so the caller must pass an array with at least
    ''' three elements.
    ''' </summary>
    Sub snRecordsClear(ByRef osnR() As snRecord)
        For ii As Integer = 0 To 2
            osnR(ii).Initialize()
        Next
    End Sub
    ''' <summary>
    ''' Prepares the payment-related tables in a fixed order; "jsd" is handled only when
    ''' WSREC.IbwonYn is True.
    ''' </summary>
    Sub yongsuTableCreate()
        Call TableCreate(myCon, "", WSREC.DBDir, "cash")
        Call TableCreate(myCon, "", WSREC.DBDir, "cashars")
        Call TableExist(myCon, "", WSREC.DBDir, "cer", True)
        Call TableExist(myCon, "", WSREC.DBDir, "tongjang", True)
        Call TableCreate(myCon, "", WSREC.DBDir, "card")
        If WSREC.IbwonYn = True Then Call TableExist(myCon, "", WSREC.DBDir, "jsd", True)
        Call TableCreate(myCon, "", WSREC.DBDir, "cashlog")
        Call TableCreate(myCon, "", WSREC.DBDir, "cardlog")
        Call TableCreate(myCon, "", WSREC.DBDir, "misu")
    End Sub

    ''' <summary>
    ''' Returns the next receipt number for the month given by the first six characters of Ymd.
    ''' </summary>
    Function maxYongsuNumberSeek(Ymd As String) As String
        Dim sql As String = ""
        sql = sql & " SELECT IFNULL(MAX(sn_number), 0) AS snnumber"
        ' The table name takes the first four characters of Ymd, so each year has its own sn
        ' table.
        sql = sql & " FROM sn" & Mid(Ymd, 1, 4) & " "
        sql = sql & " WHERE sn_ymd LIKE '" & MySqlHelper.EscapeString(Left(Ymd, 6)) & "%' "

        Dim dt As DataTable = My_SELECT(myCon, sql, WSREC.DBDir)

        ' With no rows, or a maximum of zero, numbering starts at the six-character month prefix
        ' followed by "00001".
        If dt.Rows.Count = 0 Then
            maxYongsuNumberSeek = Left(Ymd, 6) & "00001"
        Else
            If IsDBNull(dt.Rows(0)("snNumber")) Or dt.Rows(0)("snNumber") = 0 Then
                maxYongsuNumberSeek = Left(Ymd, 6) & "00001"
            Else
                ' Otherwise the result is the stored maximum plus one, so a maximum of 12 returns
                ' 13; it continues the sequence only if stored numbers already carry the prefix.
                maxYongsuNumberSeek = dt.Rows(0)("snNumber") + 1
            End If
        End If
        dt = Nothing
    End Function

    ''' <summary>
    ''' Loads the row whose sn_auto equals snAuto into osnR. It returns False when there is no such
    ''' row, leaving osnR in its initialized state.
    ''' </summary>
    Function snReadFromAuto(snTbl As String, snAuto As Double, ByRef osnR As snRecord,
                             Optional rePrint As Boolean = False, Optional reLoad As Boolean = False) As Boolean
        osnR.Initialize()
        Dim sql As String = ""
        ' Adds the decrypted sn_sinbunnum value as an extra column alongside all stored columns.
        sql = sql & " SELECT *, " & Decryptsql("sn_sinbunnum", "sn_sinbunnumA") & ""
        sql = sql & " FROM " & snTbl & " "
        sql = sql & " WHERE sn_auto = " & snAuto & " "
        Dim dt As DataTable = My_SELECT(myCon, sql, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            dt = Nothing
            Return False
        End If
        Dim dr As DataRow = dt.Rows(0)
        osnR = snReadFromRs(dr)

        ' On a fresh load, the current totals are copied into the prev* and ki* fields as the
        ' baseline for later edits.
        If rePrint = False And reLoad = False Then
            ' 지난내역 금액
            osnR.prevChong = osnR.ChongKumak
            osnR.prevChung = osnR.chungKumak
            osnR.PrevBon = osnR.boninKumak
            osnR.prevBigup = osnR.bigupKumak
            osnR.prevJang = osnR.JangKumak
            osnR.prevDaebul = osnR.DaebulKumak
            osnR.prevSang = osnR.sanghanKumak
            osnR.prevAll100 = osnR.All100
            osnR.prevAllChong = osnR.Chong
            osnR.prevBChung = osnR.BChung
            osnR.prevAChong = osnR.AChong
            osnR.prevBChong = osnR.BChong
            osnR.kiCash = osnR.Cash
            osnR.kiCashYong = osnR.CashYongKumak
            osnR.kiCard = osnR.Card
            osnR.kiDc = osnR.dcKumak
            osnR.kiMisu = osnR.misuKumak
            osnR.kiHb = osnR.hbKumak
            ' Example: cash 10000, card 5000 and hb 2000, with the other parts zero, gives kiTotal
            ' 13000; hb is subtracted, not added.
            osnR.kiTotal = osnR.kiCash + osnR.kiCashYong + osnR.kiCard + osnR.kiDc + osnR.kiMisu - osnR.kiHb
        Else
            ' On reprint or reload the baseline is not reset, and the remaining amount is
            ' boninKumak minus the kiTotal carried in the record returned by snReadFromRs.
            osnR.restKumak = osnR.boninKumak - osnR.kiTotal
        End If

        dt = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Returns "approval number/acquirer name" from the first matching medisunap row, or an empty
    ''' string when none matches. Null arguments are treated as empty strings before escaping.
    ''' </summary>
    Public Function MediReadFormRs(ByVal snauto As String, ByVal chart As String, ByVal ymd As String) As String
        Dim sql As String
        sql = String.Format(" SELECT * FROM medisunap WHERE mh_snauto = '{0}' AND mh_chart = '{1}' AND mh_aprvymd = '{2}' ",
                            MySqlHelper.EscapeString(If(snauto, "")),
                            MySqlHelper.EscapeString(If(chart, "")),
                            MySqlHelper.EscapeString(If(ymd, "")))

        Dim dt As DataTable = My_SELECT(myCon, sql, WSREC.DBDir)

        If dt.Rows.Count <> 0 Then
            Dim aprvno As String = CStr(dt.Rows(0)("mh_aprvno"))
            ' An unmapped acquirer code gives an empty name, so the result then ends with "/".
            Dim acquirecd As String = CStr(MediAcquireCD(CStr(dt.Rows(0)("mh_acquirecd"))))
            MediReadFormRs = aprvno + "/" + acquirecd
        Else
            MediReadFormRs = ""
        End If
    End Function

    ''' <summary>
    ''' Maps an acquirer code string to its display name by exact match; two-digit and four-digit
    ''' codes are distinct keys.
    ''' </summary>
    Private Function MediAcquireCD(ByVal AcquireCD As String)
        Select Case AcquireCD
            Case "01"
                MediAcquireCD = "비씨"
            Case "02"
                MediAcquireCD = "국민"
            Case "03"
                MediAcquireCD = "하나"
            Case "04"
                MediAcquireCD = "삼성"
            Case "05"
                MediAcquireCD = "신한"
            Case "08"
                MediAcquireCD = "현대"
            Case "09"
                MediAcquireCD = "롯데"
            Case "11"
                MediAcquireCD = "한미"
            Case "12"
                MediAcquireCD = "수협"
            Case "13"
                MediAcquireCD = "신세계"
            Case "14"
                MediAcquireCD = "우리"
            Case "15"
                MediAcquireCD = "NH"
            Case "16"
                MediAcquireCD = "제주"
            Case "17"
                MediAcquireCD = "광주"
            Case "18"
                MediAcquireCD = "전북"
            Case "24"
                MediAcquireCD = "하나SK"
            Case "25"
                MediAcquireCD = "해외"
            Case "26"
                MediAcquireCD = "씨티"

            Case "1113"
                MediAcquireCD = "지드림카드"
            Case "1115"
                MediAcquireCD = "지드림(제로페이)"
            Case "1180"
                MediAcquireCD = "해외 VISA"
            Case "1181"
                MediAcquireCD = "해외 MASTER"
            Case "1182"
                MediAcquireCD = "해외 JBC"

            Case "2209"
                MediAcquireCD = "신협"

            Case "3308"
                MediAcquireCD = "코나아이"
            Case "3310"
                MediAcquireCD = "알리페이"
            Case "3311"
                MediAcquireCD = "위쳇"
            Case "3312"
                MediAcquireCD = "제로페이"
            Case "3315"
                MediAcquireCD = "카카오페이"
            Case "3316"
                MediAcquireCD = "카카오(알리페이)"

            Case "4427"
                MediAcquireCD = "푸르미카드"
            Case "4430"
                MediAcquireCD = "꿈자람카드"
            Case "4431"
                MediAcquireCD = "국가바우처"

            Case "4459"
                MediAcquireCD = "유카드코리아"

            Case "9611"
                MediAcquireCD = "BC 은련"

            Case "1183" ' 해외다이너스
                MediAcquireCD = "해외다이너스"

            Case "1184" ' MIR카드 러시아
                MediAcquireCD = "MIR카드 러시아"
            ' Any code not listed, including an empty one, yields an empty string.
            Case Else
                MediAcquireCD = ""
        End Select
    End Function

End Module
