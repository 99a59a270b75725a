Imports pelnodexModCommon

Partial Public Class frmPaymentBatchList

    ''' <summary>
    ''' Its signature matches updatePBmethod, so that method can be wrapped as a Callback and passed
    ''' where a parameterless delegate is expected.
    ''' </summary>
    Private Delegate Sub Callback()

    ''' <summary>Repaints the progress bar while the list is being filled.</summary>
    Private Sub updatePBmethod()
        ' Refresh repaints the bar at once rather than waiting for queued paint messages, so it
        ' shows progress even while the message queue is not being pumped.
        bar.Refresh()
    End Sub

    ''' <summary>The end date of the last bill calculated for the admission (yyyyMMdd, "" if none).</summary>
    Private Function lastDateSeek(Chart As String, Ibymd As String) As String
        ' MAX over no matching rows yields NULL, FirstOrDefault turns that into Nothing, and
        ' appending "" gives the empty string. The anonymous type's property names fill @Chart and
        ' @Ibymd. The <> '1' test also drops rows whose snb_dc is NULL.
        Return DpQuery(Of String)(myCon, "SELECT MAX(snb_lymd) FROM snbatch WHERE snb_chart = @Chart AND snb_ibymd = @Ibymd AND snb_dc <> '1'", New With {Chart, Ibymd}, WSREC.DBDir).FirstOrDefault() & ""
    End Function

    ''' <summary>The start date of the oldest bill of the admission still unpaid (yyyyMMdd, "" if none).</summary>
    Private Function restDateSeek(Chart As String, Ibymd As String) As String
        Dim sql As String = "SELECT MIN(snb_fymd) FROM snbatch WHERE snb_chart = @Chart AND snb_ibymd = @Ibymd AND snb_dc <> '1' "
        ' The setting is compared upper-cased, so "y" counts as "Y".
        If UCase(WSREC.Setup251) = "Y" Then
            ' With the setting on, only the main balance decides. A bill with snb_restkumak 0 and
            ' snb_carerest 5000 is ignored here but counted by the other branch.
            sql &= " AND ( snb_check <> '2' AND snb_restkumak > 0 ) "
        Else
            ' Without the setting, a bill is still open if either its main balance or its care
            ' balance is positive and its matching check column is not '2'.
            sql &= " AND ( ( snb_check <> '2' AND snb_restkumak > 0 ) OR ( snb_carecheck <> '2' AND snb_carerest > 0 ) ) "
        End If
        ' This has the same empty-result handling as lastDateSeek: no open bill gives "".
        Return DpQuery(Of String)(myCon, sql, New With {Chart, Ibymd}, WSREC.DBDir).FirstOrDefault() & ""
    End Function

End Class

''' <summary>One admission's yearly payment status, one row of consultdb.snb_stat (property = column).</summary>
Public Class SnbStatModel
    ''' <summary>
    ''' SnbStatRepository.SaveAll builds its column list from these property names by reflection.
    ''' Each property must therefore match a snb_stat column, and any new property becomes a column
    ''' in the insert.
    ''' </summary>
    Public Property Chart As String : Public Property Sex As String : Public Property Yuhyung As String : Public Property Yuhyungname As String : Public Property Jongbl As String
    Public Property Jongblname As String : Public Property Jinchal As String : Public Property Doctor As String : Public Property Dong As String : Public Property Sil As String
    Public Property Ibymd As String : Public Property Teymd As String : Public Property Guardianname1 As String : Public Property Guardiantel1 As String : Public Property Guardianname2 As String
    Public Property Guardiantel2 As String : Public Property Snkind As String : Public Property Chamgo As String : Public Property Nowmiymd As String : Public Property Nowmisymd As String
    Public Property Year As Integer : Public Property Yjcost As Double : Public Property Nowmicost As Decimal : Public Property Prevyearmicost As Decimal
    ''' <summary>
    ''' Each numbered slot from 1 to 12 is its own property and so its own column. There is no
    ''' collection here; a thirteenth slot would need new properties and columns.
    ''' </summary>
    Public Property Symd1 As String : Public Property Symd2 As String : Public Property Symd3 As String : Public Property Symd4 As String : Public Property Symd5 As String : Public Property Symd6 As String
    Public Property Symd7 As String : Public Property Symd8 As String : Public Property Symd9 As String : Public Property Symd10 As String : Public Property Symd11 As String : Public Property Symd12 As String
    Public Property Eymd1 As String : Public Property Eymd2 As String : Public Property Eymd3 As String : Public Property Eymd4 As String : Public Property Eymd5 As String : Public Property Eymd6 As String
    Public Property Eymd7 As String : Public Property Eymd8 As String : Public Property Eymd9 As String : Public Property Eymd10 As String : Public Property Eymd11 As String : Public Property Eymd12 As String
    Public Property Chamgo1 As String : Public Property Chamgo2 As String : Public Property Chamgo3 As String : Public Property Chamgo4 As String : Public Property Chamgo5 As String : Public Property Chamgo6 As String
    Public Property Chamgo7 As String : Public Property Chamgo8 As String : Public Property Chamgo9 As String : Public Property Chamgo10 As String : Public Property Chamgo11 As String : Public Property Chamgo12 As String
    Public Property Snymd1 As String : Public Property Snymd2 As String : Public Property Snymd3 As String : Public Property Snymd4 As String : Public Property Snymd5 As String : Public Property Snymd6 As String
    Public Property Snymd7 As String : Public Property Snymd8 As String : Public Property Snymd9 As String : Public Property Snymd10 As String : Public Property Snymd11 As String : Public Property Snymd12 As String
    Public Property Cost1 As Decimal : Public Property Cost2 As Decimal : Public Property Cost3 As Decimal : Public Property Cost4 As Decimal : Public Property Cost5 As Decimal : Public Property Cost6 As Decimal
    Public Property Cost7 As Decimal : Public Property Cost8 As Decimal : Public Property Cost9 As Decimal : Public Property Cost10 As Decimal : Public Property Cost11 As Decimal : Public Property Cost12 As Decimal
    Public Property Snkumak1 As Decimal : Public Property Snkumak2 As Decimal : Public Property Snkumak3 As Decimal : Public Property Snkumak4 As Decimal : Public Property Snkumak5 As Decimal : Public Property Snkumak6 As Decimal
    Public Property Snkumak7 As Decimal : Public Property Snkumak8 As Decimal : Public Property Snkumak9 As Decimal : Public Property Snkumak10 As Decimal : Public Property Snkumak11 As Decimal : Public Property Snkumak12 As Decimal
    Public Property Dckumak1 As Decimal : Public Property Dckumak2 As Decimal : Public Property Dckumak3 As Decimal : Public Property Dckumak4 As Decimal : Public Property Dckumak5 As Decimal : Public Property Dckumak6 As Decimal
    Public Property Dckumak7 As Decimal : Public Property Dckumak8 As Decimal : Public Property Dckumak9 As Decimal : Public Property Dckumak10 As Decimal : Public Property Dckumak11 As Decimal : Public Property Dckumak12 As Decimal
    Public Property Mikumak1 As Decimal : Public Property Mikumak2 As Decimal : Public Property Mikumak3 As Decimal : Public Property Mikumak4 As Decimal : Public Property Mikumak5 As Decimal : Public Property Mikumak6 As Decimal
    Public Property Mikumak7 As Decimal : Public Property Mikumak8 As Decimal : Public Property Mikumak9 As Decimal : Public Property Mikumak10 As Decimal : Public Property Mikumak11 As Decimal : Public Property Mikumak12 As Decimal
End Class

''' <summary>Writes SnbStatModel rows into consultdb.snb_stat.</summary>
Public Class SnbStatRepository
    ''' <summary>
    ''' Calling this before SaveAll with the same year replaces that year's rows instead of adding
    ''' to them.
    ''' </summary>
    Public Shared Sub DeleteByYear(year As Integer)
        DpExecute(myCon, "DELETE FROM snb_stat WHERE year = @year", New With {year}, "consultdb")
    End Sub

    Public Shared Sub SaveAll(list As List(Of SnbStatModel))
        Dim cols As String() = GetType(SnbStatModel).GetProperties().Select(Function(p) p.Name).ToArray()
        ' The column list and the parameter list come from the same array, so they stay aligned in
        ' whatever order reflection returns. For properties Chart and Sex the text reads "INSERT
        ' INTO snb_stat (Chart,Sex,...) VALUES (@Chart,@Sex,...)". The list itself is passed as
        ' the parameter argument.
        DpExecute(myCon, "INSERT INTO snb_stat (" & String.Join(",", cols) & ") VALUES (@" & String.Join(",@", cols) & ")", list, "consultdb")
    End Sub
End Class

''' <summary>The doctors of table doctor, to find a doctor's name by code on a date.</summary>
Public Class DoctorData
    Public Class DoctorModel
        ''' <summary>
        ''' SetData's column aliases fill these fields by name, so renaming a field also requires
        ''' changing its alias. The dates are yyyyMMdd strings, and a blank jungji means no stop
        ''' date.
        ''' </summary>
        Public code As String, name As String, ymd As String, jungji As String
    End Class

    Public Class Find
        Private ReadOnly findType As DoctorFindType
        ''' <summary>
        ''' The list starts out empty, so calling GetDoctorModel before SetData returns an empty
        ''' model instead of failing.
        ''' </summary>
        Private doctors As New List(Of DoctorModel)

        Public Sub New(findType As DoctorFindType)
            Me.findType = findType
        End Sub

        ''' <summary>Loads every doctor row (All: stopped ones too), newest start date first.</summary>
        Public Sub SetData()
            ' The descending order matters, because GetDoctorModel takes the first match and so
            ' picks the newest start date that is not after the date asked for.
            doctors = DpQuery(Of DoctorModel)(myCon, "SELECT doctor_code AS code, doctor_myung AS name, doctor_ymd AS ymd, doctor_jungji AS jungji FROM doctor ORDER BY doctor_ymd DESC", Nothing, WSREC.DBDir).ToList()
        End Sub

        ''' <summary>The doctor with that code in force on ymd; an empty model (name Nothing) if none.</summary>
        Public Function GetDoctorModel(code As String, ymd As String) As DoctorModel
            ' The yyyyMMdd strings compare correctly as text. For example, code D1 has rows
            ' starting 20230101 and 20200101 with no stop date. Asking for 20220615 skips the 2023
            ' row and returns the 2020 row. A stop date equal to ymd still matches, and appending
            ' "" makes a Nothing jungji count as blank.
            Return If(doctors.FirstOrDefault(Function(d) d.code = code AndAlso d.ymd <= ymd AndAlso (d.jungji & "" = "" OrElse d.jungji >= ymd)), New DoctorModel)
        End Function
    End Class
End Class

Public Enum DoctorFindType
    All
End Enum
