Namespace My

    ''' <summary>
    ''' The program's start. The database folder is the first command-line argument, else the
    ''' program's own folder; the year's database is made from the schema when it is missing, and
    ''' brought up to date as the archive switch does. No licence is to be had, so the program runs
    ''' as the demonstration version. frmOEMain is the main window, and its Timer1 closes the splash.
    ''' </summary>
    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            sApppath = My.Application.Info.DirectoryPath
            If e.CommandLine.Count > 0 Then
                sDbasepath = e.CommandLine(0)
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
            frmOESplash.Show()
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.solvelix.frmOEMain
        End Sub

        ''' <summary>
        ''' Reads the name, email and rights of the user the program runs as from [Users].
        ''' </summary>
        Private Sub load_user()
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
    End Class
End Namespace
