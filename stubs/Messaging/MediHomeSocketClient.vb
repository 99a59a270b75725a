' Stand-in for the socket client of the MediHome payment agent (card-payment cancel requests sent as
' JSON), which can't be had here: each request is recorded through the MediHome gateway stand-in.
Public Class MediHomeSocketClient
    Public Shared Sub Send(json As String)
        Messaging.MediHomeGateway.Send("MediHomeSocket", "", "", "", json)
    End Sub
End Class
