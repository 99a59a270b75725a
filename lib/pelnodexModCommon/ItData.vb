Namespace pelnodexModCommon

    ''' <summary>Reads of the admissions table it.</summary>
    Public Class ItData

        ''' <summary>The it columns read by GetModel.</summary>
        Public Class ItModel
            Public gubun As String = ""
        End Class

        ''' <summary>The first it row matching whereTail (" AND ..."), read as columns; an empty model when none does.</summary>
        Public Shared Function GetModel(columns As String, whereTail As String) As ItModel
            Dim m As New ItModel
            Dim dt = My_SELECT(myCon, "SELECT " & columns & " FROM it WHERE 1=1 " & whereTail & " LIMIT 1", WSREC.DBDir)
            If dt.Rows.Count > 0 AndAlso dt.Columns.Contains("it_gubun") Then m.gubun = Trim(dt.Rows(0)("it_gubun") & "")
            Return m
        End Function

    End Class

End Namespace
