' Stand-in for the MediHome message gateway (the SMS / KakaoTalk service and the payment agent that
' priveVik reaches through pelnodexEMRJupsu and MediHomeSocketClient), which can't be had here.
' Nothing is sent: each message is recorded as a row of the table mhmessage (in Database, on
' Connection, which the caller sets), where it can be listed.
Namespace Messaging
    Public Class MediHomeGateway
        Public Shared Connection As IDbConnection
        Public Shared Database As String = ""

        Public Shared Sub Send(kind As String, yoyangno As String, chart As String, hp As String, text As String)
            If Connection.State <> ConnectionState.Open Then Connection.Open()
            Using cmd As IDbCommand = Connection.CreateCommand()
                cmd.CommandText = "INSERT INTO " & Database & ".mhmessage (mm_time, mm_kind, mm_yoyangno, mm_chart, mm_hp, mm_text)" &
                                  " VALUES (@time, @kind, @yoyangno, @chart, @hp, @text)"
                Dim values() As Object = {Format(Now, "yyyyMMddHHmmss"), kind, yoyangno, chart, hp, text}
                Dim names() As String = {"@time", "@kind", "@yoyangno", "@chart", "@hp", "@text"}
                For i As Integer = 0 To names.Length - 1
                    Dim p As IDbDataParameter = cmd.CreateParameter()
                    p.ParameterName = names(i)
                    p.Value = values(i) & ""
                    cmd.Parameters.Add(p)
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Sub
    End Class
End Namespace
