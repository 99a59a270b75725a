' A modal dialog for editing one scheduled payment batch record: its due date, fee amounts and
' note. It writes only the changed values back to the snbatch table. OpenForms fills the controls
' from a record and keeps it in csnbR as the baseline, then blocks in ShowDialog. It reports
' through RtOnReset whether a save happened. btnSave_Click validates the edited values against
' csnbR, recomputes remaining balances and status flags, and builds an UPDATE whose column groups
' depend on which amounts changed.
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports MySql.Data.MySqlClient

Public Class frmPaymentBatchReset
    ''' <summary>
    ''' Becomes True only after the UPDATE has run. OpenForms hands it back to the caller once the
    ''' dialog closes, so Exit is reported as False.
    ''' </summary>
    Dim onReset As Boolean = False
    ''' <summary>
    ''' Holds the record as loaded. Save compares against it to detect changes, uses its base
    ''' amounts as caps, and starts the balance arithmetic from its rest values.
    ''' </summary>
    Dim csnbR As snbRecord
    Dim pUsrR As pelnodexVarSetup.clsVarSetup.userRecord
    Public Sub New(ByVal pUsrR As pelnodexVarSetup.clsVarSetup.userRecord)
        InitializeComponent()

        Me.pUsrR = pUsrR

        TxtCashEvent(0, 99999999999D, txtEngageKumak, txtAddKumak, txtCareKumak, txtDaiperKumak, txtEtcKumak)

    End Sub

    ''' <summary>
    ''' Blocks until the dialog closes. The caller learns through RtOnReset whether it should reload
    ''' the batch list.
    ''' </summary>
    Friend Sub OpenForms(ByVal snbR As snbRecord, ByRef RtOnReset As Boolean)
        txtChart.Text = snbR.Chart
        txtSuname.Text = snbR.Suname
        txtSex.Text = snbR.Sex & " / " & snbR.Age
        txtIbYmd.Text = Format(Val(snbR.Ibymd), "0000-00-00")
        txtBscode.Text = BscodeStr(snbR.bsCode)
        txtFymd.Text = Format(Val(snbR.Fymd), "0000-00-00")
        ' Lymd may be empty. It then stays blank instead of going through Val, which would give 0
        ' and display as "0000-00-00".
        txtLymd.Text = If(snbR.Lymd = "", "", Format(Val(snbR.Lymd), "0000-00-00"))
        dtpSnYmd.Value = Format(Val(snbR.Ymd), "0000-00-00")
        ' Only Kind "1" records show engage and add fees. For any other kind the group is disabled
        ' and those boxes keep no loaded values.
        Select Case Trim(snbR.Kind)
            Case "1"
                txtEngageKumak.Text = snbR.engageKumak
                txtAddKumak.Text = snbR.addKumak
            Case Else
                gbJinryo.Enabled = False
        End Select

        txtCareKumak.Text = snbR.careKumak
        txtDaiperKumak.Text = snbR.daiperKumak
        txtEtcKumak.Text = snbR.etcKumak

        txtChamgo.Text = snbR.Chamgo

        csnbR = snbR

        Me.ShowDialog()

        RtOnReset = onReset

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim snbR As snbRecord = csnbR

        With snbR
            .Ymd = Format(dtpSnYmd.Value, "yyyyMMdd")

            .engageKumak = tVal(txtEngageKumak.Text)
            .addKumak = tVal(txtAddKumak.Text)
            .careKumak = tVal(txtCareKumak.Text)
            .daiperKumak = tVal(txtDaiperKumak.Text)
            .etcKumak = tVal(txtEtcKumak.Text)

            .Chamgo = GetStr(Trim(txtChamgo.Text), 0)

            ' True when no editable field differs from the loaded record. In that case nothing is
            ' written and the dialog stays open.
            Dim cancel As Boolean = (Trim(csnbR.Ymd) = Trim(snbR.Ymd) And _
                                    csnbR.engageKumak = snbR.engageKumak And _
                                    csnbR.addKumak = snbR.addKumak And _
                                    csnbR.careKumak = snbR.careKumak And _
                                    csnbR.daiperKumak = snbR.daiperKumak And _
                                    csnbR.etcKumak = snbR.etcKumak And _
                                    Trim(csnbR.Chamgo) = Trim(snbR.Chamgo))

            If cancel Then
                Msg("변경된 사항이 없습니다.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            Else
                ' A positive exception amount is subtracted. For example, engage 100000 + add
                ' 20000 - exception 5000 gives snKumak 115000.
                If .exceptionKumak > 0 Then
                    .snKumak = .engageKumak + .addKumak - .exceptionKumak
                Else
                    .snKumak = .engageKumak + .addKumak
                End If
            End If

            ' Both values are yyyyMMdd strings, so the string comparison orders them by date. An
            ' empty Lymd never blocks the save.
            If Trim(.Ymd) < Trim(csnbR.Lymd) Then
                Msg("수납예정일자가 종료일자보다 작습니다.!!" + vbCrLf + " 수납예정일자를 확인하세요.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            ElseIf csnbR.baseEngageKumak < .engageKumak Then
                Msg("등록된 진료비 약정금액보다 더 큽니다..!!" + vbCrLf + " 진료비 약정금액을 확인하세요.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            ElseIf csnbR.baseCareKumak < .careKumak Then
                Msg("등록된 간병비 약정금액보다 더 큽니다..!!" + vbCrLf + " 간병비 약정금액을 확인하세요.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            ElseIf csnbR.baseDaiperKumak < .daiperKumak Then
                Msg("등록된 기저귀 약정금액보다 더 큽니다..!!" + vbCrLf + " 기저귀 약정금액을 확인하세요.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            ElseIf csnbR.baseEtcKumak < .etcKumak Then
                Msg("등록된 기타 약정금액보다 더 큽니다..!!" + vbCrLf + " 기타 약정금액을 확인하세요.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            Else
                Dim engagedChange As Boolean = False
                Dim careChange As Boolean = False

                ' Fee fields are written only for Kind "1" and only when the scheduled amount
                ' or an engage or add fee actually changed.
                If Trim(csnbR.Kind) = "1" And (csnbR.snKumak <> .snKumak Or csnbR.engageKumak <> .engageKumak Or csnbR.addKumak <> .addKumak) Then
                    ' The remaining balance shifts by the change in the scheduled amount. For
                    ' example, if sn drops from 120000 to 100000 with rest 50000, rest becomes
                    ' 50000 - 20000 = 30000.
                    .restKumak = csnbR.restKumak - (csnbR.snKumak - .snKumak)

                    ' Check becomes "2" once nothing remains. It moves from "2" back to 1 if a
                    ' balance reappears.
                    Select Case Trim(csnbR.Check)
                        Case "1"
                            If .restKumak = 0 Then .Check = "2"
                        Case "2"
                            If .restKumak <> 0 Then .Check = 1
                        Case Else
                            If .restKumak = 0 Then .Check = "2"
                    End Select

                    engagedChange = True
                End If

                If csnbR.careKumak <> .careKumak Then
                    ' Lowering a care fee reduces its remaining balance by the same amount. Daiper
                    ' and etc below follow the same rule.
                    .careRest = csnbR.careRest - (csnbR.careKumak - .careKumak)
                    careChange = True
                End If

                If csnbR.daiperKumak <> .daiperKumak Then
                    .daiperRest = .daiperRest - (csnbR.daiperKumak - .daiperKumak)
                    careChange = True
                End If

                If csnbR.etcKumak <> .etcKumak Then
                    .etcRest = .etcRest - (csnbR.etcKumak - .etcKumak)
                    careChange = True
                End If

                If careChange = True Then
                    ' The care status flag uses the combined remaining balance of care, daiper and
                    ' etc, with the same "1"/"2" rule as Check.
                    Dim sumRestKumak As Double = .careRest + .daiperRest + .etcRest

                    Select Case Trim(csnbR.careCheck)
                        Case "1"
                            If sumRestKumak = 0 Then .careCheck = "2"
                        Case "2"
                            If sumRestKumak <> 0 Then .careCheck = 1
                        Case Else
                            If sumRestKumak = 0 Then .careCheck = "2"
                    End Select

                    .careTotal = .careKumak + .daiperKumak + .etcKumak
                End If

                ' Every SET clause ends with a comma except snb_chamgo. So snb_chamgo must stay
                ' the last assignment, or the statement breaks. Numbers are concatenated unquoted,
                ' while text values are quoted.
                Dim sSql As String = " UPDATE snbatch SET "
                sSql = sSql & " snb_ymd = '" & .Ymd & "', "

                If engagedChange Then
                    sSql = sSql & " snb_check = '" & .Check & "', "
                    sSql = sSql & " snb_engagekumak = " & .engageKumak & ", "
                    sSql = sSql & " snb_addkumak = " & .addKumak & ", "
                    sSql = sSql & " snb_snkumak = " & .snKumak & ", "
                    sSql = sSql & " snb_restkumak = " & .restKumak & ", "
                End If

                If careChange Then
                    sSql = sSql & " snb_carecheck = '" & .careCheck & "', "
                    sSql = sSql & " snb_carekumak = " & .careKumak & ", "
                    sSql = sSql & " snb_daiperkumak = " & .daiperKumak & ", "
                    sSql = sSql & " snb_etckumak = " & .etcKumak & ", "
                    sSql = sSql & " snb_caretotal = " & .careTotal & ", "
                    sSql = sSql & " snb_carerest = " & .careRest & ", "
                    sSql = sSql & " snb_daiperrest = " & .daiperRest & ", "
                    sSql = sSql & " snb_etcrest = " & .etcRest & ", "
                End If

                ' Only the free-text note is escaped, since it is the one value typed by the user
                ' as text.
                sSql = sSql & " snb_chamgo = '" & MySqlHelper.EscapeString(.Chamgo) & "' "
                sSql = sSql & " WHERE snb_auto = " & .Auto & " "

                My_EXECUTE(myCon, sSql, WSREC.DBDir)

                ' Records the update for this row under the current user's ID, using the same
                ' snb_auto filter as the UPDATE.
                CsLog.Save(WSREC.DBDir, "snbatch", SaveLogKind.Update, pUsrR.ID, String.Format("AND snb_auto = {0}", .Auto))

                onReset = True

                Me.Close()
            End If
        End With

    End Sub

    Private Sub frmPaymentBatchReset_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When setup option 251 is "Y", panel pnl3 is hidden.
        If UCase(WSREC.Setup251) = "Y" Then pnl3.Visible = False
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub frmPaymentBatchReset_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Disposing after close is fine for OpenForms, which only reads the onReset field after
        ' ShowDialog returns.
        Me.Dispose()
    End Sub
End Class
