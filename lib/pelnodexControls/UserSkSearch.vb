Imports pelnodexModCommon.modCommon

Namespace pelnodexControls
    ''' <summary>
    ''' The diagnosis search panel: each diagnosis code (sknames) with its name in force on a date.
    ''' </summary>
    Public Class UserSkSearch
        Inherits SearchPanel

        Public Structure skStruct
            Public Code As String
            Public Myung As String
        End Structure

        Public Event CellDoubleClick(sk As skStruct)

        ''' <summary>Loads the codes with the name of their latest date on or before Ymd; nameKind 0 shows the Korean name, else the English one.</summary>
        Public Sub ListLoad(Ymd As String, Hanbang As Boolean, nameKind As Integer)
            Dim sql As String = ""
            sql &= " SELECT skn_code, " & If(nameKind = 0, "skn_kormyung", "skn_engmyung") & " AS skn_myung FROM sknames "
            sql &= " WHERE skn_ymd <= @Ymd ORDER BY skn_code, skn_ymd DESC, skn_ilyun "
            Dim dt As DataTable = DpTable(myCon, sql, New With {Ymd}, WSREC.DBDir)
            Dim seen As New HashSet(Of String)
            For Each r As DataRow In dt.Select()
                If Not seen.Add(r("skn_code") & "") Then dt.Rows.Remove(r)
            Next
            ShowList(dt, "상병코드", "상병명")
        End Sub

        Protected Overrides Sub Pick(row As DataRow)
            RaiseEvent CellDoubleClick(New skStruct With {.Code = Trim(row("skn_code") & ""), .Myung = Trim(row("skn_myung") & "")})
        End Sub
    End Class
End Namespace
