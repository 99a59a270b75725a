Namespace pelnodexModCommon

    ''' <summary>Records of the price lists (suga, yakga, jaeryo) and of the local charge codes (ys, jk).</summary>
    Public Module clsStructure

        ''' <summary>A row of suga (HIRA fee list).</summary>
        Public Structure sugaStructure
            ''' <summary>
            ''' Each field is filled by suReadFromDr from the matching su_ column (Code from
            ''' su_code, lDanga from su_ldanga). Jumsu, Danga and lDanga are the only numeric
            ''' fields. Adding a field here needs a matching line in the reader, or it stays
            ''' Nothing.
            ''' </summary>
            Public Code As String, Ymd As String, korMyung As String, engMyung As String, Sanmyung As String
            Public Jumsu As Double, Danga As Double, lDanga As Double
            Public hCode As String, mCode As String, Gasan As String, Susul As String, Gu As String, Multiple As String
            Public Gonghyu As String, Simya As String, Nai As String, Noin As String, Xray As String, Ilban As String
            Public Hyungbu As String, Quality As String, Sunghyung As String, ER As String, Neuro As String
            Public lDrg As String, wDrg As String, Drg As String, Np As String, jaboNot As String, gIndex As String, spCode As String
        End Structure

        ''' <summary>A row of yakga (drug price list).</summary>
        Public Structure yakgaStructure
            ''' <summary>
            ''' Filled field for field by yaReadFromDr from the ya_ columns. Danga and Tejang are
            ''' read through Val, and the rest are trimmed text.
            ''' </summary>
            Public Code As String, Ymd As String, Myung As String, Danga As Double, Tejang As Double
            Public Sungbun As String, Gu As String, Multiple As String, Bunryu As String, Toyeo As String, Yewe1 As String
        End Structure

        ''' <summary>A row of jaeryo (material price list).</summary>
        Public Structure jaeryoStructure
            ''' <summary>
            ''' Filled by jaReadFromDr from columns prefixed ij_, so a query feeding it must name
            ''' them that way.
            ''' </summary>
            Public Code As String, Ymd As String, Myung As String, Danga As Double, Gupyeo As String, Multiple As String
        End Structure

        ''' <summary>A local charge code (ys).</summary>
        Public Structure ysStructure
            ''' <summary>
            ''' This has no reader in this module. A New ysStructure leaves every String field
            ''' Nothing until Initialize runs, so callers that call string methods on a field need
            ''' Initialize first.
            ''' </summary>
            Public Code As String, hmCode As String, Yakgu As String, sutakGu As String, Yoyangno As String, Bunryu As String
            Public Danwi As String, DCode As String, Haesu As Double, Ilto As Double, Day As Double, buCode As String
            Public skCode As String, Jungji As String, Yewe As String, gmCode As String, Amp As String, DayCheck As String
            Public HaesuCheck As String, Yongbup As String, Jobang As String, Chamgo As String, Sungbun As String, Username As String
            Public Minwg As String, Maxwg As String, Addwg As String, MinIlto As Double, AddIlto As Double, WeChk As String
            Public Jinchal As String, MaxIlto As Double, Etc1 As String, Etc2 As String, Etc3 As String, Etc4 As String, Etc5 As String, Etc6 As String

            ''' <summary>
            ''' Resets all 38 fields, in their declaration order: text to "" and numbers to 0. A
            ''' field added to the declarations must also be added here, or it keeps its old value
            ''' across a reuse of the same variable.
            ''' </summary>
            Public Sub Initialize()
                Code = "" : hmCode = "" : Yakgu = "" : sutakGu = "" : Yoyangno = "" : Bunryu = ""
                Danwi = "" : DCode = "" : Haesu = 0 : Ilto = 0 : Day = 0 : buCode = ""
                skCode = "" : Jungji = "" : Yewe = "" : gmCode = "" : Amp = "" : DayCheck = ""
                HaesuCheck = "" : Yongbup = "" : Jobang = "" : Chamgo = "" : Sungbun = "" : Username = ""
                Minwg = "" : Maxwg = "" : Addwg = "" : MinIlto = 0 : AddIlto = 0 : WeChk = ""
                Jinchal = "" : MaxIlto = 0 : Etc1 = "" : Etc2 = "" : Etc3 = "" : Etc4 = "" : Etc5 = "" : Etc6 = ""
            End Sub
        End Structure

        ''' <summary>A dated price row of a local charge code (jk).</summary>
        Public Structure jkStructure
            ''' <summary>
            ''' Unlike ysStructure, this carries Ymd, so one Code can have several dated rows. The
            ''' Danga, Pct and Tejang fields are the Doubles.
            ''' </summary>
            Public Code As String, Ymd As String, yCode As String, korMyung As String, engMyung As String, engName As String
            Public Tejang As Double, boGu As String, boGasan As String, jbGu As String, jbGasan As String, sjGu As String, sjGasan As String
            Public GhCheck As String, SmCheck As String, NaiCheck As String, XrayCheck As String, MaCheck As String, yCodeCheck As String
            Public BoDanga As Double, BoKDanga As Double, BoSDanga As Double, jbDanga As Double, JbKDanga As Double, JbSDanga As Double
            Public IlDanga As Double, NoinCheck As String, Extend As String, Daeche As String, Username As String
            Public AddPct As Double, MinusPct As Double, Dur As String, Age As String, ageDanwi As String
            Public Etc1 As String, Etc2 As String, Etc3 As String, Multiple As String, Etc4 As String, Etc5 As String

            ''' <summary>
            ''' Clears all 41 fields in declaration order. This matters because a structure is
            ''' copied on assignment, so a reused local keeps the previous row's values until it is
            ''' reset.
            ''' </summary>
            Public Sub Initialize()
                Code = "" : Ymd = "" : yCode = "" : korMyung = "" : engMyung = "" : engName = ""
                Tejang = 0 : boGu = "" : boGasan = "" : jbGu = "" : jbGasan = "" : sjGu = "" : sjGasan = ""
                GhCheck = "" : SmCheck = "" : NaiCheck = "" : XrayCheck = "" : MaCheck = "" : yCodeCheck = ""
                BoDanga = 0 : BoKDanga = 0 : BoSDanga = 0 : jbDanga = 0 : JbKDanga = 0 : JbSDanga = 0
                IlDanga = 0 : NoinCheck = "" : Extend = "" : Daeche = "" : Username = ""
                AddPct = 0 : MinusPct = 0 : Dur = "" : Age = "" : ageDanwi = ""
                Etc1 = "" : Etc2 = "" : Etc3 = "" : Multiple = "" : Etc4 = "" : Etc5 = ""
            End Sub
        End Structure

        ''' <summary>
        ''' Builds a sugaStructure from one row. The row must hold every su_ column named below,
        ''' since the DataRow indexer throws ArgumentException for a missing column. SELECT * from
        ''' the suga table satisfies this. The structure is returned by value, so the caller gets
        ''' its own copy.
        ''' </summary>
        Public Function suReadFromDr(dr As DataRow) As sugaStructure
            Dim r As New sugaStructure
            ' Concatenating with "" turns a DBNull cell into "" before Trim. Every text field
            ' therefore comes back as a string, never Nothing.
            r.Code = Trim(dr("su_code") & "") : r.Ymd = Trim(dr("su_ymd") & "")
            r.korMyung = Trim(dr("su_kormyung") & "") : r.engMyung = Trim(dr("su_engmyung") & "") : r.Sanmyung = Trim(dr("su_sanmyung") & "")
            ' Val reads the leading number of the text, and empty or non-numeric text gives 0. For
            ' example, su_danga "1520.5" gives 1520.5, and a NULL becomes "" and then 0.
            r.Jumsu = Val(dr("su_jumsu") & "") : r.Danga = Val(dr("su_danga") & "") : r.lDanga = Val(dr("su_ldanga") & "")
            r.hCode = Trim(dr("su_hcode") & "") : r.mCode = Trim(dr("su_mcode") & "") : r.Gasan = Trim(dr("su_gasan") & "")
            r.Susul = Trim(dr("su_susul") & "") : r.Gu = Trim(dr("su_gu") & "") : r.Multiple = Trim(dr("su_multiple") & "")
            r.Gonghyu = Trim(dr("su_gonghyu") & "") : r.Simya = Trim(dr("su_simya") & "") : r.Nai = Trim(dr("su_nai") & "")
            r.Noin = Trim(dr("su_noin") & "") : r.Xray = Trim(dr("su_xray") & "") : r.Ilban = Trim(dr("su_ilban") & "")
            r.Hyungbu = Trim(dr("su_hyungbu") & "") : r.Quality = Trim(dr("su_quality") & "") : r.Sunghyung = Trim(dr("su_sunghyung") & "")
            r.ER = Trim(dr("su_er") & "") : r.Neuro = Trim(dr("su_neuro") & "") : r.lDrg = Trim(dr("su_ldrg") & "")
            r.wDrg = Trim(dr("su_wdrg") & "") : r.Drg = Trim(dr("su_drg") & "") : r.Np = Trim(dr("su_np") & "")
            r.jaboNot = Trim(dr("su_jabonot") & "") : r.gIndex = Trim(dr("su_gindex") & "") : r.spCode = Trim(dr("su_spcode") & "")
            Return r
        End Function

        ''' <summary>
        ''' Same pattern as suReadFromDr for the ya_ columns. Every one of the 11 fields is set, so
        ''' no Initialize is needed.
        ''' </summary>
        Public Function yaReadFromDr(dr As DataRow) As yakgaStructure
            Dim r As New yakgaStructure
            r.Code = Trim(dr("ya_code") & "") : r.Ymd = Trim(dr("ya_ymd") & "") : r.Myung = Trim(dr("ya_myung") & "")
            ' Danga and Tejang pass through Val and become 0 when the cell is NULL or empty.
            r.Danga = Val(dr("ya_danga") & "") : r.Tejang = Val(dr("ya_tejang") & "") : r.Sungbun = Trim(dr("ya_sungbun") & "")
            r.Gu = Trim(dr("ya_gu") & "") : r.Multiple = Trim(dr("ya_multiple") & "") : r.Bunryu = Trim(dr("ya_bunryu") & "")
            r.Toyeo = Trim(dr("ya_toyeo") & "") : r.Yewe1 = Trim(dr("ya_yewe1") & "")
            Return r
        End Function

        ''' <summary>
        ''' Reads the six jaeryo fields from ij_ columns; a NULL text cell becomes "", and a NULL
        ''' ij_danga becomes 0.
        ''' </summary>
        Public Function jaReadFromDr(dr As DataRow) As jaeryoStructure
            Dim r As New jaeryoStructure
            ' Code, Ymd and Myung are trimmed, so trailing spaces from fixed-width columns do not
            ' reach comparisons made on the returned codes.
            r.Code = Trim(dr("ij_code") & "") : r.Ymd = Trim(dr("ij_ymd") & "") : r.Myung = Trim(dr("ij_myung") & "")
            r.Danga = Val(dr("ij_danga") & "") : r.Gupyeo = Trim(dr("ij_gupyeo") & "") : r.Multiple = Trim(dr("ij_multiple") & "")
            Return r
        End Function

    End Module

End Namespace
