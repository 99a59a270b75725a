' Saves one code record to the database. The form fills a codeStructure, and yaksugaSave maps it
' onto the ysStructure and jkStructure types from the imported module. It then sends three MySQL
' REPLACE INTO statements through My_EXECUTE on myCon: first to ys, then to jk, then to yj, which
' combines values from the other two. Text taken from the record goes through SqlText before it is
' put inside quotes, while the constant values set in the method are concatenated as they are.
Imports pelnodexModCommon.modCommon
Imports pelnodexCalculateStructure.clsCalculateStructure

Partial Public Class frmTrustCodeMake
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Flat record for one code. The flag fields are strings, and yaksugaSave treats one as set
    ''' only when its trimmed value equals "1".
    ''' </summary>
    Private Structure codeStructure
        Public ysCode As String
        Public Ymd As String
        Public yCode As String
        Public korMyung As String
        Public engMyung As String 'english 수가가 없으므로
        Public DrugType As String
        Public hCode As String
        Public mCode As String
        Public buCode As String
        Public Gasan As String
        Public Category As String
        Public Multiple As String
        Public Yewe As String
        Public Sungbun As String
        Public Danga As Double
        Public notJumsu As String
        Public Tejang As Double
        Public Susul As String
        Public Gonghyu As String
        Public Simya As String
        Public InternalFlag As String
        Public Noin As String
        Public Xray As String
        Public Ilban As String
        Public Hyungbu As String
        Public Quality As String
        Public Sunghyung As String
        Public ER As String
        Public Neuro As String
        Public lDrg As String
        Public wDrg As String
        Public jaboNot As String
        Public Drg As String
        Public gIndex As String
        Public Np As String
        Public spCode As String
        Public RateI1 As Single
        Public RateI2 As Single
        Public RateJ1 As Single
        Public RateJ2 As Single

        ''' <summary>
        ''' A new structure has Nothing in its strings, so callers should run this first. It sets
        ''' text to "", flags and Multiple to "0", and numbers to 0, so every flag compared later
        ''' has a defined value.
        ''' </summary>
        Public Sub Initialize()
            ysCode = ""
            Ymd = ""
            yCode = ""
            korMyung = ""
            engMyung = ""
            DrugType = ""
            hCode = ""
            mCode = ""
            buCode = ""
            Gasan = ""
            Category = ""
            Multiple = "0"
            Yewe = ""
            Sungbun = ""
            Danga = 0
            notJumsu = ""
            Tejang = 0
            Susul = "0"
            Gonghyu = "0"
            Simya = "0"
            InternalFlag = "0"
            Noin = "0"
            Xray = "0"
            Ilban = "0"
            Hyungbu = "0"
            Quality = "0"
            Sunghyung = "0"
            ER = "0"
            Neuro = "0"
            lDrg = "0"
            wDrg = "0"
            jaboNot = "0"
            Drg = "0"
            gIndex = "0"
            Np = "0"
            spCode = ""
            RateI1 = 0
            RateI2 = 0
            RateJ1 = 0
            RateJ2 = 0
        End Sub
    End Structure

    ''' <summary>
    ''' Maps Nothing to "" and escapes the value with MySqlHelper.EscapeString so quote characters
    ''' cannot end the single-quoted literal it is placed in.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(value)
    End Function

    Private Function yaksugaSave(ByVal cdR As codeStructure) As Boolean
        ' Initialize runs on both structures before any field is assigned, so members this method
        ' never sets keep the values it gives.
        Dim ys As ysStructure = New ysStructure
        Dim jk As jkStructure = New jkStructure

        ys.Initialize()
        jk.Initialize()

        ys.Code = cdR.ysCode
        ' The yj statement later splits this on fixed positions with Left(…, 2) and Mid(…, 3, 2).
        ' Both parts must therefore be two characters. For example, "AB" + "CD" gives "ABCD",
        ' which splits back to "AB" and "CD"; a one-character hCode would shift the split.
        ys.hmCode = cdR.hCode + cdR.mCode
        ys.Yakgu = cdR.DrugType
        ys.sutakGu = "00"
        ys.Yoyangno = ""
        ys.Bunryu = ""
        ys.Danwi = ""
        ys.DCode = ""
        ys.Haesu = 1
        ys.Ilto = 1
        ys.Day = 1
        ys.buCode = cdR.buCode
        ys.skCode = ""
        ys.Jungji = ""
        ys.Yewe = ""
        ys.gmCode = ""
        ys.Amp = ""
        ys.DayCheck = ""
        ys.HaesuCheck = ""
        ys.Yongbup = ""
        ys.Jobang = ""
        ys.Chamgo = ""
        ys.Sungbun = ""
        ys.Username = ""
        ys.Minwg = ""
        ys.Maxwg = ""
        ys.Addwg = ""
        ys.MinIlto = 0
        ys.AddIlto = 0
        ys.WeChk = ""
        ys.Jinchal = ""
        ys.MaxIlto = 0
        ys.Etc1 = ""
        ys.Etc2 = ""
        ' Packs nine flags into fixed positions with zero padding: 1+2+1+2+1+3+1+1+1 = 13
        ' characters when each flag has one character. With the defaults the result is thirteen
        ' "0"s, and lDrg = "1" gives "1" followed by twelve "0"s.
        ys.Etc3 = cdR.lDrg + "00" + cdR.wDrg + "00" + cdR.jaboNot + "000" + cdR.Drg + cdR.gIndex + cdR.Np
        ys.Etc4 = cdR.notJumsu
        ys.Etc5 = ""
        ys.Etc6 = ""

        ' REPLACE INTO removes any row with the same primary or unique key before it inserts, so
        ' saving the same code again overwrites the earlier row instead of failing.
        Dim strSQL As String = " REPLACE INTO ys "
        strSQL += " ( ys_code, ys_hmcode, ys_yakgu, ys_sutakgu, ys_yoyangno, ys_bunryu, ys_danwi, ys_dcode, ys_haesu, ys_ilto, ys_day, ys_bucode, ys_skcode, ys_jungji, ys_yewe, "
        strSQL += " ys_gmcode, ys_amp, ys_daycheck, ys_haesucheck, ys_yongbup, ys_jobang, ys_chamgo, ys_sungbun, ys_username, ys_minwg, ys_maxwg, ys_addwg, ys_minilto, ys_addilto, "
        strSQL += " ys_wechk, ys_etc1, ys_etc2, ys_etc3, ys_jinchal, ys_maxilto, ys_etc4, ys_etc5, ys_etc6 ) "
        strSQL += " VALUES ( "

        strSQL += " '" & SqlText(ys.Code) & "', '" & SqlText(ys.hmCode) & "', '" & SqlText(ys.Yakgu) & "', '" & ys.sutakGu & "', '" & ys.Yoyangno & "', '" & ys.Bunryu & "', '" & ys.Danwi & "', '" & ys.DCode & "', "
        strSQL += " '" & ys.Haesu & "', '" & ys.Ilto & "', '" & ys.Day & "', '" & SqlText(ys.buCode) & "', '" & ys.skCode & "', '" & ys.Jungji & "', '" & ys.Yewe & "', '" & ys.gmCode & "', '" & ys.Amp & "', "
        strSQL += " '" & ys.DayCheck & "', '" & ys.HaesuCheck & "', '" & ys.Yongbup & "', '" & ys.Jobang & "', '" & ys.Chamgo & "', '" & ys.Sungbun & "', '" & ys.Username & "', '" & ys.Minwg & "', "
        strSQL += " '" & ys.Maxwg & "', '" & ys.Addwg & "', '" & ys.MinIlto & "', '" & ys.AddIlto & "', '" & ys.WeChk & "', '" & ys.Etc1 & "', '" & ys.Etc2 & "', '" & SqlText(ys.Etc3) & "', '" & ys.Jinchal & "', "
        ' MaxIlto is the only value written without quotes. The other numbers are quoted and left
        ' for MySQL to convert.
        strSQL += " " & ys.MaxIlto & ", '" & SqlText(ys.Etc4) & "', '" & ys.Etc5 & "', '" & ys.Etc6 & "' ) "
        My_EXECUTE(myCon, strSQL, WSREC.DBDir)

        jk.Code = ys.Code
        jk.Ymd = cdR.Ymd
        jk.yCode = cdR.yCode
        jk.korMyung = cdR.korMyung
        ' jk_engmyung receives the Korean name, and the English name from the record is stored in
        ' engName.
        jk.engMyung = cdR.korMyung
        jk.engName = cdR.engMyung
        jk.Tejang = cdR.Tejang
        ' The record's single Gasan and Category values are copied to all three bo, jb and sj
        ' variants.
        jk.boGasan = cdR.Gasan
        jk.jbGasan = cdR.Gasan
        jk.sjGasan = cdR.Gasan
        jk.GhCheck = ""
        ' A trimmed "1" becomes "Y" and any other value leaves "". The Ilban, Hyungbu, Quality,
        ' Sunghyung and ER checks below store "1" instead of "Y".
        If Trim(cdR.Gonghyu) = "1" Then jk.GhCheck = "Y"
        jk.SmCheck = ""
        If Trim(cdR.Simya) = "1" Then jk.SmCheck = "Y"
        jk.NaiCheck = ""
        If Trim(cdR.InternalFlag) = "1" Then jk.NaiCheck = "Y"
        jk.NoinCheck = ""
        If Trim(cdR.Noin) = "1" Then jk.NoinCheck = "Y"
        jk.XrayCheck = ""
        If Trim(cdR.Xray) = "1" Then jk.XrayCheck = "Y"
        jk.MaCheck = ""
        jk.yCodeCheck = ""
        jk.BoDanga = 0
        jk.BoKDanga = 0
        jk.BoSDanga = 0
        jk.jbDanga = 0
        jk.JbKDanga = 0
        jk.JbSDanga = 0
        jk.IlDanga = 0
        jk.Extend = ""
        If Trim(cdR.Ilban) = "1" Then jk.Extend = "1"
        jk.Daeche = ""
        If Trim(cdR.Hyungbu) = "1" Then jk.Daeche = "1"
        jk.Username = ""
        jk.AddPct = 0
        jk.MinusPct = 0
        jk.Dur = ""
        If Trim(cdR.Quality) = "1" Then jk.Dur = "1"
        jk.Age = ""
        jk.ageDanwi = ""
        jk.Etc1 = ""
        jk.Etc2 = ""
        If Trim(cdR.Sunghyung) = "1" Then jk.Etc2 = "1"
        jk.Etc3 = ""
        If Trim(cdR.ER) = "1" Then jk.Etc3 = "1"
        jk.boGu = cdR.Category
        jk.jbGu = cdR.Category
        jk.sjGu = cdR.Category
        jk.Multiple = cdR.Multiple

        ' In this method Etc4 is always "0", and Etc5 stays "0" unless the condition below holds.
        jk.Etc4 = "0"
        jk.Etc5 = "0"

        ' Etc5 becomes "1" only when yCode is exactly five characters long and Neuro is "1". A
        ' four- or six-character yCode keeps "0" even when Neuro is set.
        If Len(jk.yCode) = 5 And Trim(cdR.Neuro) = "1" Then
            jk.Etc5 = "1"
        End If

        jk.BoDanga = cdR.Danga
        ' DrugType "1" or "2" selects the second rates with 2 as RoundD's digit argument; any
        ' other value selects the first rates with 0. For example, with Danga 1000 and a J rate of
        ' 1.5, the product is 1500 and that value is passed to RoundD.
        If Trim(ys.Yakgu) = "1" Or Trim(ys.Yakgu) = "2" Then
            jk.jbDanga = RoundD(jk.BoDanga * cdR.RateJ2, 2, False, "")
            jk.IlDanga = RoundD(jk.BoDanga * cdR.RateI2, 2, False, "")
        Else
            jk.jbDanga = RoundD(jk.BoDanga * cdR.RateJ1, 0, False, "")
            jk.IlDanga = RoundD(jk.BoDanga * cdR.RateI1, 0, False, "")
        End If

        strSQL = " REPLACE INTO jk "
        strSQL += " ( jk_code, jk_ymd, jk_ycode, jk_kormyung, jk_engmyung, jk_engname, jk_tejang, jk_bogu, jk_bogasan, jk_jbgu, jk_jbgasan, jk_sjgu, jk_sjgasan, jk_gHcheck, jk_smcheck, "
        strSQL += " jk_naicheck, jk_xraycheck, jk_macheck, jk_ycodecheck, jk_bodanga, jk_bokdanga, jk_bosdanga, jk_jbdanga, jk_jbkdanga, jk_jbsdanga, jk_ildanga, jk_noincheck, "
        strSQL += " jk_extend, jk_daeche, jk_username, jk_addPct, jk_minusPct, jk_dur, jk_age, jk_agedanwi, jk_etc1, jk_etc2, jk_etc3, jk_multiple, jk_etc4, jk_etc5 ) "
        strSQL += " VALUES ( "

        strSQL += " '" & SqlText(jk.Code) & "', '" & SqlText(jk.Ymd) & "', '" & SqlText(jk.yCode) & "', '" & SqlText(jk.korMyung) & "', '" & SqlText(jk.engMyung) & "', '" & SqlText(jk.engName) & "', '" & jk.Tejang & "', '" & SqlText(jk.boGu) & "', '" & SqlText(jk.boGasan) & "', "
        strSQL += " '" & SqlText(jk.jbGu) & "', '" & SqlText(jk.jbGasan) & "', '" & SqlText(jk.sjGu) & "', '" & SqlText(jk.sjGasan) & "', '" & jk.GhCheck & "', '" & jk.SmCheck & "', '" & jk.NaiCheck & "', '" & jk.XrayCheck & "', "
        ' The k and s price columns are written as the literal "0" and do not read the jk fields.
        strSQL += " '" & jk.MaCheck & "', '" & jk.yCodeCheck & "', '" & jk.BoDanga & "', '" & "0" & "', '" & "0" & "', '" & jk.jbDanga & "', '" & "0" & "', '" & "0" & "', '" & jk.IlDanga & "', '" & jk.NoinCheck & "', '" & jk.Extend & "', "
        strSQL += " '" & jk.Daeche & "', '" & jk.Username & "', '" & jk.AddPct & "', '" & jk.MinusPct & "', '" & jk.Dur & "', '" & jk.Age & "', '" & jk.ageDanwi & "', '" & jk.Etc1 & "', "
        strSQL += " '" & jk.Etc2 & "', '" & jk.Etc3 & "', '" & SqlText(jk.Multiple) & "', '" & jk.Etc4 & "', '" & jk.Etc5 & "' ) "
        My_EXECUTE(myCon, strSQL, WSREC.DBDir)

        ' Must run after ys and jk are filled, because each value comes from one of those two
        ' structures. The hCode and mCode columns are cut back out of hmCode.
        strSQL = " REPLACE INTO yj "
        strSQL += " ( ys_code, jk_ycode, jk_kormyung, ys_hcode, ys_mcode, jk_bodanga, jk_tejang, ys_yewe, jk_bogu, jk_bogasan, jk_ymd, ys_jungji, ys_bunryu, ys_yakgu, ys_wechk, ys_etc1, "
        strSQL += " ys_etc2, ys_jinchal, ys_etc3, ys_etc4, jk_engname ) "
        strSQL += " VALUES ( "

        strSQL += " '" & SqlText(ys.Code) & "', '" & SqlText(jk.yCode) & "', '" & SqlText(jk.korMyung) & "', '" & SqlText(Microsoft.VisualBasic.Left(ys.hmCode, 2)) & "', "
        strSQL += " '" & SqlText(Microsoft.VisualBasic.Mid(ys.hmCode, 3, 2)) & "', '" & jk.BoDanga & "', "
        strSQL += " '" & jk.Tejang & "', '" & ys.Yewe & "', '" & SqlText(jk.boGu) & "', '" & SqlText(jk.boGasan) & "', '" & SqlText(jk.Ymd) & "', '" & ys.Jungji & "', '" & ys.Bunryu & "', "
        strSQL += " '" & SqlText(ys.Yakgu) & "', '" & ys.WeChk & "', '" & ys.Etc1 & "', '" & ys.Etc2 & "', '" & ys.Jinchal & "', '" & SqlText(ys.Etc3) & "', '" & SqlText(ys.Etc4) & "', '" & SqlText(jk.engName) & "' ) "
        My_EXECUTE(myCon, strSQL, WSREC.DBDir)
        ' True is returned once the third statement has been sent. Nothing returned by My_EXECUTE
        ' is inspected here.
        Return True
    End Function
End Class
