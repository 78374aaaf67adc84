Partial Module modOE

    ''' <summary>
    ''' The program's start. The database folder is the first command-line argument, else the
    ''' program's own folder; the year's database is made from the schema when it is missing, and
    ''' brought up to date as the archive switch does. No licence is to be had, so the program runs
    ''' as the demonstration version.
    ''' </summary>
    Public Sub Main()
        sApppath = My.Application.Info.DirectoryPath
        If My.Application.CommandLineArgs.Count > 0 Then
            sDbasepath = My.Application.CommandLineArgs(0)
        Else
            sDbasepath = sApppath
        End If
        sdbYear = Year(Today).ToString
        dbname = sDbasepath & "\solvelix" & sdbYear & ".mdb"
        If Dir(dbname) = "" Then create_database(dbname)
        test_structure(dbname)
        sSitename = "Selbetor Demonstration"
        sLogon = Environment.UserName
        load_user()
        retrieve_colours()

        Application.EnableVisualStyles()
        frmOESplash.Show()
        Application.Run(frmOEMain)
    End Sub

    ''' <summary>
    ''' Reads the name, email and rights of the user the program runs as from [Users].
    ''' </summary>
    Public Sub load_user()
        Dim oAdp As New WDABase
        Dim dtUser As New DataTable
        oAdp.SQL = "Select [Name], [Email], [Rights] from [Users] where [Logon] = ?"
        oAdp.InitialiseCommand()
        oAdp.Command.Parameters.AddWithValue("?", sLogon)
        oAdp.FillDataTable(dtUser)
        If dtUser.Rows.Count > 0 Then
            sUsername = "" & dtUser.Rows(0)(0).ToString
            sUseremail = "" & dtUser.Rows(0)(1).ToString
            sRights = "" & dtUser.Rows(0)(2).ToString
        End If
        dtUser.Dispose()
        oAdp.Dispose()
    End Sub
End Module
