Imports MySql.Data.MySqlClient
Imports pelnodexModCommon.modCommon

Namespace pelnodexVarSetup

    ''' <summary>
    ''' The user, workstation and business-unit records, and their reading from the settings tables
    ''' (wsrec, wksrec, baselist, users in the main database).
    ''' </summary>
    Public Class clsVarSetup

        Public Structure userRecord
            Public ID As String
            Public Name As String
            Public Part As String
            Public aDelete As String
            Public plogAuto As Double
            Public Sub Initialize()
                ID = "" : Name = "" : Part = "" : aDelete = "" : plogAuto = 0
            End Sub
        End Structure

        ''' <summary>Workstation settings (WSREC): databases, department flags, SetupNNN values.</summary>
        Public Structure wsRecord
            Public DBDir, JinryoDir, MisDir, EdiDir, Local, PMagam, SMagam, KumakRound, IlbanPer, JaboPer, accTypeDate As String
            Public IbwonYn, CityYn, HanbangYn, HanLocalYn, YakukYn, JusasilYn, GumsasilYn, IhakYn, XrayYn, PandokYn As Boolean
            Public Setup3, Setup18, Setup60, Setup61, Setup62, Setup63, Setup72, Setup84, Setup95, Setup96, Setup99, Setup100 As String
            Public Setup104, Setup118, Setup122, Setup158, Setup159, Setup160, Setup162, Setup170, Setup173, Setup189, Setup199 As String
            Public Setup219, Setup220, Setup221, Setup222, Setup230, Setup234, Setup237, Setup238, Setup242, Setup251 As String
        End Structure

        ''' <summary>Per business unit settings (WKSREC(saup)).</summary>
        Public Structure wksRecord
            Public Yoyangno, SaupNo, SangHo, Daepyo, Address, TelNo As String
            Public kSetup4, kSetup10, kSetup11, kSetup28 As String
        End Structure

        ''' <summary>Loads WSREC, WKSREC and BaseListR from the settings tables of con's database.</summary>
        Public Shared Sub SetupRead(con As MySqlConnection)
            Dim ws As ValueType = New wsRecord
            FieldBlank(ws)
            For Each r As DataRow In My_SELECT(con, "SELECT ws_key, ws_value FROM wsrec", "").Rows
                FieldSet(ws, r("ws_key") & "", r("ws_value") & "")
            Next
            WSREC = ws
            For i As Integer = 0 To UBound(WKSREC)
                Dim b As ValueType = WKSREC(i) : FieldBlank(b) : WKSREC(i) = b
            Next
            Dim dt As DataTable = My_SELECT(con, "SELECT wk_saup, wk_key, wk_value FROM wksrec ORDER BY wk_saup", "")
            For Each r As DataRow In dt.Rows
                Dim s As Integer = CInt(Val(r("wk_saup") & ""))
                If s > UBound(WKSREC) Then ReDim Preserve WKSREC(s)
                Dim wk As ValueType = WKSREC(s)
                If WKSREC(s).Yoyangno Is Nothing Then FieldBlank(wk)
                FieldSet(wk, r("wk_key") & "", r("wk_value") & "")
                WKSREC(s) = wk
            Next
            BaseListR = pelnodexModCommon.BaseListRecord.Read(con, WSREC.DBDir)
        End Sub

        ''' <summary>Reads the user row of id into usr; False when the id is empty or unknown.</summary>
        Public Shared Function UserRead(con As MySqlConnection, id As String, ByRef usr As userRecord) As Boolean
            usr.Initialize()
            If Trim(id) = "" Then Return False
            Dim dt As DataTable = DpTable(con, "SELECT * FROM users WHERE us_id = @id", New With {id}, WSREC.DBDir)
            If dt.Rows.Count = 0 Then Return False
            With dt.Rows(0)
                usr.ID = Trim(.Item("us_id") & "")
                usr.Name = Trim(.Item("us_name") & "")
                usr.Part = Trim(.Item("us_part") & "")
                usr.aDelete = Trim(.Item("us_adelete") & "")
            End With
            USERNAME = usr.ID
            Return True
        End Function

        ' Sets every String field of a boxed record to "".
        Friend Shared Sub FieldBlank(rec As ValueType)
            For Each f In rec.GetType().GetFields()
                If f.FieldType Is GetType(String) Then f.SetValue(rec, "")
            Next
        End Sub

        ' Sets the field named key of a boxed record from its text value.
        Friend Shared Sub FieldSet(rec As ValueType, key As String, value As String)
            Dim f = rec.GetType().GetField(Trim(key), Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
            If f Is Nothing Then Exit Sub
            If f.FieldType Is GetType(Boolean) Then
                f.SetValue(rec, InStr("|1|Y|T|TRUE|", "|" & UCase(Trim(value)) & "|") > 0)
            Else
                f.SetValue(rec, value)
            End If
        End Sub

    End Class

End Namespace
