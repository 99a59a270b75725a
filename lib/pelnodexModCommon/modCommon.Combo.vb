Imports MySql.Data.MySqlClient

Namespace pelnodexModCommon
    ' The combo fillers and the doctor/department look-ups of the receipt screens.
    Partial Public Module modCommon

        ''' <summary>The business unit of room jinchal on ymd.</summary>
        Public Function DoctorSaupSeek3(jinchal As String, ymd As String) As String
            Dim dt = DpTable(myCon, "SELECT doctor_saup FROM doctor WHERE doctor_code = @jinchal AND" & DoctorOnDay & "ORDER BY doctor_ymd DESC", New With {jinchal, ymd}, WSREC.DBDir)
            If dt.Rows.Count = 0 Then Return ""
            Return Trim(dt.Rows(0)(0) & "")
        End Function

        ''' <summary>The department code of room jinchal on ymd.</summary>
        Public Function doctorKwamokSeek(jinchal As String, ymd As String) As String
            Return KwamokSeek(myCon, jinchal, ymd)
        End Function

        ''' <summary>The name of department kwamok (code table kt, group 16).</summary>
        Public Function KwamokNameSeek(con As MySqlConnection, kwamok As String) As String
            Dim dt = DpTable(con, "SELECT kt_myung FROM kt WHERE kt_code = @code", New With {.code = "16" & Trim(kwamok & "")}, WSREC.DBDir)
            If dt.Rows.Count = 0 Then Return ""
            Return Trim(dt.Rows(0)(0) & "")
        End Function

        ''' <summary>The doctor's name of room jinchal on ymd.</summary>
        Public Function doctorNameSeek(jinchal As String, ymd As String) As String
            Return jinchalMyungSeek(jinchal, ymd)
        End Function

        ''' <summary>
        ''' Fills the room combo with the rooms in force on ymd as "code name" (the screens read the code
        ''' from the first two characters); allItem puts "   전체" first. integrated (the unit's kSetup11,
        ''' 통합사업소) lists the rooms of the integrated units, otherwise those of the other units.
        ''' </summary>
        Public Sub jinchalComboSet1(ymd As String, cmb As ComboBox, allItem As Boolean, integrated As Boolean)
            ' The whole key (code, ymd) is read: DpTable's DataTable.Load merges rows that share the key it sees.
            Dim dt = DpTable(myCon, "SELECT doctor_code, doctor_ymd, doctor_myung, doctor_saup FROM doctor WHERE" & DoctorOnDay & "ORDER BY doctor_code, doctor_ymd DESC", New With {ymd}, WSREC.DBDir)
            cmb.Items.Clear()
            If allItem Then cmb.Items.Add("   전체")
            Dim last As String = Nothing
            For Each r As DataRow In dt.Rows
                Dim code As String = Trim(r("doctor_code") & "")
                ' A room's newest row comes first; its older rows are skipped.
                If code = last Then Continue For
                last = code
                If (UCase(WKSREC(CInt(Val(r("doctor_saup") & ""))).kSetup11) = "Y") <> integrated Then Continue For
                cmb.Items.Add(code & " " & Trim(r("doctor_myung") & ""))
            Next
        End Sub

        ''' <summary>Fills the business-unit combo with the units of the doctor table as "01 사업자" (the code is the first two characters).</summary>
        Public Sub ComboSaupSet(cmb As ComboBox)
            cmb.Items.Clear()
            For Each r As DataRow In My_SELECT(myCon, "SELECT DISTINCT doctor_saup FROM doctor WHERE doctor_saup <> '' ORDER BY doctor_saup", WSREC.DBDir).Rows
                cmb.Items.Add(Trim(r("doctor_saup") & "") & " 사업자")
            Next
        End Sub

        ''' <summary>
        ''' Binds the payment-type combo (value = sunapGu, text "1. 외래수납"): outpatient (weibgu "2")
        ''' 1 and 5, inpatient 2 to 5; misu adds 6 미수.
        ''' </summary>
        Public Sub SunapComboSet(cmb As ComboBox, weibgu As String, misu As Boolean)
            Dim iList As New Dictionary(Of String, String)
            If Trim(weibgu) = "2" Then
                iList.Add("1", "1. 외래수납")
                iList.Add("5", "5. 환불")
            Else
                iList.Add("2", "2. 퇴원수납")
                iList.Add("3", "3. 중간수납")
                iList.Add("4", "4. 보증금")
                iList.Add("5", "5. 환불")
            End If
            If misu Then iList.Add("6", "6. 미수")
            cmb.DataSource = New BindingSource(iList, Nothing)
            cmb.DisplayMember = "Value"
            cmb.ValueMember = "Key"
        End Sub

    End Module
End Namespace
