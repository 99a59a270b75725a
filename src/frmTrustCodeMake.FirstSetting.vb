' Prepares the trust-code registration form. firstSetting checks the code against the fee, drug
' and material lookups and needs at least one hit plus the user's Yes. Only then does it fill the
' category, major-class, department, lab and type combos, and finally call codeLoad. hCodeComboSet
' builds its combo items from the kt table.
Imports DevExpressLib.ComboBoxEditL.Extensions
Imports DevExpress.XtraEditors
Imports pelnodexModCommon.modCommon

Partial Public Class frmTrustCodeMake
    Inherits DevComponents.DotNetBar.OfficeForm

#Region " 생성된 코드 "

    Public WithEvents sprSuga As FarPoint.Win.Spread.FpSpread
    Public WithEvents sprJaeryo As FarPoint.Win.Spread.FpSpread
    Public WithEvents sprYakga As FarPoint.Win.Spread.FpSpread

#End Region

    ''' <summary>
    ''' Returns False, with no combo filled and no codeLoad call, unless at least one lookup returns
    ''' True and the user confirms.
    ''' </summary>
    Public Function firstSetting() As Boolean
        Dim bCheck As Boolean = False

        Dim sCode As String = ""
        Dim sName As String = ""

        '수가
        If sugaList(sCode, sName) Then
            bCheck = True
        End If
        '약가
        If yakgaList(sCode, sName) Then
            bCheck = True
        End If
        '재료대
        If jaeryoList(sCode, sName) Then
            bCheck = True
        End If

        If bCheck = False Then Return False

        ' The prompt says the code exists in the review agency's fee, drug or material codes and
        ' asks whether to register it.
        If MsgBox("해당코드는 심평원 수가(약가, 재료대)에 코드가 존재합니다.!!" & vbCrLf &
                  "코드를 등록하시겠습니까?", MsgBoxStyle.YesNo, "예 시 회 사 (주)") = MsgBoxResult.No Then Return False

        '약구분
        Call yakguComboSet()
        '대분류설정
        Call hCodeComboSet()
        '부서
        Call ktComboSet(cmbBuCode, "18")
        '검사실
        Call gasanComboSet()

        '구분 
        Call guComboSet()

        ' Runs only after every combo is populated and receives whatever sCode and sName hold
        ' after the three lookups.
        Call codeLoad(syCode, sCode, sName)

        Return True

    End Function

    '약구분
    Private Sub yakguComboSet()

        With cmbYakgu
            .Properties.Items.Clear()
            ' The keys 1, 3 and 8 label the same three categories that firstSetting checks.
            .AddItem("1", "1 수가")
            .AddItem("3", "3 약가")
            .AddItem("8", "8 재료대")
        End With

    End Sub

    '대분류
    Private Sub hCodeComboSet()

        With cmbHCode
            .Properties.Items.Clear()
        End With

        Dim strSQL As String
        ' kt_code is compared as text. '1200' passes and yields hcode '12', '1210' fails the MID
        ' test, and '1600' fails the upper bound.
        strSQL = " SELECT LEFT(kt_code, 2) AS hcode, kt_myung AS hcodename FROM kt 
                 WHERE kt_code < '1600' 
                 AND MID(kt_code, 3, 2) = '00'
                 ORDER BY kt_code ASC"

        Dim dt As DataTable = My_SELECT(myCon, strSQL, WSREC.DBDir)

        Dim sHCode As String = ""
        Dim sHCodename As String = ""

        For Each dr As DataRow In dt.Rows
            sHCode = Trim(dr("hcode") & "")
            sHCodename = Trim(dr("hcodename") & "")

            With cmbHCode
                .AddItem(sHCode, sHCode & " " & sHCodename)
            End With
        Next

        dt.Dispose()
        dt = Nothing

    End Sub

End Class
