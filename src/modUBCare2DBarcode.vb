' Wraps a native 2D barcode encoder, maps internal code values onto the encoder's numeric codes,
' loads the generated bitmaps, and stores a row in the civilasslist MySQL table. barcodeOption
' sets the encoder option first. barcodeCreate or barcodeCreateInPath then builds the image, and
' the second also returns the bitmap path for fileToImage to load. Each Seek function is a pure
' lookup that returns a short code string, with "0", "1" or "99" when nothing matches. The
' structures hold the field values for each kind of record line, and each has an Initialize method
' that resets it to a known empty state before reuse.
Imports System.IO
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread
Imports System.Runtime.CompilerServices
Imports pelnodexModCommon

Module modUBCare2DBarcode
#Region "win32api "

    ''' <summary>
    ''' Declare without a charset modifier defaults to Ansi, so each string is marshaled in the
    ''' system ANSI code page; the integer result is a status code, with 1 meaning success in the
    ''' wrappers below.
    ''' </summary>
    Public Declare Function UB2DBarCodeCreate Lib "UB2DEncoder.dll" (ByVal strData As String) As Integer
    ''' <summary>
    ''' Takes the folder and the file name as separate arguments; barcodeCreateInPath keeps them
    ''' apart for this call and joins them itself for the returned path.
    ''' </summary>
    Public Declare Function UB2DBarCodeCreateInPath Lib "UB2DEncoder.dll" (ByVal strData As String, ByVal strPath As String, ByVal strFilenm As String) As Integer
    ''' <summary>
    ''' Called by barcodeCreate, which lists its status codes 1, 0 and 100.
    ''' </summary>
    Public Declare Function UB2DBarCodeCreateLight Lib "UB2DEncoder.dll" (ByVal strData As String) As Integer
    ''' <summary>
    ''' Called by barcodeCreateInPath, which reads the same status codes as barcodeCreate.
    ''' </summary>
    Public Declare Function UB2DBarCodeCreateLightInPath Lib "UB2DEncoder.dll" (ByVal strData As String, ByVal strPath As String, ByVal strFilenm As String) As Integer
    ''' <summary>
    ''' barcodeOption always passes 0 as optionType; the encoder answers 100 for an unknown type and
    ''' 200 for a value out of range.
    ''' </summary>
    Public Declare Function UB2DSetOption Lib "UB2DEncoder.dll" (ByVal optionType As Integer, ByVal value As Integer) As Integer

#End Region


    ''' <summary>
    ''' Builds an identifier of "11", then five random digits, then part of the server time string,
    ''' with no database or encoder call.
    ''' </summary>
    Public Function ubcareNumberSeek(ByVal serverTime As String) As String
        Dim tmpStr As String

        tmpStr = "11"
        ' Rnd returns a value in [0, 1), so 99999 * Rnd() + 1 lies in [1, 100000) and Int gives 1
        ' to 99999; Format pads it, so 42 becomes "00042" and the block is always five digits.
        tmpStr = tmpStr & Format(Int((99999 * Rnd()) + 1), "00000")
        ' Takes up to 12 characters starting at the third, so a 14-digit YYYYMMDDhhmmss string
        ' loses its first two year digits; the full result is then 19 characters, and shorter if
        ' serverTime is shorter.
        tmpStr = tmpStr & Mid(serverTime, 3, 12)

        Return tmpStr
    End Function

    ''' <summary>
    ''' Only Yuhyung is trimmed; Gongsang and Jongbl are upper-cased but not trimmed, so " C" does
    ''' not match "C". For example, Yuhyung " 05" with Jongbl "7" returns "4", and any unlisted
    ''' Yuhyung falls through to "0".
    ''' </summary>
    Public Function ubcareYuhyungSeek(ByVal Yuhyung As String, ByVal Jongbl As String, ByVal Gongsang As String) As String

        Select Case Trim(Yuhyung)
            Case "04"
                Select Case UCase(Gongsang)
                    Case "C" : Return "8"               '국고
                    Case "E", "F" : Return ("9")        '보건소
                    Case Else : Return "2"              '건강보험
                End Select
            Case "05"
                Select Case UCase(Jongbl)
                    Case "2", "7" : Return "4"      '의료급여 종별 병원급이상 
                    Case Else : Return "3"          '의료급여 종별 의료급여 의원급
                End Select
            Case "07" : Return "5"      '자동차보험
            Case "08" : Return "6"      '산재
            Case "09" : Return "10"      '장기요양
        End Select
        Return "0"      '전체
    End Function

    ''' <summary>
    ''' Writes the barcode bitmap for lineText into barcodePath and returns the full path through
    ''' imgFile; Inx keeps the files of one batch apart, so Inx 7 gives ubCare2DBarcode007.bmp.
    ''' barcodePath must end with a path separator, because it is joined by plain concatenation.
    ''' </summary>
    Public Function barcodeCreateInPath(ByVal lineText As String, ByVal barcodePath As String, ByRef imgFile As String, ByVal Inx As Integer) As Boolean
        Dim barcodeFile As String = "ubCare2DBarcode" & Format(Inx, "000") & ".bmp"
        Dim returnValue As Integer

        imgFile = barcodePath & barcodeFile

        ' Dir returns "" when the file is missing, so only an existing file is deleted; this keeps
        ' an older image with the same index from being read after a failed create, and Kill fails
        ' if the file is still held open.
        If Dir(imgFile) <> "" Then
            Kill(imgFile)
        End If

        returnValue = UB2DBarCodeCreateLightInPath(lineText, barcodePath, barcodeFile)

        ' The result starts as False and only status 1 sets it True; imgFile is blanked for 0 and
        ' 100 only, so callers decide success from the Boolean.
        barcodeCreateInPath = False

        Select Case returnValue
            Case 1
                barcodeCreateInPath = True
            Case 0
                imgFile = ""
                MsgBox("바코드 생성시 오류가 발생하였습니다.!!" & vbCrLf & vbCrLf & _
                       " 에러번호 :" & returnValue & vbCrLf & _
                       " 에러내용 : 최대 데이터 크기 초과", MsgBoxStyle.Information, "샘 플 상 사 (주)")
            Case 100
                imgFile = ""
                MsgBox("바코드 생성시 오류가 발생하였습니다.!!" & vbCrLf & vbCrLf & _
                       " 에러번호 :" & returnValue & vbCrLf & _
                       " 에러내용 : 이미지 생성 실패", MsgBoxStyle.Information, "샘 플 상 사 (주)")
            ' Any other status shows a message with just the code number and returns False.
            Case Else
                MsgBox("바코드 생성시 오류가 발생하였습니다.!!" & vbCrLf & vbCrLf & _
                       " 에러번호 :" & returnValue, MsgBoxStyle.Information, "샘 플 상 사 (주)")
        End Select

        Return barcodeCreateInPath
    End Function
    ''' <summary>
    ''' Encodes lineText with the Light encoder entry point without naming an output path; it
    ''' returns True only for status 1.
    ''' </summary>
    Public Function barcodeCreate(ByVal lineText As String) As Boolean
        '반환값	설명
        '1	정상
        '0	입력된 데이터가 정해진 최대 값을 초과하였습니다.
        '100	바코드 이미지 생성 실패
        Dim returnValue As Integer

        returnValue = UB2DBarCodeCreateLight(lineText)

        barcodeCreate = False

        ' Statuses 0 and 100 show a message box; any other status returns False with no message.
        Select Case returnValue
            Case 1
                barcodeCreate = True
            Case 0
                MsgBox("바코드 생성시 오류가 발생하였습니다.!!" & vbCrLf & vbCrLf & _
                       " 에러번호 :" & returnValue & vbCrLf & _
                       " 에러내용 : 최대 데이터 크기 초과", MsgBoxStyle.Information, "샘 플 상 사 (주)")
            Case 100
                MsgBox("바코드 생성시 오류가 발생하였습니다.!!" & vbCrLf & vbCrLf & _
                       " 에러번호 :" & returnValue & vbCrLf & _
                       " 에러내용 : 이미지 생성 실패", MsgBoxStyle.Information, "샘 플 상 사 (주)")
        End Select

        Return barcodeCreate
    End Function
    ''' <summary>
    ''' Sets the encoder option in slot 0 to barOption; call it before creating barcodes so they use
    ''' the setting. Returns True only for status 1.
    ''' </summary>
    Public Function barcodeOption(ByVal barOption As Integer) As Boolean
        '반환값	설명
        '1	정상
        '100	정의 되지 않은 옵션 타입
        '200	옵션 설정 값 범위 벗어남
        Dim returnValue As Integer

        returnValue = UB2DSetOption(0, barOption)

        barcodeOption = False

        ' Statuses 100 and 200 show a message; any other status other than 1 returns False
        ' silently.
        Select Case returnValue
            Case 1
                barcodeOption = True
            Case 100
                MsgBox("바코드 설정시 오류가 발생하였습니다.!!" & vbCrLf & vbCrLf & _
                       " 에러번호 :" & returnValue & vbCrLf & _
                       " 에러내용 : 정의 되지 않은 옵션 타입", MsgBoxStyle.Information, "샘 플 상 사 (주)")
            Case 200
                MsgBox("바코드 설정시 오류가 발생하였습니다.!!" & vbCrLf & vbCrLf & _
                       " 에러번호 :" & returnValue & vbCrLf & _
                       " 에러내용 : 옵션 설정 값 범위 벗어남", MsgBoxStyle.Information, "샘 플 상 사 (주)")
        End Select

        Return barcodeOption
    End Function
    ''' <summary>
    ''' Loads the bitmap at barcodeFile into memory and returns Nothing when the file does not
    ''' exist.
    ''' </summary>
    Public Function fileToImage(ByVal barcodeFile As String) As Image
        Dim Img As Image = Nothing

        If System.IO.File.Exists(barcodeFile) Then
            ' Image.FromFile keeps the file locked until the image is disposed, so the pixels are
            ' copied into a new Bitmap and the original is disposed by Using. This frees the file,
            ' so barcodeCreateInPath can delete and rewrite it on the next call with the same
            ' index.
            Using fs As Image = Image.FromFile(barcodeFile)
                Img = New Bitmap(fs)
            End Using
        End If

        Return Img

    End Function
    Public Sub ImagePrint(ByVal tPrt As Object, ByVal tImg As Object, ByVal imgL As Single, ByVal imgT As Single, ByVal imgW As Single, ByVal imgH As Single)

    End Sub

    ''' <summary>
    ''' Holds one row of civilasslist; the 19 fields match the columns written by calTableInsert in
    ''' the same order. Pages and Page are integers, while every other field is text.
    ''' </summary>
    Public Structure civilAssListRecord
        Dim Site As String
        Dim Ymd As String
        Dim Form As String
        Dim Number As String
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim Symd As String
        Dim Eymd As String
        Dim Pages As Integer
        Dim Page As Integer
        Dim Suname As String
        Dim inUser As String
        Dim inDate As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String

        ''' <summary>
        ''' Resets strings to "" and counters to 0 so a reused variable carries nothing over from
        ''' the previous row.
        ''' </summary>
        Public Sub Initialize()
            Site = ""
            Ymd = ""
            Form = ""
            Number = ""
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            Jinchal = ""
            Symd = ""
            Eymd = ""
            Pages = 0
            Page = 0
            Suname = ""
            inUser = ""
            inDate = ""
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
        End Sub
    End Structure

    ''' <summary>
    ''' Turns Nothing into "" and otherwise escapes quotes and backslashes with
    ''' MySqlHelper.EscapeString, so a value such as a'b can sit inside the single-quoted literals
    ''' below.
    ''' </summary>
    Private Function EscapeSql(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(value)
    End Function

    ''' <summary>
    ''' Builds and runs one REPLACE statement for calR; under MySQL, REPLACE deletes any existing
    ''' row with the same primary or unique key before inserting, so saving the same key again
    ''' overwrites the row instead of failing.
    ''' </summary>
    Public Sub calTableInsert(ByVal calR As civilAssListRecord)
        Dim SQL_COMMAND As String

        SQL_COMMAND = " REPLACE INTO civilasslist "
        ' The 19 columns listed here must stay in the same order as the 19 values appended below;
        ' adding a field means editing both lists.
        SQL_COMMAND = SQL_COMMAND & " ( cal_site, cal_ymd, cal_form, cal_number, cal_saup, cal_weibgu, cal_chart, cal_yuhyung, cal_jinchal, cal_symd, cal_eymd, cal_pages, cal_page, cal_suname, cal_inuser, cal_indate, "
        SQL_COMMAND = SQL_COMMAND & " cal_etc1, cal_etc2, cal_etc3 ) "
        SQL_COMMAND = SQL_COMMAND & " VALUES ( "
        SQL_COMMAND = SQL_COMMAND & " '" & EscapeSql(calR.Site) & "', '" & EscapeSql(calR.Ymd) & "', '" _
                                    & EscapeSql(calR.Form) & "', '" _
                                    & EscapeSql(calR.Number) & "', '" _
                                    & EscapeSql(calR.Saup) & "', '" _
                                    & EscapeSql(calR.Weibgu) & "', '" _
                                    & EscapeSql(calR.Chart) & "', '" _
                                    & EscapeSql(calR.Yuhyung) & "', '" _
                                    & EscapeSql(calR.Jinchal) & "', '" _
                                    & EscapeSql(calR.Symd) & "', "
        ' Pages and Page are written unquoted as numbers, and cal_indate comes from the server
        ' clock as a 14-digit yyyyMMddHHmmss string, so calR.inDate is never written.
        SQL_COMMAND = SQL_COMMAND & " '" & EscapeSql(calR.Eymd) & "', " & calR.Pages & ", " _
                                    & calR.Page & ", '" _
                                    & EscapeSql(calR.Suname) & "', '" _
                                    & EscapeSql(calR.inUser) & "', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '" _
                                    & EscapeSql(calR.Etc1) & "', '" _
                                    & EscapeSql(calR.Etc2) & "', '" _
                                    & EscapeSql(calR.Etc3) & "'" & " ) "

        ' Runs the statement through My_EXECUTE on the module's shared connection myCon together
        ' with WSREC.DBDir.
        Call My_EXECUTE(myCon, SQL_COMMAND, WSREC.DBDir)


    End Sub


    '신 청 서(2004) (20 代)
    '처방전(형태2004) 100 df
    '진료(조제)기록부(4개 일자별로 표시 인쇄) (15代)
    '진 료(조제)기록부(2개 날자별 표시) (15代)
    '진 료(조제)기록부(2개 날자별 내역만) (15代)

    '보장구
    '확인서(2004)(14代)

    '식대확인서(2004)(16代)

    '치과신청서 (2004)(11代)
    '치과처방전(2004) (11代)
    '치과진료기록부 (2004)(11代)

    '건강검진 확인서(2004)(10代)
    '제왕절개신청서
    '교통비
    '입원시 간호간병 안내문구

    Public Function ubHmCodeSeek(ByVal hCode As String, ByVal mCode As String, ByVal ohCode As String, ByVal omCode As String, ByVal Yakgu As String, ByVal Gasan As String) As String
        '''Save 구분	기존 Save 구분	명   칭
        '''01 	                01 	                요양기관모사인
        '''                     02 	                사업주청구인
        '''                     03 	                지  사장청구인
        '''               02	    04	                행위 신청서
        '''                     05	                급여일수 신청서
        '''                     06	                전문의 지정내역
        '''14~20번	     05~09	07	                행위내역
        '''             10	                        영수증
        '''                     11	                자격관련내역
        '''               03	    12	                부담금 납입내역
        '''                     13	                보건소진료 확인서
        '''                     14	                장애인보장구 가격통보서
        '''                     15   	            입원조리식이원가 산정내역서
        '''         04          16      	        진료기록부
        '''                     17      	        수술기록지
        '''                     18      	        검사소견서
        '''                     19      	        입원 환자간호기록부
        '''                     20      	        조산기록부
        '''                     21      	        간호기록부
        '''                     22      	        투석일지
        '''              05      23      	        약제사용내역
        '''                     24          	    입원자 투약기록부
        '''                     25          	    치료재료 사용내역서
        '''                     26          	    약제투약자별 사용내역서
        '''                     27              	진단서
        '''       06            28                  소견서

        Select Case Trim(hCode)
            ' The first branch is taken on trimmed hCode; mCode and Gasan are consulted only for
            ' some codes, and unmatched combinations return "99".
            Case "01" : Return ("1") ' 청구서 사본
            Case "02" : Return ("2") ' 계속청구서 사본
            ' For hCode "03", Gasan "2" wins before mCode is checked. For example, Gasan "1" with
            ' mCode "02" returns "6", and mCode "04" returns "99".
            Case "03"                   ' 소계서
                Select Case Trim(Gasan)
                    Case "2" : Return "4" '집계표1-수진자별명세서-진료내역(병원이상)    
                    Case Else
                        Select Case Trim(mCode)
                            Case "01" : Return "5" '집계표2-행위별명세서-건강보험    
                            Case "02" : Return "6" '집계표2-행위별명세서-자동차보험    
                            Case "03" : Return "7" '집계표2-행위별명세서-산재보험    
                            Case Else : Return "99"
                        End Select
                End Select
            Case "04" '입원간호 사본
                ' For hCode "04", only Gasan decides: "2" gives "9" and every other value gives
                ' "10".
                Select Case Trim(Gasan)
                    Case "2" : Return ("9") '집계표1-수진자별명세서-식대 병원이상    
                    Case Else : Return ("10") ' 진료비 지불방법 명세서 사본1
                End Select
            Case "05" : Return ("12") ' 건강보험분 진료비계산서  사본
            Case "06" : Return ("13") ' 의료급여분 진료비계산서  사본
            Case "07" : Return ("14") ' 자동차보험분 진료비계산서  사본
            Case "08"
                ' For hCode "08", the result depends only on trimmed mCode.
                Select Case Trim(mCode)
                    Case "01" : Return ("16") '처방전 사본(의사)
                    Case "02" : Return ("17") '처방전 사본(치과)
                    Case "03" : Return ("18") '처방전 사본(한방)
                    Case "04" : Return ("19") '본인부담금 영수증 사본
                    Case Else : Return ("99")
                End Select

            ' For hCode "09", omCode decides instead of mCode, and any unlisted omCode defaults to
            ' "20" rather than "99".
            Case "09"
                Select Case Trim(omCode) ' 기존 Save 구분
                    Case "12" : Return ("21") ' 건강검진 결과표 사본
                    Case "30", "31" : Return ("26") ' 입퇴원 확인서 사본
                    Case Else : Return ("20") ' 소견서 사본
                End Select
            Case "10" : Return ("22") ' 세부산정내역 사본
            Case "11" : Return ("24") ' 입원조리식이원가산정내역서 사본
            Case "12" : Return ("25") ' 보장구 확인서 사본
            ' For hCode "15", omCode "20" and "21" both give "28", and anything other than "40"
            ' gives "99".
            Case "15"
                Select Case Trim(omCode)
                    Case "20", "21" : Return ("28") ' 산재 의료비청구서 사본
                    Case "40" : Return ("27") ' 산재 요양신청서 사본
                    Case Else : Return ("99")
                End Select
            Case "16" : Return ("3") ' 기타
            ' Codes 13 and 14 have no case and fall here together with unknown codes.
            Case Else : Return ("99") ' 없는 Save 서류
        End Select

    End Function

    ''' <summary>
    ''' Maps a subject code to a number string using text comparison rather than numeric comparison.
    ''' </summary>
    Public Function ubKwamokSeek(ByVal Kwamok As String) As String
        ' 객관식문항번호	요양기관문항번호	공단문항번호	객관식문항내용
        '                                           '--------------------------------------------------
        '                                           ' 123456789012345678901234567890123456
        '                                           ' '1:진찰,진찰,N
        '                                           ' 'A:입원료,입원료,N
        '                                           ' '2:일반처치,처치-치료,Y
        '                                           ' '3:경구투약,원내-투약,Y
        '                                           ' '4:주사,원내-주사,Y
        '                                           ' '5:물리치료,물리치료,Y
        '                                           ' '6:RI진단,RI진단,Y
        '                                           ' 'Z:정신요법료,정신요법료,N
        '                                           ' 'b1:검사,검사-1,Y
        '                                           ' 'b2:검사,검사-2,Y
        '                                           ' 'c1:영상진단,영상진단-1,Y
        '                                           ' 'c2:영상진단,영상진단-2,Y
        '                                           ' 'd1:방사선치료,방사선치료-1,Y
        '                                           ' 'd2:방사선치료,방사선치료-2,Y
        '                                           ' '7:수혈료,수혈,N
        '                                           ' 'C:찰과장반창고,찰과장반창고,N
        '                                           ' 'E:부목깁스료,깁스,N
        '                                           ' 'G:재료대,재료대,Y
        '                                           ' 'f:마취,마취,Y
        '                                           ' '8:보철료,보철료,N
        '                                           ' '9:투석료,투석료,N
        '                                           ' 'Bone:골밀도검사,골밀도검사,Y
        '                                           ' '20~70번대 치과
        '                                           ' '두자리숫자 한방
        Dim beenKwamok As String

        ' The ranges below compare strings character by character, so "03" is in the 01 to 25
        ' range but "3" is not, because "3" is greater than "25"; "3" ends with "99".
        beenKwamok = Trim(Kwamok)

        ' 일반 Save 번호는 처방전 번호와 같게
        If beenKwamok >= "01" And beenKwamok <= "25" Then

            ' Val drops the leading zero, and implicit conversion turns the Double back into text,
            ' so "07" returns "7" while the other branches return two-digit text.
            Return Val(Kwamok)
            ' 영상 데이터는 진단 표시가 맞음.
        ElseIf beenKwamok = "26" Or beenKwamok = "27" Then
            ' The integer 25 is converted to the string "25" on return.
            Return 25 '영상진단
        ElseIf beenKwamok >= "50" And beenKwamok <= "59" Then '중한의학의 경우 중한의학 번호
            Return "26"

        ElseIf beenKwamok >= "80" And beenKwamok <= "88" Then '한방은 한방번호
            Return "27"
        Else
            Return "99"
        End If

    End Function

    ''' <summary>
    ''' Gu is upper-cased but not trimmed, so "b" maps to "4" while " B" falls through to the
    ''' default "1", which is also the result for "0".
    ''' </summary>
    Public Function ubGuSeek(ByVal Gu As String) As String
        '1.질병군 2.주상병 3.제2상병 4.검사 5.영상진단 6.방사선치료 7.특수요양(방문,직업,사회) 8.MRI 9.CT10.PT
        Select Case UCase(Gu)
            Case "0" : Return "1"
            ' Six different input codes share the result "2".
            Case "1", "2", "5", "6", "8", "9" : Return "2"
            Case "3" : Return "3"
            Case "B" : Return "4"
            Case "A" : Return "5"
            Case "7" : Return "6"
            Case "E" : Return "7"
            Case "D" : Return "8"
        End Select

        Return "1"
    End Function
    ''' <summary>
    ''' Header values for one barcode document; unlike civilAssListRecord, Page and Pages are held
    ''' as strings here.
    ''' </summary>
    Public Structure ubcareHeaderRecord
        Dim Index As String
        Dim Version As String
        Dim docType As String
        Dim Number As String
        Dim Page As String
        Dim Pages As String
        Dim lineText As String
        ''''Save 구분	기존 Save 구분	          명   칭
        '''01 	                01 	                요양기관모사인
        '''                     02 	                사업주청구인
        '''                     03 	                지  사장청구인
        '''               02	    04	                행위 신청서
        '''                     05	                급여일수 신청서
        '''                     06	                전문의 지정내역
        '''14~20번	     05~09	07	                행위내역
        '''             10	                        영수증
        '''                     11	                자격관련내역
        '''               03	    12	                부담금 납입내역
        '''                     13	                보건소진료 확인서
        '''                     14	                장애인보장구 가격통보서
        '''                     15   	            입원조리식이원가 산정내역서
        '''         04          16      	        진료기록부
        '''                     17      	        수술기록지
        '''                     18      	        검사소견서
        '''                     19      	        입원 환자간호기록부
        '''                     20      	        조산기록부
        '''                     21      	        간호기록부
        '''                     22      	        투석일지
        '''              05      23      	        약제사용내역
        '''                     24          	    입원자 투약기록부
        '''                     25          	    치료재료 사용내역서
        '''                     26          	    약제투약자별 사용내역서
        '''                     27              	진단서
        '''       06            28                  소견서

        Public Sub Initialize()
            ' "MSH" is the only non-empty default, so a freshly initialized header is already
            ' marked with its line type.
            Index = "MSH"
            Version = ""
            docType = ""
            Number = ""
            Page = ""
            Pages = ""
            lineText = ""
        End Sub
    End Structure

    ''' <summary>
    ''' One treatment line; all amounts and counts are kept as text, with no numeric type in the
    ''' structure.
    ''' </summary>
    Public Structure ubcareNaeyorkTreatmentRecord
        Dim Index As String
        Dim hmCode As String
        Dim Symd As String
        Dim Eymd As String
        Dim yCode As String
        Dim yName As String
        Dim Ilto As String
        Dim Chongto As String
        Dim Gu As String
        Dim Danga As String
        Dim Kumak As String
        Dim bonKumak As String
        Dim chungKumak As String
        Dim allKumak As String
        Dim bigupkumak As String
        Dim lineText As String

        Public Sub Initialize()
            ' Index starts as "T", while the money, customer and hospital records below start with
            ' an empty Index.
            Index = "T"
            hmCode = ""
            Symd = ""
            Eymd = ""
            yCode = ""
            yName = ""
            Ilto = ""
            Chongto = ""
            Gu = ""
            Danga = ""
            Kumak = ""
            bonKumak = ""
            chungKumak = ""
            allKumak = ""
            bigupkumak = ""
            lineText = ""
        End Sub
    End Structure


    ''' <summary>
    ''' Totals for the record built by ubcareNaeyorkRecord; Initialize leaves Index empty for the
    ''' caller to set.
    ''' </summary>
    Public Structure ubcareNaeyorkMoneyRecord
        Dim Index As String
        Dim chongKumak As String
        Dim bonKumak As String
        Dim chungKumak As String
        Dim allKumak As String
        Dim bigupkumak As String
        Dim lineText As String

        Public Sub Initialize()
            Index = ""
            chongKumak = ""
            bonKumak = ""
            chungKumak = ""
            allKumak = ""
            bigupkumak = ""
            lineText = ""
        End Sub
    End Structure

    ''' <summary>
    ''' Patient and clinic values for ubcareNaeyorkRecord; every field, including Index, is reset to
    ''' "".
    ''' </summary>
    Public Structure ubcareNaeyokCustomerRecord
        Dim Index As String
        Dim Chart As String
        Dim Suname As String
        Dim birthDay As String
        Dim Sex As String
        Dim Yuhyung As String
        Dim Symd As String
        Dim Eymd As String
        Dim hosName As String
        Dim hosTel As String
        Dim hosSaupNO As String
        Dim bsCode As String
        Dim Bigo As String
        Dim Weibgu As String
        Dim lineText As String

        Public Sub Initialize()
            Index = ""
            Chart = ""
            Suname = ""
            birthDay = ""
            Sex = ""
            Yuhyung = ""
            Symd = ""
            Eymd = ""
            hosName = ""
            hosTel = ""
            hosSaupNO = ""
            bsCode = ""
            Bigo = ""
            Weibgu = ""
            lineText = ""
        End Sub
    End Structure
    ''' <summary>
    ''' Guardian and issuing clinic values; Initialize blanks all eight fields.
    ''' </summary>
    Public Structure ubcareNaeyorkHospitalRecord
        Dim Index As String
        Dim guardianName As String
        Dim guardianRelation As String
        Dim Pymd As String
        Dim hosName As String
        Dim hosDaepyo As String
        Dim hosSaupNO As String
        Dim lineText As String

        Public Sub Initialize()
            Index = ""
            guardianName = ""
            guardianRelation = ""
            Pymd = ""
            hosName = ""
            hosDaepyo = ""
            hosSaupNO = ""
            lineText = ""
        End Sub

    End Structure
    ''' <summary>
    ''' Groups one header, one customer part, a treatment array, a money array and a hospital part
    ''' into one record.
    ''' </summary>
    Public Structure ubcareNaeyorkRecord
        Dim uhR As ubcareHeaderRecord
        Dim uncR As ubcareNaeyokCustomerRecord
        Dim untR() As ubcareNaeyorkTreatmentRecord
        Dim unmR() As ubcareNaeyorkMoneyRecord
        Dim unhR As ubcareNaeyorkHospitalRecord

        Public Sub Initialize()
            uhR.Initialize()
            uncR.Initialize()

            ' Erase drops the old array, and ReDim Preserve on the now-empty reference allocates a
            ' fresh one. untR gets one element and unmR gets four. Their elements hold default
            ' structure values with Nothing strings, because Initialize is not run on them, so a
            ' treatment element's Index is not "T" until it is set.
            Erase untR
            ReDim Preserve untR(0 To 0)
            Erase unmR
            ReDim Preserve unmR(0 To 3)

            unhR.Initialize()
        End Sub

    End Structure

    ''' <summary>
    ''' Clinic values for ubcareYongsuRecord; Initialize sets all seven fields to "".
    ''' </summary>
    Public Structure ubcareYongsuHopitalRecord
        Dim Index As String
        Dim yoyangGubun As String
        Dim hosSaupNO As String
        Dim hosName As String
        Dim hosTel As String
        Dim Daepyo As String
        Dim lineText As String

        Public Sub Initialize()
            Index = ""
            yoyangGubun = ""
            hosSaupNO = ""
            hosName = ""
            hosTel = ""
            Daepyo = ""
            lineText = ""
        End Sub
    End Structure

    ''' <summary>
    ''' Patient and visit values for ubcareYongsuRecord; all fields are strings and start as "".
    ''' </summary>
    Public Structure ubcareYongsuCustomerRecord
        Dim Index As String
        Dim Pymd As String
        Dim Weibgu As String
        Dim teGubun As String
        Dim Chart As String
        Dim Suname As String
        Dim Symd As String
        Dim Eymd As String
        Dim Gonghyu As String
        Dim Kwamok As String
        Dim drgCode As String
        Dim bsCode As String
        Dim Yuhyung As String
        Dim yNumber As String
        Dim lineText As String

        Public Sub Initialize()
            Index = ""
            Pymd = ""
            Weibgu = ""
            teGubun = ""
            Chart = ""
            Suname = ""
            Symd = ""
            Eymd = ""
            Gonghyu = ""
            Kwamok = ""
            drgCode = ""
            bsCode = ""
            Yuhyung = ""
            yNumber = ""
            lineText = ""
        End Sub
    End Structure

    ''' <summary>
    ''' One row of per-category amounts stored as text; ubcareYongsuRecord keeps six of these in
    ''' uybR.
    ''' </summary>
    Public Structure ubcareYongsuBasicRecord
        Dim Index As String
        Dim Jin As String
        Dim Ib As String
        Dim Diet As String
        Dim Toyak1 As String
        Dim Toyak2 As String
        Dim Jusa1 As String
        Dim Jusa2 As String
        Dim Machi As String
        Dim Susul As String
        Dim Lab As String
        Dim Xray As String
        Dim XrayChiryo As String
        Dim Jaeryo As String
        Dim Mulri As String
        Dim Jong As String
        Dim Blood As String
        Dim lineText As String

        Public Sub Initialize()
            Index = ""
            Jin = ""
            Ib = ""
            Diet = ""
            Toyak1 = ""
            Toyak2 = ""
            Jusa1 = ""
            Jusa2 = ""
            Machi = ""
            Susul = ""
            Lab = ""
            Xray = ""
            XrayChiryo = ""
            Jaeryo = ""
            Mulri = ""
            Jong = ""
            Blood = ""
            lineText = ""
        End Sub
    End Structure
    ''' <summary>
    ''' One row of selectable item amounts; ubcareYongsuRecord keeps six of these in uysR.
    ''' </summary>
    Public Structure ubcareYongsuSelectRecord
        Dim Index As String
        Dim CT As String
        Dim MRI As String
        Dim PET As String
        Dim Sono As String
        Dim Kita As String
        Dim Users As String
        Dim Below As String
        Dim lineText As String

        Public Sub Initialize()
            Index = ""
            CT = ""
            MRI = ""
            PET = ""
            Sono = ""
            Kita = ""
            Users = ""
            Below = ""
            lineText = ""
        End Sub
    End Structure
    ''' <summary>
    ''' One row of additional amounts; ubcareYongsuRecord keeps six of these in uyaR.
    ''' </summary>
    Public Structure ubcareYongsuAddRecord
        Dim Index As String
        Dim Np As String
        Dim lDrgChong As String
        Dim wDrg As String
        Dim DRG As String
        Dim lineText As String

        Public Sub Initialize()
            Index = ""
            Np = ""
            lDrgChong = ""
            wDrg = ""
            DRG = ""
            lineText = ""
        End Sub
    End Structure
    ''' <summary>
    ''' Summary amounts for ubcareYongsuRecord, held once per record rather than in an array.
    ''' </summary>
    Public Structure ubcareYongsuTotalRecord
        Dim Index As String
        Dim bonKumak As String
        Dim chungKumak As String
        Dim allKumak As String
        Dim selectKumak As String
        Dim bigupkumak As String
        Dim sangKumak As String
        Dim lineText As String

        Public Sub Initialize()
            Index = ""
            bonKumak = ""
            chungKumak = ""
            allKumak = ""
            selectKumak = ""
            bigupkumak = ""
            sangKumak = ""
            lineText = ""
        End Sub
    End Structure
    ''' <summary>
    ''' Payment breakdown for ubcareYongsuRecord; Initialize resets all eleven fields to "".
    ''' </summary>
    Public Structure ubcareYongsuPayRecord
        Dim Index As String
        Dim chongKumak As String
        Dim bonKumak As String
        Dim kinapKumak As String
        Dim snKumak As String
        Dim cardKumak As String
        Dim cashKumak As String
        Dim CashYongKumak As String
        Dim sunapKumak As String
        Dim notNapbu As String
        Dim lineText As String

        Public Sub Initialize()
            Index = ""
            chongKumak = ""
            bonKumak = ""
            kinapKumak = ""
            snKumak = ""
            cardKumak = ""
            cashKumak = ""
            CashYongKumak = ""
            sunapKumak = ""
            notNapbu = ""
            lineText = ""
        End Sub
    End Structure
    ''' <summary>
    ''' Cash receipt values for ubcareYongsuRecord; all fields start as "".
    ''' </summary>
    Public Structure ubcareYongsuCashReceiptRecord
        Dim Index As String
        Dim cashYongGubun As String
        Dim sinbunNum As String
        Dim cashYongNum As String
        Dim lineText As String

        Public Sub Initialize()
            Index = ""
            cashYongGubun = ""
            sinbunNum = ""
            cashYongNum = ""
            lineText = ""
        End Sub
    End Structure
    ''' <summary>
    ''' Remarks and user values for ubcareYongsuRecord; Initialize blanks all five fields.
    ''' </summary>
    Public Structure ubcareYongsuFurtherRecord
        Dim Index As String
        Dim Chamgo As String
        Dim selectGubun As String
        Dim usersName As String
        Dim lineText As String

        Public Sub Initialize()
            Index = ""
            Chamgo = ""
            selectGubun = ""
            usersName = ""
            lineText = ""
        End Sub
    End Structure
    ''' <summary>
    ''' Groups the header with the ubcareYongsu parts; three parts are six-element arrays and the
    ''' rest are single structures.
    ''' </summary>
    Public Structure ubcareYongsuRecord
        Dim uhR As ubcareHeaderRecord
        Dim uycR As ubcareYongsuCustomerRecord
        Dim uybR() As ubcareYongsuBasicRecord
        Dim uysR() As ubcareYongsuSelectRecord
        Dim uyaR() As ubcareYongsuAddRecord
        Dim uytR As ubcareYongsuTotalRecord
        Dim uypR As ubcareYongsuPayRecord
        Dim uyrR As ubcareYongsuCashReceiptRecord
        Dim uyfR As ubcareYongsuFurtherRecord
        Dim uyhR As ubcareYongsuHopitalRecord

        Public Sub Initialize()
            uhR.Initialize()
            uycR.Initialize()

            ' Each of the three arrays is rebuilt with indexes 0 to 5 whose elements keep default
            ' values with Nothing strings, since Initialize runs only on the single structures.
            Erase uybR
            ReDim Preserve uybR(0 To 5)
            Erase uysR
            ReDim Preserve uysR(0 To 5)
            Erase uyaR
            ReDim Preserve uyaR(0 To 5)
            uytR.Initialize()
            uypR.Initialize()
            uyrR.Initialize()
            uyfR.Initialize()
            uyhR.Initialize()
        End Sub

    End Structure

End Module
