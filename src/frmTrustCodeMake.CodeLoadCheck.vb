' Maps records from several source tables into one codeStructure record, and also builds, checks
' and saves a new code entered on the form. sugaLoad, yakgaLoad and jaeryoLoad each copy one
' looked-up row into codeStructure and tag it with DrugType "1", "3" or "8". Those are the same
' three values cdRecordSetting accepts for a new entry. Saving runs btnSave_Click, then
' cdRecordSetting, then yaksugaSave. cdRecordSetting signals every rejection by returning a record
' whose ysCode is blank. Queries here embed values in SQL text after passing them through
' SqlValue, and read through My_SELECT on the shared myCon connection.
Imports pelnodexModCommon.modCommon
Imports pelnodexModCommon.clsStructure
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports DevExpressLib.ComboBoxEditL.Extensions
Imports MySql.Data.MySqlClient

Partial Public Class frmTrustCodeMake
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Escapes a value for use inside a single-quoted MySQL literal; a Nothing value becomes an
    ''' empty literal, so the query then matches on ''.
    ''' </summary>
    Private Shared Function SqlValue(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(value)
    End Function

    ''' <summary>
    ''' Returns Nothing when sugaLoadOne gives back a blank Code, so callers must test the result
    ''' before use.
    ''' </summary>
    Private Function sugaLoad(ByVal yCode As String, ByVal Ymd As String) As codeStructure
        sugaLoad = Nothing
        Dim Rtn = New codeStructure
        Dim aRtn = sugaLoadOne(yCode, Ymd)

        If Trim(aRtn.Code) = "" Then Return Nothing
        With Rtn
            .Initialize()
            .ysCode = Trim(aRtn.Code)
            .Ymd = Trim(aRtn.Ymd)
            .yCode = Trim(aRtn.Code)
            ' The Sanmyung suffix is added only when it is non-blank, and it is inserted
            ' untrimmed; for example korMyung "A " with Sanmyung "B" gives "A(B)".
            .korMyung = Trim(aRtn.korMyung) & If(Trim(aRtn.Sanmyung) <> "", "(" & aRtn.Sanmyung & ")", "")
            .engMyung = Trim(aRtn.engMyung)
            .DrugType = "1"
            .hCode = Trim(aRtn.hCode)
            .mCode = Trim(aRtn.mCode)
            .buCode = ""
            .Gasan = Trim(aRtn.Gasan)
            .Susul = Trim(aRtn.Susul)
            ' Susul "9" overrides the hCode and mCode just copied from the row, forcing them to
            ' "08" and "21".
            If Trim(.Susul) = "9" Then
                .hCode = "08"
                .mCode = "21"
            End If
            .Category = Trim(aRtn.Gu)
            .Multiple = Trim(aRtn.Multiple)
            .Yewe = ""
            .Sungbun = ""
            ' A nonzero Jumsu always wins. Otherwise setup flag kSetup10 picks the price, compared
            ' case-insensitively. For example, Jumsu 0 with kSetup10 "m" takes aRtn.Danga, and any
            ' other setting takes lDanga.
            .Danga = If(aRtn.Jumsu <> 0, aRtn.Jumsu, If(UCase(WKSREC(Saup).kSetup10) = "M", aRtn.Danga, aRtn.lDanga))
            ' notJumsu is "0" exactly when Danga came from Jumsu, and "1" when it fell back to a
            ' price.
            .notJumsu = If(aRtn.Jumsu <> 0, "0", "1")
            .Tejang = 0
            .Gonghyu = aRtn.Gonghyu
            .Simya = aRtn.Simya
            .InternalFlag = aRtn.Nai
            .Noin = aRtn.Noin
            .Xray = aRtn.Xray
            .Ilban = aRtn.Ilban
            .Hyungbu = aRtn.Hyungbu
            .Quality = aRtn.Quality
            .Sunghyung = aRtn.Sunghyung
            .ER = aRtn.ER
            .Neuro = aRtn.Neuro
            .lDrg = aRtn.lDrg
            .wDrg = aRtn.wDrg
            .Drg = aRtn.Drg
            .Np = aRtn.Np
            .jaboNot = aRtn.jaboNot
            .gIndex = aRtn.gIndex
            .spCode = aRtn.spCode
            Return Rtn
        End With
    End Function

    ''' <summary>
    ''' Looks up the yakga row for one code and date and converts the first matching row with
    ''' yaReadFromDr. When nothing matches, the result is Nothing.
    ''' </summary>
    Private Function yakgaLoadOne(ByVal yCode As String, ByVal Ymd As String) As yakgaStructure
        yakgaLoadOne = Nothing
        Dim mySql = String.Format(" SELECT * FROM yakga
                 WHERE ya_code = '{0}'
                 AND ya_ymd = '{1}' ", SqlValue(yCode), SqlValue(Ymd))
        Dim dt = My_SELECT(myCon, mySql, WSREC.DBDir)

        If dt.Rows.Count < 1 Then
            yakgaLoadOne = Nothing
        Else
            yakgaLoadOne = yaReadFromDr(dt.Rows(0))
        End If

        dt.Dispose()
        dt = Nothing
    End Function

    ''' <summary>
    ''' Returns a four-character string whose first two characters become hCode and whose last two
    ''' become mCode in yakgaLoad. It can also set buCode.
    ''' </summary>
    Private Function yakgaHMCodeSeek(ByVal Bunryu As String, ByVal Toyeo As String, ByRef buCode As String) As String
        yakgaHMCodeSeek = Nothing

        Select Case Trim(Bunryu)
            ' Bunryu 721 or 729 returns "1010" before Toyeo is looked at, and leaves buCode
            ' untouched.
            Case "721", "729"
                yakgaHMCodeSeek = "1010"
                Exit Function
            Case Else
        End Select

        ' Maps the route of administration (oral, external, injection) to a code pair. For
        ' example, "주사" gives "0410", which yakgaLoad splits into hCode "04" and mCode "10", with
        ' buCode "02".
        Select Case Trim(Toyeo)
            Case "내복"
                yakgaHMCodeSeek = "0310"
                buCode = "01"
            Case "외용"
                yakgaHMCodeSeek = "0320"
                buCode = "01"
            Case "주사"
                yakgaHMCodeSeek = "0410"
                buCode = "02"
            ' Any other route yields "", so yakgaLoad ends up with blank hCode and mCode.
            Case Else
                yakgaHMCodeSeek = ""
        End Select
    End Function

    Private Function yakgaLoad(ByVal yCode As String, ByVal Ymd As String) As codeStructure
        yakgaLoad = Nothing
        Dim Rtn = New codeStructure
        Dim ctStr As String
        Dim aRtn = yakgaLoadOne(yCode, Ymd)

        ' A blank code means no usable row, so the function returns Nothing.
        If Trim(aRtn.Code) = "" Then Exit Function

        With Rtn
            .Initialize()
            .ysCode = Trim(aRtn.Code)
            .Ymd = Trim(aRtn.Ymd)
            .yCode = Trim(aRtn.Code)
            .korMyung = Trim(aRtn.Myung)
            .engMyung = ""
            .DrugType = "3"
            ' buCode is filled through the ByRef argument, so it must be set before hCode and
            ' mCode are split from ctStr.
            ctStr = yakgaHMCodeSeek(aRtn.Bunryu, aRtn.Toyeo, .buCode)
            .hCode = Strings.Left(ctStr, 2)
            .mCode = Mid(ctStr, 3, 2)
            .Gasan = "1"
            .Susul = ""
            .Category = Trim(aRtn.Gu)
            .Multiple = Trim(aRtn.Multiple)
            .Yewe = Trim(aRtn.Yewe1)
            .Sungbun = ""
            .Danga = aRtn.Danga
            .notJumsu = "0"
            .Tejang = aRtn.Tejang
            Return Rtn
        End With
    End Function

    ''' <summary>
    ''' Same lookup pattern as yakgaLoadOne, against the jaeryo table, using jaReadFromDr.
    ''' </summary>
    Private Function jaeryoLoadOne(ByVal yCode As String, ByVal Ymd As String) As jaeryoStructure
        jaeryoLoadOne = Nothing
        Dim mySql = String.Format(" SELECT * FROM jaeryo
                 WHERE ij_code = '{0}'
                 AND ij_ymd = '{1}' ", SqlValue(yCode), SqlValue(Ymd))
        Dim dt = My_SELECT(myCon, mySql, WSREC.DBDir)

        If dt.Rows.Count < 1 Then
            jaeryoLoadOne = Nothing
        Else
            jaeryoLoadOne = jaReadFromDr(dt.Rows(0))
        End If

        dt.Dispose()
        dt = Nothing
    End Function

    ''' <summary>
    ''' Maps a jaeryo row with DrugType "8". Category comes from the row's Gupyeo column, and hCode,
    ''' mCode and buCode are left blank.
    ''' </summary>
    Private Function jaeryoLoad(ByVal yCode As String, ByVal Ymd As String) As codeStructure
        jaeryoLoad = Nothing
        Dim Rtn = New codeStructure
        Dim aRtn = jaeryoLoadOne(yCode, Ymd)

        With Rtn
            .Initialize()
            .ysCode = Trim(aRtn.Code)
            .Ymd = Trim(aRtn.Ymd)
            .yCode = Trim(aRtn.Code)
            .korMyung = Trim(aRtn.Myung)
            .engMyung = ""
            .DrugType = "8"
            .hCode = ""
            .mCode = ""
            .buCode = ""
            .Gasan = "1"
            .Susul = ""
            .Category = Trim(aRtn.Gupyeo)
            .Multiple = Trim(aRtn.Multiple)
            .Yewe = ""
            .Sungbun = ""
            .Danga = aRtn.Danga
            .notJumsu = "0"
            .Tejang = 0
            Return Rtn
        End With
    End Function

    ''' <summary>
    ''' Refills cmbMCode with the entries belonging to the chosen hCode; a blank selection leaves
    ''' the list as it was.
    ''' </summary>
    Private Sub cmbHCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHCode.SelectedIndexChanged
        Dim aRtn As New codeStructure
        Dim pCode As String = cmbHCode.GetValue

        If Trim(pCode) = "" Then Exit Sub
        ktComboSet(cmbMCode, pCode)
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Dispose runs after every close, so the form instance cannot be shown again afterwards.
    ''' </summary>
    Private Sub frmTrustCodeMake_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' True when at least one sk row carries this code. skCodeExist, mcCodeExist and ysCodeExist
    ''' share this single-column query pattern.
    ''' </summary>
    Private Function skCodeExist(ByVal ysCode As String) As Boolean
        skCodeExist = False

        Dim mysql As String
        Dim dt As DataTable

        mysql = String.Format(" SELECT sk_code FROM sk 
                 WHERE sk_code = '{0}' ", SqlValue(ysCode))
        dt = My_SELECT(myCon, mysql, WSREC.DBDir)
        If dt.Rows.Count < 1 Then Exit Function

        Return True
    End Function

    Private Function mcCodeExist(ByVal ysCode As String) As Boolean
        mcCodeExist = False

        Dim mysql As String
        Dim dt As DataTable

        mysql = String.Format(" SELECT mc_code FROM mc 
                 WHERE mc_code = '{0}' ", SqlValue(ysCode))
        dt = My_SELECT(myCon, mysql, WSREC.DBDir)
        If dt.Rows.Count < 1 Then Exit Function

        Return True
    End Function

    Private Function ysCodeExist(ByVal ysCode As String) As Boolean
        ysCodeExist = False

        Dim mysql As String
        Dim dt As DataTable

        mysql = String.Format(" SELECT ys_code FROM ys 
                 WHERE ys_code = '{0}' ", SqlValue(ysCode))
        dt = My_SELECT(myCon, mysql, WSREC.DBDir)
        If dt.Rows.Count < 1 Then Exit Function

        Return True
    End Function

    ''' <summary>
    ''' Checks sk, then mc, then ys, and stops at the first table that already holds the code. Only
    ''' that table's message is shown, and True means the code must not be reused.
    ''' </summary>
    Private Function codeExist(ByVal ysCode As String) As Boolean
        If skCodeExist(ysCode) = True Then
            MsgBox("해당코드는 상병코드로 이미 등록되어 있습니다.!!", MsgBoxStyle.Information, "가 나 다 정 보 (주)")
            Return True
        ElseIf mcCodeExist(ysCode) = True Then
            MsgBox("해당코드는 묶음코드로 이미 등록되어 있습니다.!!", MsgBoxStyle.Information, "가 나 다 정 보 (주)")
            Return True
        ElseIf ysCodeExist(ysCode) = True Then
            MsgBox("해당코드는 약수가코드로 이미 등록되어 있습니다.!!", MsgBoxStyle.Information, "가 나 다 정 보 (주)")
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Builds a new record from the form controls. Each failed check shows a message and returns
    ''' the record with ysCode blanked, which btnSave_Click reads as "do not save". Checks run in
    ''' order, so only the first problem is reported.
    ''' </summary>
    Private Function cdRecordSetting() As codeStructure
        cdRecordSetting = Nothing
        Dim Rtn = New codeStructure

        With Rtn
            .Initialize()

            ' NumFormat is applied before the blank test and the duplicate lookup, so both operate
            ' on the formatted code.
            .ysCode = NumFormat(Trim(txtYscode.Text))
            If Trim(.ysCode) = "" Then
                MsgBox("코드를 확인하세요.!!", MsgBoxStyle.Information, "가 나 다 정 보 (주)")
                Return Rtn
            End If
            If codeExist(.ysCode) = True Then
                .ysCode = ""
                Return Rtn
            End If
            .Ymd = Format(dtpYmd.Value, "yyyyMMdd")
            .yCode = Trim(txtYCode.Text)
            .korMyung = Trim(txtKorMyung.Text)
            .engMyung = Trim(txtEngMyung.Text)
            .DrugType = cmbYakgu.GetValue
            ' Only the three DrugType values produced by sugaLoad, yakgaLoad and jaeryoLoad are
            ' accepted.
            If Trim(.DrugType) <> "1" And Trim(.DrugType) <> "3" And Trim(.DrugType) <> "8" Then
                MsgBox("코드구분을 확인하세요.!!", MsgBoxStyle.Information, "가 나 다 정 보 (주)")
                .ysCode = ""
                Return Rtn
            End If
            .hCode = cmbHCode.GetValue
            ' Val parses the combo value, so "08" passes as 8, while a blank or non-numeric value
            ' parses as 0 and is rejected. mCode below follows the same rule with a range of 1 to
            ' 99.
            If Val(.hCode) < 1 Or Val(.hCode) > 15 Then
                MsgBox("항코드를 확인하세요.!!", MsgBoxStyle.Information, "가 나 다 정 보 (주)")
                .ysCode = ""
                Return Rtn
            End If
            .mCode = cmbMCode.GetValue
            If Val(.mCode) < 1 Or Val(.mCode) > 99 Then
                MsgBox("목코드를 확인하세요.!!", MsgBoxStyle.Information, "가 나 다 정 보 (주)")
                .ysCode = ""
                Return Rtn
            End If
            .buCode = cmbBuCode.GetValue
            .Gasan = cmbGasan.GetValue
            If Trim(.Gasan) <> "1" And Trim(.Gasan) <> "2" Then
                MsgBox("가산구분을 확인하세요.!!", MsgBoxStyle.Information, "가 나 다 정 보 (주)")
                .ysCode = ""
                Return Rtn
            End If
            .Category = cmbGu.GetValue
            ' A blank category defaults to "0", which is on the allowed list. The list check
            ' upper-cases the value, but the stored value keeps its original case.
            If Trim(.Category) = "" Then
                .Category = "0"
            End If
            Select Case UCase(.Category)
                Case "0", "1", "3", "4", "5", "6", "8", "9", "A", "B", "D", "E"

                Case Else
                    MsgBox("급여구분을 확인하세요.!!", MsgBoxStyle.Information, "가 나 다 정 보 (주)")
                    .ysCode = ""
                    Return Rtn
            End Select
            .Multiple = If(chkMultiple.Checked = True, "1", "0")
            .Yewe = Trim(txtYewe.Text)
            .Sungbun = Trim(txtSungbun.Text)
            ' Val reads the leading number and gives 0 for text it cannot parse, so a bad entry
            ' saves as 0 rather than failing.
            .Danga = Val(txtDanga.Text)
            .notJumsu = If(chkNotJumsu.Checked = True, "1", "0")
            .Tejang = Val(txtTejang.Text)
            .Gonghyu = If(chkGonghyu.Checked = True, "1", "0")
            .Simya = If(chkSimya.Checked = True, "1", "0")
            .InternalFlag = If(chkNai.Checked = True, "1", "0")
            .Noin = If(chkNoin.Checked = True, "1", "0")
            .Xray = If(chkXray.Checked = True, "1", "0")
            .Ilban = If(chkIlban.Checked = True, "1", "0")
            .Hyungbu = If(chkHyungbu.Checked = True, "1", "0")
            .Quality = If(chkQuality.Checked = True, "1", "0")
            .Sunghyung = If(chkSunghyung.Checked = True, "1", "0")
            .ER = If(chkER.Checked = True, "1", "0")
            .Neuro = If(chkNeuro.Checked = True, "1", "0")
            .lDrg = If(chkLDRG.Checked = True, "1", "0")
            .wDrg = If(chkWDRG.Checked = True, "1", "0")
            .Drg = If(chkDRG.Checked = True, "1", "0")
            .Np = If(chkNP.Checked = True, "1", "0")
            .jaboNot = If(chkJaboNot.Checked = True, "1", "0")
            .gIndex = If(chkGIndex.Checked = True, "1", "0")
            .spCode = Trim(txtSpCode.Text)
            ' Rate fields come from workstation settings, not from the form.
            Call baseAddGasanSeek(.RateI1, .RateI2, .RateJ1, .RateJ2)
            Return Rtn
        End With
    End Function

    ''' <summary>
    ''' Splits each of WSREC.IlbanPer and WSREC.JaboPer into two three-digit percentages after
    ''' removing commas. For example, "120,130" becomes "120130", giving I1 = 1.2 and I2 = 1.3. Any
    ''' part that is not numeric, including one missing because the string is short, stays at 1.0.
    ''' </summary>
    Sub baseAddGasanSeek(ByRef I1 As Single, ByRef I2 As Single, ByRef J1 As Single, ByRef J2 As Single)
        Dim aStr As String

        aStr = Replace(WSREC.IlbanPer, ",", "")
        I1 = 1.0
        If IsNumeric(Strings.Left(aStr, 3)) = True Then I1 = CSng(Strings.Left(aStr, 3)) / 100
        I2 = 1.0
        If IsNumeric(Mid(aStr, 4, 3)) = True Then I2 = CSng(Mid(aStr, 4, 3)) / 100

        aStr = Replace(WSREC.JaboPer, ",", "")
        J1 = 1.0
        If IsNumeric(Strings.Left(aStr, 3)) = True Then J1 = CSng(Strings.Left(aStr, 3)) / 100
        J2 = 1.0
        If IsNumeric(Mid(aStr, 4, 3)) = True Then J2 = CSng(Mid(aStr, 4, 3)) / 100
    End Sub

    ''' <summary>
    ''' When yaksugaSave returns False, the form stays open with its input intact. On success, the
    ''' saved code is left in sysCode before the form closes.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim rtn = New codeStructure

        rtn = cdRecordSetting()
        If Trim(rtn.ysCode) = "" Then Exit Sub
        If yaksugaSave(rtn) = False Then Exit Sub

        sysCode = rtn.ysCode
        Me.Close()
    End Sub
End Class
