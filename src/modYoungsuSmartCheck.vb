' Builds short classification codes from item category codes (hCode, mCode) plus several flags,
' and declares three string-only record structures whose Initialize methods blank every field.
' hmCodeSeek is the entry point. For Gu 2 and the V path of Gu 3, it asks bigupHangMokSeek for a
' two-digit bracket code and takes a subcode from its first digit. For all other inputs, it picks
' a letter or the trimmed hCode as prefix and a subcode from fixed tables. hmCodeSeek also reads
' the shared WSREC.EdiDir, compared as text, so that value must be set before calling it.
Imports pelnodexModCommon.modCommon

Module modYoungsuSmartCheck
    ''' <summary>
    ''' Holds one line's fields as strings; call Initialize after declaring, because String fields
    ''' of a new structure start as Nothing rather than empty.
    ''' </summary>
    Public Structure smartCheckJinryoRecord
        Public Gubun As String
        Public lineNO As String
        Public hmCode As String
        Public DrugClass As String
        Public yCode As String
        Public ysCode As String
        Public Ilto As String
        Public Chonto As String
        Public DrugDose As String
        Public TreatmentDate As String
        Public Wecode As String
        Public exCode As String
        Public hCode As String
        Public mCode As String
        Public Sub Initialize()
            Gubun = ""
            lineNO = ""
            hmCode = ""
            DrugClass = ""
            yCode = ""
            ysCode = ""
            Ilto = ""
            Chonto = ""
            DrugDose = ""
            TreatmentDate = ""
            Wecode = ""
            exCode = ""
            hCode = ""
            mCode = ""
        End Sub
    End Structure

    ''' <summary>
    ''' Same pattern as the line record: string fields only, blanked by Initialize.
    ''' </summary>
    Public Structure smartCheckPatientRecord
        Public Gubun As String
        Public Version As String
        Public NursingPlanNumber As String
        Public Jumin As String
        Public Seosik As String
        Public Kwamok As String
        Public Symd As String
        Public Ilsu As String
        Public vCode As String
        Public Suname As String
        Public Chart As String
        Public Sub Initialize()
            Gubun = ""
            Version = ""
            NursingPlanNumber = ""
            Jumin = ""
            Seosik = ""
            Kwamok = ""
            Symd = ""
            Ilsu = ""
            vCode = ""
            Suname = ""
            Chart = ""
        End Sub
    End Structure


    ''' <summary>
    ''' Three string fields, blanked by Initialize before use.
    ''' </summary>
    Public Structure smartCheckDiseaseRecord
        Public Gubun As String
        Public skCode As String
        Public skGubun As String

        Public Sub Initialize()
            Gubun = ""
            skCode = ""
            skGubun = ""
        End Sub
    End Structure

    ''' <summary>
    ''' Returns a prefix (Gubun) followed by a two-character subcode (subco), so lengths vary: a
    ''' letter prefix gives three characters such as W03, a two-digit hCode prefix gives four such
    ''' as 0899. bco starts as mCode and several branches replace it before the subcode is taken
    ''' from its first character.
    ''' </summary>
    Public Function hmCodeSeek(ByVal hCode As String, ByVal mCode As String, ByVal Yakgu As String, ByVal Gu As String, ByVal dpGubun As String, ByVal Optional Gongsang As String = "", ByVal Optional U100 As String = "") As String
        Dim Gubun As String
        Dim subco As String
        Dim bco As String = mCode

        ' Gu 2 takes bco from bigupHangMokSeek; for example hCode 02 with mCode 91 gives bco 30,
        ' whose first character 3 becomes subco 03 if myVal yields 3, so the result is W03.
        If Trim(Gu) = "2" Then
            Gubun = "W"
            bco = bigupHangMokSeek(hCode, mCode)
            ' The first character of bco, passed through myVal and formatted to two digits.
            subco = Format(myVal(Left(bco, 1)), "00")
        ElseIf Trim(Gu) = "3" Then
            ' EdiDir is compared as text, so V applies when it sorts before 082, or when Gongsang
            ' is 4 or 7 and U100 is not 1; otherwise U takes a fixed bco from Yakgu.
            If UCase(WSREC.EdiDir) < "082" Or ((Trim(Gongsang) = "4" Or Trim(Gongsang) = "7") And Trim(U100) <> "1") Then
                Gubun = "V"
                bco = bigupHangMokSeek(hCode, mCode)
            Else
                Gubun = "U"
                Select Case Trim(Yakgu)
                    Case "1", "2"
                        bco = "30"
                    Case "3", "4"
                        bco = "10"
                    Case Else
                        bco = "20"
                End Select
            End If

            ' Shared by the V and U paths, so U with Yakgu 3 (bco 10) ends as U01.
            subco = Format(myVal(Left(bco, 1)), "00")
        ElseIf UCase(WSREC.EdiDir) >= "087" And UCase(Gu) = "A" Then
            Gubun = "A"
            Select Case Trim(Yakgu)
                Case "1", "2"
                    subco = "03"
                Case "3", "4"
                    subco = "01"
                Case Else
                    subco = "02"
            End Select
        ElseIf UCase(WSREC.EdiDir) >= "087" And UCase(Gu) = "B" Then
            Gubun = "B"
            Select Case Trim(Yakgu)
                Case "1", "2"
                    subco = "03"
                Case "3", "4"
                    subco = "01"
                Case Else
                    subco = "02"
            End Select
        Else
            ' For every other Gu the prefix is normally the trimmed hCode, and bco is still mCode
            ' unless a case overrides it.
            Select Case Trim(hCode)
                Case "01"
                    Gubun = hCode
                    ' mCode 22 and 23 switch the prefix to X, giving X01 and X02; 40 and 50
                    ' through 63 fold into 30, giving 0103.
                    Select Case Trim(bco)
                        Case "22"
                            Gubun = "X"
                            bco = "10"
                        Case "23"
                            Gubun = "X"
                            bco = "20"
                        Case "40", "50", "60", "61", "62", "63"
                            bco = "30"
                    End Select
                    Gubun = Trim(Gubun)
                    subco = Format(myVal(Left(bco, 1)), "00")
                Case "02"
                    Gubun = Trim(hCode)
                    ' Order matters: 90 to 93 and 95 are caught before the Is > "40" text test,
                    ' which would otherwise send them to 99. 94 still ends as 0299, and any text
                    ' sorting above 40, even a single 5, gives 99.
                    Select Case Trim(bco)
                        Case "90", "91", "92", "93"
                            subco = "10"
                        Case "95"
                            subco = "11"
                        Case Is > "40"
                            subco = "99"
                        Case Else
                            subco = Format(myVal(Left(bco, 1)), "00")
                    End Select
                Case "03"
                    Gubun = Trim(hCode)
                    ' Text comparison, so mCode 41 gives 0399 while 15 gives 0301.
                    If Trim(bco) > "40" Then
                        subco = "99"
                    Else
                        subco = Format(myVal(Left(bco, 1)), "00")
                    End If
                Case "04"
                    Gubun = Trim(hCode)
                    ' The cutoff here is 60, so 60 itself keeps its first digit and gives 0406,
                    ' while 61 gives 0499.
                    If Trim(bco) > "60" Then
                        subco = "99"
                    Else
                        subco = Format(myVal(Left(bco, 1)), "00")
                    End If
                Case "05", "06", "07"
                    ' bco is fixed at 10, so mCode has no effect and the subcode comes from the
                    ' digit 1.
                    bco = CStr(10)
                    Gubun = Trim(hCode)
                    subco = Format(myVal(Left(bco, 1)), "00")
                Case "08"
                    Gubun = Trim(hCode)
                    ' Many mCodes collapse to bco 10; 29 switches the prefix to Z with subco 01,
                    ' 40 and 41 both end with first digit 3, and 30 to 32 plus anything unlisted
                    ' give 0899.
                    Select Case Trim(bco)
                        Case "10", "11", "12", "20", "21", "22", "23", "24", "25", "26", "27", "28"
                            bco = "10"
                            Gubun = "08"
                            subco = Format(myVal(Left(bco, 1)), "00")
                        Case "13"
                            bco = "10"
                            Gubun = Trim(hCode)
                            subco = Format(myVal(Left(bco, 1)), "00")
                        Case "29"
                            Gubun = "Z"
                            subco = "01"
                        Case "30", "31", "32"
                            Gubun = Trim(hCode)
                            subco = "99"
                        Case "40"
                            bco = "30"
                            Gubun = Trim(hCode)
                            subco = Format(myVal(Left(bco, 1)), "00")
                        Case "41"
                            bco = "31"
                            Gubun = Trim(hCode)
                            subco = Format(myVal(Left(bco, 1)), "00")
                        Case Else
                            Gubun = Trim(hCode)
                            subco = "99"
                    End Select
                Case "09"
                    ' dpGubun 01 gives bco 20 and any other value 11, so the subcode comes from 2
                    ' or 1 and mCode is ignored.
                    If UCase(dpGubun) = "01" Then
                        bco = "20"
                    Else
                        bco = "11"
                    End If
                    Gubun = Trim(hCode)
                    subco = Format(myVal(Left(bco, 1)), "00")
                Case "10"
                    Gubun = Trim(hCode)
                    subco = Format(myVal(Left(bco, 1)), "00")
                ' hCodes 11 and 12 both use prefix S. For 12, mCode 20 to 23 gives S03 and
                ' anything else S02.
                Case "11"
                    Gubun = "S"
                    subco = "01"
                Case "12"
                    Select Case Trim(bco)
                        Case "20", "21", "22", "23"
                            Gubun = "S"
                            subco = "03"
                        Case Else
                            Gubun = "S"
                            subco = "02"
                    End Select
                Case "14"
                    ' Prefix L. Only mCode 20 to 22 contribute their first digit, giving L02, and
                    ' every other mCode gives L01.
                    Gubun = "L"
                    Select Case Trim(bco)
                        Case "20", "21", "22"
                            subco = Format(myVal(Left(bco, 1)), "00")
                        Case Else
                            subco = "01"
                    End Select
                ' Unlisted hCodes, including 13, keep the trimmed hCode and the first digit of
                ' mCode.
                Case Else
                    Gubun = Trim(hCode)
                    subco = Format(myVal(Left(bco, 1)), "00")
            End Select
        End If

        hmCodeSeek = Gubun & subco
    End Function

    ''' <summary>
    ''' Maps hCode and mCode to a bracket code: 30 for the listed mCodes, otherwise 20, except
    ''' hCodes 03 and 04 whose default is 10. An hCode outside the listed ones returns an empty
    ''' string.
    ''' </summary>
    Private Function bigupHangMokSeek(ByVal hCode As String, ByVal mCode As String) As String
        Dim returnValue As String
        Select Case Trim(hCode)
            Case "01"   '-- 진찰
                returnValue = "20"
            Case "02"   '-- 검사
                ' Only the first character is tested, so any mCode beginning with 9 gives 30.
                If Left(mCode, 1) = "9" Then
                    returnValue = "30"
                Else
                    returnValue = "20"
                End If
            Case "03"   '-- 영상진단
                Select Case Trim(mCode)
                    Case "15", "22", "25", "35"
                        returnValue = "30"
                    Case Else
                        returnValue = "10"
                End Select
            Case "04"   '-- 방사선치료
                Select Case Trim(mCode)
                    Case "15", "25", "35", "41"
                        returnValue = "30"
                    Case Else
                        returnValue = "10"
                End Select
            Case "05", "06", "07"
                Select Case Trim(mCode)
                    Case "11"
                        returnValue = "30"
                    Case Else
                        returnValue = "20"
                End Select
            Case "08"
                Select Case Trim(mCode)
                    Case "11", "12", "21", "26", "27", "31", "32", "41"
                        returnValue = "30"
                    Case Else
                        returnValue = "20"
                End Select
            Case "09"
                Select Case Trim(mCode)
                    ' The list spans three lines; 22 is not in it and so gives 20.
                    Case "11", "12",
                         "21", "23", "24",
                         "31"
                        returnValue = "30"
                    Case Else
                        returnValue = "20"
                End Select
            Case "10"
                Select Case Trim(mCode)
                    Case "11", "12", "13", "14",
                         "20", "21", "22"
                        returnValue = "30"
                    Case Else
                        returnValue = "20"
                End Select
            Case "11"
                Select Case Trim(mCode)
                    Case "11", "12", "13", "14"
                        returnValue = "30"
                    Case Else
                        returnValue = "20"
                End Select
            Case "12"
                Select Case Trim(mCode)
                    Case "11", "12", "13"
                        returnValue = "30"
                    Case Else
                        returnValue = "20"
                End Select
            ' This empty value reaches hmCodeSeek, where Left of it is also empty before myVal is
            ' applied.
            Case Else
                returnValue = ""
        End Select

        bigupHangMokSeek = returnValue
    End Function

End Module
