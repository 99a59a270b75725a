' Scans receipt records in per-year tables over a chosen date range, rewrites amounts that the
' checks find missing or mismatched, and lists each rewritten row in a spreadsheet grid. The Start
' button splits the range into calendar years and, for each year, runs one of two checks chosen by
' the option buttons. sunapListCheck always fills sheet 0 and sunapErrorListCheck always fills
' sheet 1. The option handler keeps the active sheet matched to the selected mode, and that active
' sheet is the one the Start button clears. In both checks a row is written to the grid first, and
' then its sn table row is updated by sn_auto.
Imports FarPoint.Win.Spread

Public Class frmSunapConversion

    ''' <summary>
    ''' Holds seven amounts. sunapErrorRecord keeps two of these, one filled from sn_ columns and
    ''' one from st_ columns, and sunapErrorListCheck compares them.
    ''' </summary>
    Private Structure kumakRecord

        Dim sChong As Double
        Dim chongKumak As Double       '총 진료비
        Dim chungKumak As Double       '청구액
        Dim boninKumak As Double       '본인부담액
        Dim allKumak As Double         '본인부담100%금액
        Dim bigupKumak As Double       '비급여금액
        Dim Chong As Double

        ''' <summary>
        ''' Zeroes every amount so a reused record carries nothing over from an earlier row.
        ''' </summary>
        Sub Initialize()

            sChong = 0
            chongKumak = 0
            chungKumak = 0
            boninKumak = 0
            allKumak = 0
            bigupKumak = 0
            Chong = 0

        End Sub


    End Structure

    ''' <summary>
    ''' One joined sn/st row. snkR holds the values now stored in the sn table, and stkR holds the
    ''' st values that replace them when the two disagree.
    ''' </summary>
    Private Structure sunapErrorRecord


        Dim Auto As Double
        Dim Ymd As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Suname As String
        Dim Fymd As String
        Dim Lymd As String
        Dim snkR As kumakRecord
        Dim stkR As kumakRecord
        ''' <summary>
        ''' Sets the strings to empty rather than leaving them Nothing, then resets both amount
        ''' records.
        ''' </summary>
        Sub Initialize()
            Auto = 0
            Ymd = ""
            Chart = ""
            Yuhyung = ""
            Suname = ""
            Fymd = ""
            Lymd = ""
            snkR.Initialize()
            stkR.Initialize()
        End Sub

    End Structure
    ''' <summary>
    ''' Sets both date pickers to today, so the default range covers a single day. It always returns
    ''' True.
    ''' </summary>
    Public Function firstSetting() As Boolean

        Call pelnodexModComSpread.modComSpread.SpreadSetCursor(Me)
        Me.dtpSymd.Value = Format(Now(), "yyyy-MM-dd")
        Me.dtpEymd.Value = Format(Now(), "yyyy-MM-dd")

        Return True

    End Function

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Disposes the form once it is closed, so it cannot be shown again afterward.
    ''' </summary>
    Private Sub frmSunapConversion_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        Me.Dispose()
    End Sub

    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        Dim curYmd As String = Format(dtpSymd.Value, "yyyyMMdd")
        Dim endYmd As String = Format(dtpEymd.Value, "yyyyMMdd")
        Dim SheetNo As Integer
        SheetNo = sprList.ActiveSheetIndex
        If Trim(curYmd) > Trim(endYmd) Then
            MsgBox("시작일자가 종료일자 보다 큽니다.!!", MsgBoxStyle.Information, "예 시 회 사")
            Exit Sub
        End If

        Dim curYear As String = ""
        Dim stYmd As String = ""
        Dim edYmd As String = ""

        ' Clears only the active sheet. The option handler sets this to the sheet the selected
        ' mode writes to, so each run starts from an empty list.
        With Me.sprList.Sheets(SheetNo)
            If .RowCount > 0 Then
                .RemoveRows(0, .RowCount)       '조회할 데이터를 지우고
            End If
            .RowCount = 0
        End With

        curYear = Strings.Left(curYmd, 4)
        ' Four-digit year strings compare the same way as numbers. For 20231115 to 20250210 the
        ' passes are 20231115–20231231, 20240101–20241231 and 20250101–20250210. A range inside
        ' one year makes a single pass with both bounds kept.
        While (Trim(curYear)) <= (Strings.Left(endYmd, 4))

            If Trim(curYear) = Strings.Left(curYmd, 4) Then
                stYmd = curYmd
                edYmd = If(Trim(curYear) = Strings.Left(endYmd, 4), endYmd, curYear & "1231")
            Else
                If Trim(curYear) = (Strings.Left(endYmd, 4)) Then
                    stYmd = Trim(curYear) & "0101"
                    edYmd = endYmd
                Else
                    stYmd = Trim(curYear) & "0101"
                    edYmd = curYear & "1231"
                End If
            End If
            ' optSunap selects the amount comparison on sheet 1. Otherwise the excluded-amount
            ' check fills sheet 0.
            If optSunap.Checked Then
                sunapErrorListCheck(curYear, stYmd, edYmd)
            Else
                sunapListCheck(curYear, stYmd, edYmd)
            End If

            ' The "0000" format keeps the year at four digits, so the string comparison in the
            ' loop condition stays valid.
            curYear = Format(Val(curYear) + 1, "0000")
        End While


    End Sub

    ''' <summary>
    ''' Handles one year. It joins sn{year} to sl{year}, sums matching detail amounts for each
    ''' receipt, stores the sum in sn_kumak1 and lists the receipt. Rows from each year are appended
    ''' below earlier years' rows.
    ''' </summary>
    Private Function sunapListCheck(Ym As String, Symd As String, Eymd As String) As Boolean

        'Sunap 테이블에서 소득공제제외항목 검색

        Dim strSql As String = ""
        Dim strTable As String = ""
        Dim Tablers As DataTable
        Dim LastRow As Integer = -1
        Dim rowCount As Integer = 0
        Dim processRow As Integer = 0
        Dim d_Auto As Double = 0
        Dim d_notPayKumak As Double = 0
        Dim strUpdateSql As String = ""
        Dim sheet As SheetView = Me.sprList.Sheets(0)
        ' Looks up a column by its string key, so the cell writes below do not depend on column
        ' order.
        Dim ColIndex As TagConverter(Of String, Integer) = Function(Tagstr As String) sheet.Columns(Tagstr).Index

        strTable = "sn" & Strings.Left(Ym, 4)
        With sheet
            ' GROUP BY sn_auto makes notpaykumak the sum of sl_kumak over each receipt's
            ' qualifying detail rows. A detail row qualifies when its sl_gu is '1' or '2' and its
            ' code has ys_etc16 = '1' in ys or hys. The filter sn_kumak1 = 0 skips receipts that
            ' an earlier run already updated with a positive sum.
            strSql = " SELECT *, (sn_cash + sn_card + sn_cashyongkumak) AS snkumak, SUM(sl_kumak) AS notpaykumak FROM " & strTable & ", " & "sl" & Strings.Left(Ym, 4) & " "
            strSql = strSql & " WHERE sn_auto = sl_snauto "
            strSql = strSql & " AND sn_ymd >= '" & Symd & "' "
            strSql = strSql & " AND sn_ymd <= '" & Eymd & "' "
            strSql = strSql & " AND sn_sunapgu < '5' "
            strSql = strSql & " AND (( '1' = ( SELECT ys_etc16 FROM ys WHERE ys_code = sl_yscode  )) OR ( '1' = ( SELECT ys_etc16 FROM hys WHERE ys_code = sl_yscode  ))) "
            strSql = strSql & " AND sl_gu IN ( '1', '2' ) "
            strSql = strSql & " AND sn_kumak1 = 0 "
            strSql = strSql & " GROUP BY sn_auto "
            strSql = strSql & " ORDER BY sn_ymd ASC, sn_chart ASC, sn_weibgu ASC, sn_yuhyung ASC "
            Tablers = pelnodexModCommon.modCommon.My_SELECT(pelnodexModCommon.modCommon.myCon, strSql, pelnodexModCommon.modCommon.WSREC.DBDir)
            ' An empty year returns False. btnStart ignores the result and moves on to the next
            ' year.
            If Tablers.Rows.Count() < 1 Then
                Tablers.Dispose()
                Tablers = Nothing
                Return False
            End If

            rowCount = Tablers.Rows.Count
            LastRow = .RowCount - 1
            .RowCount = .RowCount + rowCount

            For Each tR As DataRow In Tablers.Rows
                ' Lets the form repaint and the progress bar move during a long loop.
                Application.DoEvents()
                processRow = processRow + 1
                d_Auto = tR("sn_auto")

                d_notPayKumak = tR("notpaykumak")

                ' Only a positive sum is listed and written. For zero, sn_kumak1 stays 0, so the
                ' receipt is checked again on the next run.
                If d_notPayKumak > 0 Then
                    LastRow = LastRow + 1
                    .Cells(LastRow, ColIndex("수납일자")).Value = Format(Val(Trim(tR("sn_ymd") & "")), "0000-00-00")
                    .Cells(LastRow, ColIndex("차트번호")).Value = Trim(tR("sn_chart") & "")
                    .Cells(LastRow, ColIndex("유형")).Value = Trim(tR("sn_yuhyung") & "")
                    .Cells(LastRow, ColIndex("수진자명")).Value = Trim(tR("sn_suname") & "")
                    .Cells(LastRow, ColIndex("진료실")).Value = Trim(tR("sn_jinchal") & "")
                    .Cells(LastRow, ColIndex("수납금액")).Value = Format(tR("snkumak"), "#,###")
                    .Cells(LastRow, ColIndex("제외금액")).Value = Format(d_notPayKumak, "#,###")
                    .Cells(LastRow, ColIndex("Auto")).Value = d_Auto
                    .Cells(LastRow, ColIndex("테이블명")).Value = strTable

                    ' Stores the summed amount against this receipt only, keyed by sn_auto.
                    strUpdateSql = " UPDATE " & strTable & " SET "
                    strUpdateSql = strUpdateSql & " sn_kumak1 = " & d_notPayKumak & " "
                    strUpdateSql = strUpdateSql & " WHERE sn_auto = " & d_Auto & " "
                    pelnodexModCommon.modCommon.My_EXECUTE(pelnodexModCommon.modCommon.myCon, strUpdateSql, pelnodexModCommon.modCommon.WSREC.DBDir)
                End If

                ' Progress restarts for each year because processRow is local. For example, 3 of 8
                ' rows gives 37.5.
                pbarStatus.Value = (processRow / rowCount) * 100
                pbarStatus.Text = pbarStatus.Value & " %"

            Next

            sheet.RowCount = sheet.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
        End With

        Return True

    End Function
    ''' <summary>
    ''' Copies one joined row into a record. After both amount sets are loaded, bigupKumak and
    ''' allKumak are added into the st chongKumak and boninKumak. For example, st_chongkumak 10000
    ''' with bigup 2000 and all 500 becomes 12500. The st fields must be loaded before this
    ''' adjustment runs.
    ''' </summary>
    Private Function seRecordSetting(dR As DataRow) As sunapErrorRecord

        Dim seR As New sunapErrorRecord
        seR.Initialize()
        seR.Auto = dR("sn_auto")
        seR.Ymd = Trim(dR("sn_ymd") & "")
        seR.Chart = Trim(dR("sn_chart") & "")
        seR.Yuhyung = Trim(dR("sn_yuhyung") & "")
        seR.Suname = Trim(dR("sn_suname") & "")
        seR.Fymd = Trim(dR("sn_fymd") & "")
        seR.Lymd = Trim(dR("sn_lymd") & "")

        seR.snkR.sChong = dR("sn_schong")
        seR.snkR.chongKumak = dR("sn_chongkumak")
        seR.snkR.chungKumak = dR("sn_chungkumak")
        seR.snkR.boninKumak = dR("sn_boninkumak")
        seR.snkR.allKumak = dR("sn_all100")
        seR.snkR.bigupKumak = dR("sn_bigupkumak")
        seR.snkR.Chong = dR("sn_chong")

        seR.stkR.sChong = dR("st_schong")
        seR.stkR.chongKumak = dR("st_chongkumak")
        seR.stkR.chungKumak = dR("st_chungkumak")
        seR.stkR.boninKumak = dR("st_boninkumak")
        seR.stkR.allKumak = dR("st_allkumak")
        seR.stkR.bigupKumak = dR("st_bigupkumak")
        seR.stkR.Chong = dR("st_allchongkumak")
        With seR
            .stkR.chongKumak += .stkR.bigupKumak + .stkR.allKumak
            .stkR.boninKumak += .stkR.bigupKumak + .stkR.allKumak
        End With
        Return seR

    End Function
    ''' <summary>
    ''' Handles one year. It joins sn{year} to st{year} for receipts with sn_weibgu '1' and copies
    ''' the adjusted st amounts into sn wherever they differ.
    ''' </summary>
    Private Function sunapErrorListCheck(Ym As String, Symd As String, Eymd As String) As Boolean

        Dim strSql As String = ""
        Dim strTable As String = ""
        Dim Tablers As DataTable
        Dim LastRow As Integer = -1
        Dim rowCount As Integer = 0
        Dim processRow As Integer = 0
        Dim seR As sunapErrorRecord
        Dim strUpdateSql As String = ""
        ' Always writes to sheet 1, whichever sheet is active.
        Dim sheet As SheetView = Me.sprList.Sheets(1)
        Dim ColIndex As TagConverter(Of String, Integer) = Function(Tagstr As String) sheet.Columns(Tagstr).Index

        strTable = "sn" & Strings.Left(Ym, 4)
        With sheet
            strSql = " SELECT sn_auto, sn_ymd, sn_chart, sn_yuhyung, sn_suname, sn_fymd, sn_lymd, sn_schong, sn_chongkumak, sn_chungkumak, sn_boninkumak, sn_all100, sn_bigupkumak, sn_chong, "
            strSql = strSql & "       st_schong, st_chongkumak, st_chungkumak, st_boninkumak, st_allkumak, st_bigupkumak, st_allchongkumak FROM " & strTable & ", " & "st" & Strings.Left(Ym, 4) & " "
            strSql = strSql & " WHERE sn_auto = st_snauto "
            strSql = strSql & " AND sn_weibgu = '1' "
            strSql = strSql & " And sn_ymd >= '" & Symd & "' "
            strSql = strSql & " AND sn_ymd <= '" & Eymd & "' "
            strSql = strSql & " AND sn_sunapgu < '5' "

            strSql = strSql & " ORDER BY sn_ymd ASC, sn_chart ASC "
            Tablers = pelnodexModCommon.modCommon.My_SELECT(pelnodexModCommon.modCommon.myCon, strSql, pelnodexModCommon.modCommon.WSREC.DBDir)

            If Tablers.Rows.Count() < 1 Then
                Tablers.Dispose()
                Tablers = Nothing
                Return False
            End If

            rowCount = Tablers.Rows.Count
            LastRow = .RowCount - 1
            .RowCount = .RowCount + rowCount

            For Each tR As DataRow In Tablers.Rows
                Application.DoEvents()
                processRow = processRow + 1
                seR = seRecordSetting(tR)

                ' A row is listed when either the total or the bonin amount differs from the
                ' adjusted st value. For example, sn 12500 against an adjusted 12500, with equal
                ' bonin amounts, is skipped.
                If Not (seR.snkR.chongKumak = seR.stkR.chongKumak And seR.snkR.boninKumak = seR.stkR.boninKumak) Then
                    LastRow = LastRow + 1

                    ' The sn values fill the plain columns and the st values fill the matching
                    ' columns whose names end in "2", so the two sets can be compared side by
                    ' side.
                    .Cells(LastRow, ColIndex("수납일자")).Value = Format(Val(seR.Ymd), "0000-00-00")
                    .Cells(LastRow, ColIndex("차트번호")).Value = seR.Chart
                    .Cells(LastRow, ColIndex("유형")).Value = seR.Yuhyung
                    .Cells(LastRow, ColIndex("수진자명")).Value = seR.Suname
                    .Cells(LastRow, ColIndex("시작일자")).Value = Format(Val(seR.Fymd), "0000-00-00")
                    .Cells(LastRow, ColIndex("종료일자")).Value = Format(Val(seR.Lymd), "0000-00-00")

                    .Cells(LastRow, ColIndex("수진자총액")).Value = Format(seR.snkR.sChong, "#,###")
                    .Cells(LastRow, ColIndex("총진료비")).Value = Format(seR.snkR.chongKumak, "#,###")
                    .Cells(LastRow, ColIndex("청구액")).Value = Format(seR.snkR.chungKumak, "#,###")
                    .Cells(LastRow, ColIndex("본인부담")).Value = Format(seR.snkR.boninKumak, "#,###")
                    .Cells(LastRow, ColIndex("본인부담100%")).Value = Format(seR.snkR.allKumak, "#,###")
                    .Cells(LastRow, ColIndex("비급여")).Value = Format(seR.snkR.bigupKumak, "#,###")
                    .Cells(LastRow, ColIndex("Auto")).Value = seR.Auto
                    .Cells(LastRow, ColIndex("수진자총액2")).Value = Format(seR.stkR.sChong, "#,###")
                    .Cells(LastRow, ColIndex("총진료비2")).Value = Format(seR.stkR.chongKumak, "#,###")
                    .Cells(LastRow, ColIndex("청구액2")).Value = Format(seR.stkR.chungKumak, "#,###")
                    .Cells(LastRow, ColIndex("본인부담2")).Value = Format(seR.stkR.boninKumak, "#,###")
                    .Cells(LastRow, ColIndex("본인부담100%2")).Value = Format(seR.stkR.allKumak, "#,###")
                    .Cells(LastRow, ColIndex("비급여2")).Value = Format(seR.stkR.bigupKumak, "#,###")

                    ' Overwrites six sn amounts with the adjusted st values, leaving sn_chong as
                    ' it is. Once updated, a later run finds these amounts equal and does not list
                    ' the row again, as long as st is unchanged.
                    strUpdateSql = " UPDATE " & strTable & " SET "
                    strUpdateSql = strUpdateSql & " sn_schong = " & seR.stkR.sChong & ", "
                    strUpdateSql = strUpdateSql & " sn_chongkumak = " & seR.stkR.chongKumak & ", "
                    strUpdateSql = strUpdateSql & " sn_chungkumak = " & seR.stkR.chungKumak & ", "
                    strUpdateSql = strUpdateSql & " sn_boninkumak = " & seR.stkR.boninKumak & ", "
                    strUpdateSql = strUpdateSql & " sn_all100 = " & seR.stkR.allKumak & ", "
                    strUpdateSql = strUpdateSql & " sn_bigupkumak = " & seR.stkR.bigupKumak & " "
                    strUpdateSql = strUpdateSql & " WHERE sn_auto = " & seR.Auto & " "
                    pelnodexModCommon.modCommon.My_EXECUTE(pelnodexModCommon.modCommon.myCon, strUpdateSql, pelnodexModCommon.modCommon.WSREC.DBDir)
                End If

                ' Shows this year's progress as a percentage of the rows returned.
                pbarStatus.Value = (processRow / rowCount) * 100
                pbarStatus.Text = pbarStatus.Value & " %"

            Next

            ' Drops the reserved rows that no mismatch filled.
            sheet.RowCount = sheet.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
        End With

        Return True

    End Function

    ''' <summary>
    ''' Both option buttons share this handler. optPay shows sheet 0, the excluded-amount list;
    ''' otherwise sheet 1 is shown. btnStart then clears that same sheet.
    ''' </summary>
    Private Sub optPay_CheckedChanged(sender As Object, e As EventArgs) Handles optPay.CheckedChanged, optSunap.CheckedChanged
        Dim Index As Integer
        Index = If(optPay.Checked, 0, 1)
        sprList.ActiveSheetIndex = Index

    End Sub
End Class
