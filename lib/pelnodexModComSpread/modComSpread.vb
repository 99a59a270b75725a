Namespace pelnodexModComSpread
    ''' <summary>
    ''' Helpers the screens share for their grids (FarPoint spreads).
    ''' </summary>
    Public Module modComSpread

    End Module
End Namespace
