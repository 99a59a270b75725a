Namespace pelnodexModCommon

    ''' <summary>Combo items that carry values beside their text.</summary>
    Public Module csCombo

        Public Class ComboData
            Public Text As String
            Public Values() As String
            Public Overrides Function ToString() As String
                Return Text
            End Function
        End Class

        ''' <summary>Adds an item shown as text, carrying values.</summary>
        Public Sub ItemsAdd(cmb As ComboBox, text As String, ParamArray values() As String)
            cmb.Items.Add(New ComboData With {.Text = text, .Values = values})
        End Sub

        ''' <summary>The value number index of the selected item; setting it selects the item carrying that value (none when no item does).</summary>
        Public Property SelectedValue(cmb As ComboBox, Optional index As Integer = 0) As String
            Get
                Dim d = TryCast(cmb.SelectedItem, ComboData)
                If d Is Nothing OrElse index > UBound(d.Values) Then Return ""
                Return d.Values(index)
            End Get
            Set(value As String)
                For i As Integer = 0 To cmb.Items.Count - 1
                    Dim d = TryCast(cmb.Items(i), ComboData)
                    If d IsNot Nothing AndAlso index <= UBound(d.Values) AndAlso d.Values(index) = Trim(value & "") Then
                        cmb.SelectedIndex = i
                        Exit Property
                    End If
                Next
                cmb.SelectedIndex = -1
            End Set
        End Property

    End Module

End Namespace
