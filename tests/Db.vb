''' <summary>Reads the started site's database with the sqlite3 command.</summary>
Public Module Db
    ''' <summary>
    ''' Runs sqlite3 on the site's database file, found four folders above the test output.
    ''' </summary>
    Public Function Query(sql As String) As String
        Dim file = IO.Path.Combine(AppContext.BaseDirectory, "../../../../src/App_Data/allevel.db")
        Using p = Process.Start(New ProcessStartInfo("sqlite3", {file, sql}) With {.RedirectStandardOutput = True})
            Dim output = p.StandardOutput.ReadToEnd().Trim()
            ' Output is read before waiting, so a full pipe cannot stall the child.
            p.WaitForExit()
            Return output
        End Using
    End Function
End Module
