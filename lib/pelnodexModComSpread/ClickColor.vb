Namespace pelnodexModComSpread
    ''' <summary>Row colours the lists mark rows with.</summary>
    Public Class ClickColor
        ''' <summary>A discharged patient's row.</summary>
        Public Shared ReadOnly TewonPatient As Color = Color.Gainsboro
    End Class
End Namespace
