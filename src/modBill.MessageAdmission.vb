' Sends the care messages for one bill record after rereading it. Records with no Auto value are
' skipped, and a blank main diagnosis code stops the process with a notice. For Gubun "1" a
' message-5 send comes first, then the record is saved and reread before message 3 goes out. Gubun
' "0" and "2" send only message 3, and any failed read or send returns False.
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexControls
Imports DevExpress.XtraEditors
Partial Module modBill

    ''' <summary>
    ''' careR is ByRef and is refilled by each read, so the caller gets the latest stored values.
    ''' </summary>
    Private Function Message4InAdmission(ByRef careR As message4InRecord, ByVal Yoyangkiho As String) As Boolean
        If Not Message4InRead(careR) Then Return False
        'CARE에 같은 수가가 있으면 그냥 넘어감
        Dim strToday As String = Format(Date.Now, "yyyyMMdd")
        Dim mProgram As String
        Dim Ilsu As Double


        ' Returns True here without checking skCode.
        If careR.Auto = 0 Then Return True      '보건소,기관 없으면 그냥 넘어감.

        If Trim(careR.skCode) = "" Then
            MsgBox("의료급여 환자는 주상병코드를 입력해야합니다.!!", vbInformation, "가 온 테 크 (주)")
            Return False
        End If

        mProgram = Trim(careR.Gubun)
        Select Case mProgram
            Case "1" '외래
                ' Nothing is sent only when both day counts and the trimmed code all match their
                ' adm counterparts. For example, Ilsu 3 with admIlsu 3, toyakIlsu 5 with
                ' admToyakIlsu 5, and the same skCode returns True.
                If careR.Ilsu = careR.admIlsu And careR.toyakIlsu = careR.admToyakIlsu Then
                    If Trim(careR.skCode) = Trim(careR.admskCode) Then Return True
                End If
                If Not clsCareObject.SendMessage5In(myCon, Trim(WSREC.Setup158), careR.Auto,
                       careR.Chymd, careR.admNumber, Yoyangkiho, careR.Jumin, careR.Suname,
                       Trim(WSREC.Setup159), Trim(WSREC.Setup160), Trim(WSREC.Setup62), Trim(WSREC.Setup63), Ilsu) Then Return False

                ' Saving and then rereading means message 3 is built from the stored record, not
                ' the values passed in.
                Call nMessage4InSave(careR)
                Call Message4InRead(careR)

                If Not clsCareObject.SendMessage3In(myCon, Trim(WSREC.Setup158), careR.Auto,
                   careR.Saup, careR.Weibgu, careR.Chart, careR.Yuhyung, careR.Ibymd, careR.Chymd, careR.Teymd, careR.Jabo,
                   strToday, Yoyangkiho, careR.Jumin, careR.Suname,
                   careR.Ilsu, careR.toyakIlsu, careR.bonKumak, careR.dmdKumak, careR.chungKumak, careR.skCode, careR.disNumber,
                   Trim(WSREC.Setup159), Trim(WSREC.Setup160), Trim(WSREC.Setup62), Trim(WSREC.Setup63), careR.admNumber, , , careR.Kwamok,
                   careR.inGubun, careR.GyobuYN, careR.admProgram, careR.pregYn, careR.pregKumak, careR.pregBigup) Then Return False

            ' There is no comparison for these values, so message 3 is sent on every call.
            Case "0", "2"
                If Not clsCareObject.SendMessage3In(myCon, Trim(WSREC.Setup158), careR.Auto,
                       careR.Saup, careR.Weibgu, careR.Chart, careR.Yuhyung, careR.Ibymd, careR.Chymd, careR.Teymd, careR.Jabo,
                       strToday, Yoyangkiho, careR.Jumin, careR.Suname,
                       careR.Ilsu, careR.toyakIlsu, careR.bonKumak, careR.dmdKumak, careR.chungKumak, careR.skCode, careR.disNumber,
                       Trim(WSREC.Setup159), Trim(WSREC.Setup160), Trim(WSREC.Setup62), Trim(WSREC.Setup63), careR.admNumber, , , careR.Kwamok,
                       careR.inGubun, careR.GyobuYN, careR.admProgram, careR.pregYn, careR.pregKumak, careR.pregBigup) Then Return False

        End Select

        ' Any other Gubun value reaches here without sending anything.
        Return True
    End Function


End Module
