Imports pelnodexVarSetup.clsVarSetup

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The start: connect through priveVik.ini's defaults, load the settings, sign a user in.
Public Class StartTests

    ''' <summary>
    ''' Connects with the ini's defaults, then checks that signing in as the seeded admin fills the
    ''' user record, USERNAME and WSREC.DBDir, while an unknown ID and an empty one are refused.
    ''' </summary>
    <Fact>
    Public Sub SignsInTheSeededUserAndRefusesAnUnknownOne()
        modStart.Connect()
        Dim usr As New userRecord
        Assert.True(modStart.SignIn("admin", usr))
        Assert.Equal("admin", usr.ID)
        Assert.Equal("9", usr.Part)
        Assert.Equal("admin", pelnodexModCommon.modCommon.USERNAME)
        Assert.Equal("cs2002", pelnodexModCommon.modCommon.WSREC.DBDir)

        Dim nobody As New userRecord
        Assert.False(modStart.SignIn("nobody", nobody))
        Assert.False(modStart.SignIn("", nobody))
    End Sub

End Class
