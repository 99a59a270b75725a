' Dialog that loads two 입원수납 flags into check boxes and writes them back only when Save is
' clicked.
Imports DevExpress.XtraEditors
Imports pelnodexModCommon.BaseListData

Public Class frmPaymentBatchSetting

    Private Sub frmPaymentBatchSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chk선납자동체크X.Checked = 입원수납.선납금자동체크X
        chkZero.Checked = 입원수납.본인부담0저장
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        입원수납.선납금자동체크X = chk선납자동체크X.Checked
        입원수납.본인부담0저장 = chkZero.Checked
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without writing the flags, so any check box changes are discarded.
    ''' </summary>
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
