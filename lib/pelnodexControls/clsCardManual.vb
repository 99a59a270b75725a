Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexVarSetup.clsVarSetup

Namespace pelnodexControls
    ''' <summary>
    ''' Manual card approval (수기승인): the approval made on a separate terminal is typed in, and the
    ''' card record takes it as if the terminal link had returned it.
    ''' </summary>
    Public Class clsCardManual

        ''' <summary>Asks for the slip's card, approval number and date; False when cancelled.</summary>
        Public Shared Function cardManualInput(ByRef cardR As cardRecord, user As userRecord) As Boolean
            ' Each label's index matches its text box: boxes(4), the approval number, and
            ' boxes(5), the approval date-time, are checked by the OK handler and copied back into
            ' cardR below.
            Dim names() As String = {"카드사", "카드번호", "유효기간(MMYY)", "할부개월", "승인번호", "승인일시"}
            ' Boxes start from the card record. A blank Halbu shows as "00", the approval number
            ' starts empty, and the date starts as now in the same 14-digit format the OK handler
            ' checks.
            Dim values() As String = {cardR.cardNm, cardR.cardNO, cardR.endTerm, If(Trim(cardR.Halbu & "") = "", "00", cardR.Halbu), "", Format(Now, "yyyyMMddHHmmss")}
            Dim boxes(names.Length - 1) As TextBox
            ' Height is 60 plus 30 per field, so six fields give 240. The buttons sit 32 above the
            ' bottom edge, at 208.
            Using frm As New Form With {.Text = "카드 수기승인 입력", .FormBorderStyle = FormBorderStyle.FixedDialog, .StartPosition = FormStartPosition.CenterScreen,
                                        .MinimizeBox = False, .MaximizeBox = False, .ClientSize = New Size(330, 60 + names.Length * 30)}
                frm.Controls.Add(New Label With {.Text = "승인금액 : " & Format(cardR.Amount, "#,##0") & " 원", .Location = New Point(12, 10), .AutoSize = True})
                For i As Integer = 0 To names.Length - 1
                    frm.Controls.Add(New Label With {.Text = names(i), .Location = New Point(12, 38 + i * 30), .AutoSize = True})
                    boxes(i) = New TextBox With {.Text = values(i), .Location = New Point(145, 35 + i * 30), .Width = 170}
                    frm.Controls.Add(boxes(i))
                Next
                Dim ok As New Button With {.Text = "확인", .Location = New Point(160, frm.ClientSize.Height - 32)}
                Dim cancel As New Button With {.Text = "취소", .Location = New Point(240, frm.ClientSize.Height - 32), .DialogResult = DialogResult.Cancel}
                ' OK has no DialogResult of its own. Invalid input therefore exits the handler and
                ' keeps the dialog open, and only setting frm.DialogResult to OK closes it.
                AddHandler ok.Click, Sub()
                                         If Trim(boxes(4).Text) = "" Then MsgBox("승인번호를 입력하세요.", MsgBoxStyle.Information) : boxes(4).Focus() : Exit Sub
                                         ' The value must match yyyyMMddHHmmss exactly and form a
                                         ' real date. For example, 20240230120000 is refused
                                         ' because February has no 30th day.
                                         If Not Date.TryParseExact(Trim(boxes(5).Text), "yyyyMMddHHmmss", Nothing, Globalization.DateTimeStyles.None, Nothing) Then
                                             MsgBox("승인일시를 yyyyMMddHHmmss 형식으로 입력하세요.", MsgBoxStyle.Information) : boxes(5).Focus() : Exit Sub
                                         End If
                                         frm.DialogResult = DialogResult.OK
                                     End Sub
                frm.Controls.AddRange({ok, cancel})
                frm.AcceptButton = ok : frm.CancelButton = cancel
                ' Cancel, Escape or closing the window returns False and leaves cardR as it was.
                If frm.ShowDialog() <> DialogResult.OK Then Return False
            End Using
            With cardR
                .cardNm = Trim(boxes(0).Text) : .cardNO = Trim(boxes(1).Text) : .endTerm = Trim(boxes(2).Text)
                .Halbu = Trim(boxes(3).Text) : .AuthNum = Trim(boxes(4).Text) : .AuthDate = Trim(boxes(5).Text)
                ' Sugi "1" marks the approval as typed in, and the current user's ID is stored
                ' with it.
                .Sugi = "1" : .Username = user.ID
            End With
            Return True
        End Function
    End Class
End Namespace
