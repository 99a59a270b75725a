Imports MySql.Data.MySqlClient
Imports pelnodexModCommon.modCommon

Namespace pelnodexModCommon

    ''' <summary>
    ''' The settings tree (BaseListR): rows (group, item, value) of table baselist in the main database.
    ''' A Boolean item is on when its row exists with a value other than "0"/"N"; a String item is the value.
    ''' </summary>
    Public Class BaseListRecord

        Public Class 사용Record
            Public 사용 As Boolean
        End Class
        Public Class 개인정보동의Record
            Public 서면수취 As Boolean
        End Class
        Public Class 실손보험청구Record
            Public CIUse As String = ""
            Public CIcorpName As String = ""
            Public CIport As String = ""
            Public CIsms As String = ""
            Public SMSGubun As String = ""
        End Class

        Public 수납마감 As New 사용Record
        Public CardBase As New 사용Record
        Public consultDB As New 사용Record
        Public 개인정보동의 As New 개인정보동의Record
        Public 실손보험청구 As New 실손보험청구Record

        ' Reads the whole tree from db.baselist.
        Friend Shared Function Read(con As MySqlConnection, db As String) As BaseListRecord
            Dim r As New BaseListRecord
            Dim dt As DataTable = My_SELECT(con, "SELECT bl_group, bl_item, bl_value FROM baselist", db)
            For Each g In GetType(BaseListRecord).GetFields()
                Dim node As Object = g.GetValue(r)
                For Each f In g.FieldType.GetFields()
                    Dim rows = dt.Select("bl_group = '" & g.Name & "' AND bl_item = '" & f.Name & "'")
                    If rows.Length = 0 Then Continue For
                    Dim v As String = Trim(rows(0)("bl_value") & "")
                    If f.FieldType Is GetType(Boolean) Then f.SetValue(node, v <> "0" AndAlso UCase(v) <> "N") Else f.SetValue(node, v)
                Next
            Next
            Return r
        End Function

    End Class

    ''' <summary>
    ''' Item rows of the baselist tree, read and written one at a time. Its one instance is
    ''' modCommon.clsBaseList (an instance, so that a file importing it keeps VB's own Replace).
    ''' </summary>
    Public Class BaseListStore

        ''' <summary>True when the item row of the group exists.</summary>
        Public Function Exists(group As String, item As String) As Boolean
            Return DpTable(myCon, "SELECT 1 FROM baselist WHERE bl_group = @group AND bl_item = @item", New With {group, item}, WSREC.DBDir).Rows.Count > 0
        End Function

        ''' <summary>Writes (inserts or replaces) the item row of the group.</summary>
        Public Sub Replace(group As String, item As String, Optional value As String = "1")
            DpExecute(myCon, "REPLACE INTO baselist (bl_group, bl_item, bl_value) VALUES (@group, @item, @value)", New With {group, item, value}, WSREC.DBDir)
        End Sub

        ''' <summary>Removes the item row of the group.</summary>
        Public Sub Delete(group As String, item As String)
            DpExecute(myCon, "DELETE FROM baselist WHERE bl_group = @group AND bl_item = @item", New With {group, item}, WSREC.DBDir)
        End Sub

    End Class

End Namespace
