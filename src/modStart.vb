' The start: what the hospital program does before it opens these screens.
Module modStart
    <STAThread>
    Sub Main(args As String())
    End Sub
End Module
