' Prepares the payment batch form in two stages: the constructor builds the controls, and the Load
' handler prepares the database and adjusts visibility. FormLoadChk is cleared before
' InitializeComponent and is set only at the end of Load, so code that reads it sees False until
' both stages have finished. The constructor keeps the passed user record in _currentUser, which
' later gates the closing checkbox.
Option Strict Off
Option Explicit On

Imports pelnodexModCommon.modCommon
Imports pelnodexControls.modCSControls
Imports pelnodexModComSpread.modComSpread
Imports FarPoint.Win.Spread
Imports pelnodexVarSetup.clsVarSetup
Imports Newtonsoft.Json
Imports priveVik.modPaymentBatchWork
Imports priveVik.modInitialRun
Imports priveVik.modMediHomeSend
Imports System.Data.OleDb
Imports System.ComponentModel.Design
Imports System.Reflection.Emit

Partial Public Class frmPaymentBatchWork
    Inherits DevComponents.DotNetBar.OfficeForm

    Public Sub New(UsrR As userRecord)
        MyBase.New
        FormLoadChk = False
        InitializeComponent()
        SpreadSetCursor(Me)
        _currentUser = UsrR
        ' Every amount textbox gets the same bounds, 0 and 999999999999, through TxtCashEvent. The
        ' loop below does the same for the three indexed boxes.
        TxtCashEvent(0, 999999999999D, txtCashKumak, txtCashYongKumak, txtCardKumak, txtDcKumak, txtSDcKumak, txtAdvanceMinusKumak, txtSupplyKumak, txtVAT, txtBankKumak, txtRestKumak, txtCareRest, txtAdvanceKumak, txtDepositKumak)
        For i As Integer = 0 To 2
            TxtCashEvent(0, 999999999999D, Me(i), txtDaiperKumak(i), txtEtcKumak(i))
        Next
        With cmbSunapgu
            .Items.Add("2 퇴원수납")
            .Items.Add("3 중간수납")
            .Items.Add("4 보증금")
            .Items.Add("7 선납금액")
        End With
        With cmbMagamgu
            .Items.Add("1 심야2")
            .Items.Add("2 정상")
            .Items.Add("3 심야1")
        End With
        With cmbSection
            .Items.Add("0 해당일자")
            .Items.Add("1 해당월")
            .Items.Add("2 퇴원환자미납")
            .Items.Add("3 전체")
            .Items.Add("4 입원환자리스트")
        End With
        sprList.Sheets(0).SheetName = "대기"
        ' The sheet is cloned before RowCount is cleared, so the second sheet starts with the same
        ' columns and headers as the first.
        Dim asprList As SheetView = sprList.Sheets(0).Clone
        asprList.SheetName = "완료"
        sprList.Sheets.Add(asprList)
        ' This covers only the two list sheets and the first sheet of sprBatch0. It gives each
        ' column its trimmed header text as its Tag.
        Dim arSprSheet As SheetView() = {sprList.Sheets(0), sprList.Sheets(1), sprBatch0.Sheets(0)}
        For Each aSpr As SheetView In arSprSheet
            With aSpr
                For i As Integer = 0 To .ColumnCount - 1
                    .Columns(i).Tag = Trim(.ColumnHeader.Cells(0, i).Value)
                Next
            End With
        Next
        tabBatch.SelectedTabIndex = 0
        tabBatchSpr.SelectedTabIndex = 0
        sprList.Sheets(0).RowCount = 0
        sprBatch0.Sheets(0).RowCount = 0
        sprBatch1.Sheets(0).RowCount = 0

        dtiYmd.Value = Date.Now
        SettlementDateInput.Value = Date.Now
        dtiBankDate.Value = Date.Now

        ' chkEnd appears only when the closing feature is in use, and only users whose Part is "9"
        ' can change it.
        If BaseListR.수납마감.사용 = True Then
            chkEnd.Visible = True
            If _currentUser.Part = "9" Then chkEnd.Enabled = True
        End If
        ' 실손보험청구 리스트

        If BaseListR.실손보험청구.CIcorpName <> "" And
                WSREC.Setup199 = "Y" And
                BaseListR.실손보험청구.CIUse = "1" Then
            ' All three conditions must hold: a non-empty corporation name, Setup199 equal to "Y",
            ' and CIUse equal to "1".
            btnMediHomeList.Visible = True
        Else
            btnMediHomeList.Visible = False
        End If

        CheckCare()

    End Sub
    Private Sub frmPaymentBatchWork_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()

    End Sub
    Private Sub frmPaymentBatchWork_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The first six tables go to WSREC.DBDir, and the three log tables go to "cs2002log".
        TableCreate(myCon, "", WSREC.DBDir, "snbaseinfo")
        TableCreate(myCon, "", WSREC.DBDir, "snbatch")
        TableCreate(myCon, "", WSREC.DBDir, "snbatchlist")
        TableCreate(myCon, "", WSREC.DBDir, "snbatchmoney")
        TableCreate(myCon, "", WSREC.DBDir, "stbatch")
        TableCreate(myCon, "", WSREC.DBDir, "slbatch")
        TableCreate(myCon, "", "cs2002log", "snbatchlog")
        TableCreate(myCon, "", "cs2002log", "snbatchlistlog")
        TableCreate(myCon, "", "cs2002log", "snbatchmoneylog")

        ' UCase makes the check case-insensitive, so "y" also hides every care-related tab, button
        ' and field.
        If UCase(WSREC.Setup251) = "Y" Then
            stabiCare.Visible = False
            stabiSprCare.Visible = False
            btnBatchCareList.Visible = False
            lblCareRest.Visible = False
            txtCareRest.Visible = False
        End If
        FormLoadChk = True

    End Sub
End Class
