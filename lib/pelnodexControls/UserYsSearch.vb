Imports pelnodexModCommon.modCommon

Namespace pelnodexControls
    ''' <summary>
    ''' The charge-code search panel: the hospital's codes (ys, hys for Korean medicine) with the
    ''' name and price in force on a date (jk). 비급여 keeps only non-covered codes (jk_bogu 3),
    ''' 원내 only in-house ones (ys_wechk not 1).
    ''' </summary>
    Public Class UserYsSearch
        Inherits SearchPanel

        Public Structure ysStruct
            Public Code As String
            Public Myung As String
            Public Danga As Double
        End Structure

        Public Event CellDoubleClick(ys As ysStruct)
        Public Property 비급여 As Boolean
        Public Property 원내 As Boolean

        ''' <summary>Loads the codes with their jk row of the latest date on or before Ymd.</summary>
        Public Sub ListLoad(Ymd As String, Hanbang As Boolean)
            Dim sql As String = ""
            sql &= " SELECT ys_code, jk_kormyung, jk_bodanga FROM " & If(Hanbang, "hys", "ys")
            sql &= " LEFT OUTER JOIN jk ON jk_code = ys_code AND jk_ymd = ( SELECT MAX(jk_ymd) FROM jk WHERE jk_code = ys_code AND jk_ymd <= @Ymd ) "
            sql &= " WHERE 1 = 1 "
            If 비급여 Then sql &= " AND jk_bogu = '3' "
            If 원내 Then sql &= " AND IFNULL(ys_wechk, '') <> '1' "
            sql &= " ORDER BY ys_code "
            ShowList(DpTable(myCon, sql, New With {Ymd}, WSREC.DBDir), "코드", "명칭", "단가")
        End Sub

        Protected Overrides Sub Pick(row As DataRow)
            RaiseEvent CellDoubleClick(New ysStruct With {.Code = Trim(row("ys_code") & ""), .Myung = Trim(row("jk_kormyung") & ""), .Danga = Val(row("jk_bodanga") & "")})
        End Sub
    End Class
End Namespace
