Imports pelnodexModCommon.modCommon

' The start of the library and plug-in tests: connect as the program does, with BasePath at the exe's
' folder (src/bin/...), where the plug-in DLLs are built and where DllReflection looks for them.
Friend Module LibFixture

    Sub Start()
        modStart.Connect()
        BasePath = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "src", "bin", "Debug", "net48"))
    End Sub

    ' Runs act while answer is handed each modal form it opens (from a timer on the dialog's message loop);
    ' a failed answer closes the form and fails the test.
    Sub Answering(answer As Action(Of Form), act As Action)
        Dim t As New Timer With {.Interval = 300}, err As Exception = Nothing
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form).ToList()
                                   If Not (f.Modal AndAlso f.Visible) Then Continue For
                                   Try
                                       answer(f)
                                   Catch ex As Exception
                                       err = ex : f.Close()
                                   End Try
                               Next
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Dispose()
        End Try
        If err IsNot Nothing Then Throw New Exception("answer failed", err)
    End Sub

    Function Find(Of T As Control)(parent As Control) As List(Of T)
        Dim r As New List(Of T)
        For Each c As Control In parent.Controls
            If TypeOf c Is T Then r.Add(CType(c, T))
            r.AddRange(Find(Of T)(c))
        Next
        Return r
    End Function

    ' The first value of a query in the main database ("" when no row).
    Function Scalar(sql As String, prm As Object) As String
        Dim dt = DpTable(myCon, sql, prm, WSREC.DBDir)
        Return If(dt.Rows.Count = 0, "", dt.Rows(0)(0) & "")
    End Function

End Module
