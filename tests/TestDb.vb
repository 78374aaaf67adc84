Module TestDb
    ''' <summary>
    ''' Points modOE at a new, empty year database made from the schema in a temporary folder, as
    ''' the start does, and returns its name.
    ''' </summary>
    Public Function NewDatabase() As String
        Dim sFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "solvelix" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(sFolder)
        sApppath = sFolder
        sDbasepath = sFolder
        sdbYear = Year(Today).ToString
        dbname = sDbasepath & "\solvelix" & sdbYear & ".mdb"
        create_database(dbname)
        Return dbname
    End Function
End Module
