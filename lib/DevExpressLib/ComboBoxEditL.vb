Imports System.Runtime.CompilerServices
Imports DevExpress.XtraEditors

Namespace DevExpressLib.ComboBoxEditL
    ''' <summary>
    ''' Value/text items on a DevExpress ComboBoxEdit: the list shows the text, the code reads and
    ''' selects by the stored value.
    ''' </summary>
    Public Module Extensions
        Private Class ValueItem
            Public Value As String, Text As String
            Public Overrides Function ToString() As String
                Return Text
            End Function
        End Class

        <Extension>
        Public Sub AddItem(cmb As ComboBoxEdit, value As String, text As String)
            cmb.Properties.Items.Add(New ValueItem With {.Value = value, .Text = text})
        End Sub

        ''' <summary>Selects the item stored under value; none when no item has it.</summary>
        <Extension>
        Public Sub SetValue(cmb As ComboBoxEdit, value As String)
            Dim i As Integer = -1
            For k As Integer = 0 To cmb.Properties.Items.Count - 1
                Dim it = TryCast(cmb.Properties.Items(k), ValueItem)
                If it IsNot Nothing AndAlso it.Value = Trim(value & "") Then i = k : Exit For
            Next
            cmb.SelectedIndex = i
        End Sub

        ''' <summary>The stored value of the selected item ("" when none is selected).</summary>
        <Extension>
        Public Function GetValue(cmb As ComboBoxEdit) As String
            Dim it = TryCast(cmb.SelectedItem, ValueItem)
            Return If(it Is Nothing, "", it.Value)
        End Function
    End Module
End Namespace
