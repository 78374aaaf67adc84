Imports System.Reflection

''' <summary>
''' The configuration screen (frmOEConfig), driven as a user does: its buttons are clicked, its
''' boxes and grids filled and left, then the stored settings are read and the screen opened again.
''' </summary>
Public Class ConfigTests

    ' Raises a control's event through its protected On... method, as Windows Forms does.
    Private Shared Sub Raise(ByVal ctl As Control, ByVal sEvent As String, ByVal args As EventArgs)
        ' The On... method is looked up among non-public instance methods, so sEvent must be the
        ' bare event name; a name with no such method leaves GetMethod with Nothing and Invoke
        ' fails, and an exception thrown by a handler arrives wrapped in a
        ' TargetInvocationException.
        ctl.GetType().GetMethod("On" & sEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, New Object() {args})
    End Sub

    ''' <summary>
    ''' Unlike PerformClick, this works for any Control, and it runs the Click handlers directly
    ''' through OnClick.
    ''' </summary>
    Private Shared Sub Click(ByVal ctl As Control)
        Raise(ctl, "Click", EventArgs.Empty)
    End Sub

    ' Clicks data row iRow of a grid (header and rows are 20 pixels high) in its first shown column.
    Private Shared Sub ClickRow(ByVal grd As FlexCell.Grid, ByVal iRow As Integer)
        ' For iRow 1 the point is y = 30, halfway down the first data row below the 20-pixel
        ' header, and x = 40 lies in the first shown column. The same arguments go through
        ' MouseMove, MouseDown and Click, the order a real click produces.
        Dim m As New MouseEventArgs(MouseButtons.Left, 1, 40, iRow * 20 + 10, 0)
        Raise(grd, "MouseMove", m)
        Raise(grd, "MouseDown", m)
        Raise(grd, "Click", m)
    End Sub

    Private Shared Function Opened() As frmOEConfig
        Dim f As New frmOEConfig
        ' Show raises Load, so the form's loading code has run before the test touches its
        ' controls; each caller disposes the form.
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub HazardAddedIsStoredAndShownAgain()
        NewDatabase()
        Dim f = Opened()
        Click(f.cmdHazards)
        f.grdHazards.Cell(1, 1).Text = "Fall"
        f.grdHazards.Cell(1, 2).Text = "Loose rock"
        f.grdHazards.Cell(1, 3).Text = "Helmets"
        ' Leaving the grid is what stores the cells typed into row 1.
        Raise(f.grdHazards, "Leave", EventArgs.Empty)
        f.Dispose()
        ' The three cells are joined by "|" and the one row ends with "~".
        Assert.Equal("Fall|Loose rock|Helmets~", get_default("Hazards"))

        f = Opened()
        Click(f.cmdHazards)
        ' Index 12 of TabConfig is the page cmdHazards shows.
        Assert.Equal(12, f.TabConfig.SelectedIndex)
        Assert.Equal("Loose rock", f.grdHazards.Cell(1, 2).Text)
        ' Row 2 stays empty, so reloading adds no row beyond the one stored.
        Assert.Equal("", f.grdHazards.Cell(2, 1).Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub RamsFactorWithStrategiesIsSavedAndReloaded()
        NewDatabase()
        Dim f = Opened()
        Click(f.cmdRams)
        Click(f.Button2)
        TypeInto(f.txtFactor, "Weather")
        ' Clicking row 1 before Button3 ties the strategy typed next to the factor in that row.
        ClickRow(f.grdpeople, 1)
        Click(f.Button3)
        TypeInto(f.txtStrategy, "Check the forecast")
        f.Dispose()

        ' The row is read straight from the table, without going through the form.
        Dim db As New WDABase
        Dim dt As New DataTable
        db.SQL = "SELECT [Factor],[Strategies] FROM [Rams_people]"
        db.FillDataTable(dt)
        db.Dispose()
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("Weather", dt.Rows(0).Item(0))
        ' Each strategy is followed by "|", so a single strategy ends in one.
        Assert.Equal("Check the forecast|", dt.Rows(0).Item(1))

        f = Opened()
        Click(f.cmdRams)
        Assert.Equal("Weather", f.grdpeople.Cell(1, 1).Text)
        ClickRow(f.grdpeople, 1)
        Assert.Equal("Weather", f.txtFactor.Text)
        Assert.Equal(1, f.lstStrategies.Items.Count)
        Assert.Equal("Check the forecast", f.lstStrategies.Items(0))
        ' The equipment factors are kept apart.
        f.TabControl1.SelectedIndex = 1
        ' Rows counts the header row, so 1 means no equipment factor is shown.
        Assert.Equal(1, f.grdpeople.Rows)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub CriticalIncidentIsSavedAndShownAgain()
        NewDatabase()
        Dim f = Opened()
        Click(f.cmdCriticals)
        TypeInto(f.txtRisk1, "Fire")
        TypeInto(f.txtGear1, "Extinguisher")
        f.Dispose()
        ' The three parts are joined by "|"; the middle part is empty because nothing was typed
        ' into it.
        Assert.Equal("Fire||Extinguisher", get_default("Critical 1"))

        f = Opened()
        Click(f.cmdCriticals)
        Assert.Equal("Fire", f.txtRisk1.Text)
        Assert.Equal("Extinguisher", f.txtGear1.Text)
        Assert.Equal("", f.txtRisk2.Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub RiskSetAndLevelDocumentsAreStored()
        NewDatabase()
        Dim f = Opened()
        Click(f.cmdRisks)
        ' The option is set through Checked, not clicked.
        f.optSet3.Checked = True
        ClickRow(f.grdRisklevels, 3)
        ' A "1" in column 2 ticks the document in that row, here rows 1 and 7.
        f.grdDocsattached.Cell(1, 2).Text = "1"
        f.grdDocsattached.Cell(7, 2).Text = "1"
        Raise(f.grdDocsattached, "Leave", EventArgs.Empty)
        f.Dispose()
        Assert.Equal("3", get_default("Risk Set"))
        ' Each ticked code is enclosed in "|", and the key ends with the level of the row clicked,
        ' 3.
        Assert.Equal("|01.0|05.1|", get_default("Risk level docs 3"))

        f = Opened()
        Click(f.cmdRisks)
        Assert.True(f.optSet3.Checked)
        ' The form shows index 2 of TabControl2 for risk set 3.
        Assert.Equal(2, f.TabControl2.SelectedIndex)
        ClickRow(f.grdRisklevels, 3)
        Assert.Equal("1", f.grdDocsattached.Cell(7, 2).Text)
        ' An unticked document shows "0".
        Assert.Equal("0", f.grdDocsattached.Cell(2, 2).Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub SchoolEmailAddressIsStoredAndShownAgain()
        NewDatabase()
        Dim f = Opened()
        Click(f.cmdEmails)
        ' cmdEmails shows page 0 of TabConfig.
        Assert.Equal(0, f.TabConfig.SelectedIndex)
        TypeInto(f.txtEmail, "office@school.nz")
        f.Dispose()
        Assert.Equal("office@school.nz", get_default("School email address"))

        f = Opened()
        Click(f.cmdEmails)
        Assert.Equal("office@school.nz", f.txtEmail.Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub UserAddedIsStoredWithEmailAndReadBack()
        ' test_structure gives [Users] the Email column read below, as DatabaseTests checks.
        test_structure(NewDatabase())
        Dim f = Opened()
        Click(f.cmdUsers)
        Assert.Equal(2, f.TabConfig.SelectedIndex)
        Click(f.cmdAdd)
        TypeInto(f.txtEntrycode, "jsmith")
        TypeInto(f.txtName, "Jo Smith")
        TypeInto(f.txtUseremail, "jo@school.nz")
        f.CheckBox9.Checked = True
        f.Dispose()
        Dim dt = read_sql("SELECT [Logon],[Name],[Email],[Rights] FROM [Users]")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("Jo Smith", dt.Rows(0).Item(1))
        Assert.Equal("jo@school.nz", dt.Rows(0).Item(2))
        ' [Rights] holds one character per right; CheckBox9 is the 21st.
        Assert.Equal("1", Mid(dt.Rows(0).Item(3), 21, 1))

        f = Opened()
        Click(f.cmdUsers)
        Assert.Equal("jsmith", f.grdUsers.Cell(1, 1).Text)
        ClickCell(f.grdUsers, 1, 1)
        Assert.Equal("jo@school.nz", f.txtUseremail.Text)
        Assert.True(f.CheckBox9.Checked)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub UserRemovedIsGoneFromUsersAndTheList()
        test_structure(NewDatabase())
        ' Two users are inserted so that deleting the second leaves a known one.
        run_sql("INSERT INTO [Users] ([Logon],[Name]) VALUES (?,?)", "ann", "Ann")
        run_sql("INSERT INTO [Users] ([Logon],[Name]) VALUES (?,?)", "bob", "Bob")
        Dim f = Opened()
        Click(f.cmdUsers)
        ClickCell(f.grdUsers, 2, 1)
        ' The answer is set before Button6 because the confirmation box is modal and would
        ' otherwise wait.
        Answer("MessageBoxForm", Sub(d) d.DialogResult = DialogResult.Yes)
        Click(f.Button6)
        Dim dt = read_sql("SELECT [Logon] FROM [Users]")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("ann", dt.Rows(0).Item(0))
        ' Two rows means the header plus the one remaining user.
        Assert.Equal(2, f.grdUsers.Rows)
        Assert.Equal("ann", f.grdUsers.Cell(1, 1).Text)
        Assert.Equal("", f.txtEntrycode.Text)
        f.Dispose()
    End Sub

    ' With the signpost list filled to its last row, Yes to a right double click on a signpost puts
    ' a new row above it and the last signpost is kept.
    <Fact>
    Public Sub SignpostInsertedKeepsTheLastSignpost()
        NewDatabase()
        ' Each signpost is stored as text, "^", a number, then "|".
        save_default("Signposts", "Letter sent home^-18|")
        Dim f = Opened()
        Click(f.cmdOthers)
        ' Rows 2 up to the grid's last row are filled, so no empty row is left.
        For i As Integer = 2 To f.grdSignposts.Rows - 1
            f.grdSignposts.Cell(i, 1).Text = "Step " & i
        Next
        ' Right button, two clicks, y = 30: row 1, the signpost stored above.
        Dim m As New MouseEventArgs(MouseButtons.Right, 2, 40, 30, 0)
        Raise(f.grdSignposts, "MouseMove", m)
        Answer("MessageBoxForm", Sub(d) d.DialogResult = DialogResult.Yes)
        Raise(f.grdSignposts, "MouseDoubleClick", m)
        f.Dispose()
        ' Step 2 to Step 6 in the expected text show the loop ran to row 6; the new empty row is
        ' not in the stored text.
        Assert.Equal("Letter sent home^-18|Step 2^|Step 3^|Step 4^|Step 5^|Step 6^|", get_default("Signposts"))
    End Sub

    <Fact>
    Public Sub KamarButtonTellsTheFileAndFolderTheImportReads()
        NewDatabase()
        Dim sText As String = ""
        Dim f = Opened()
        Click(f.cmdLinks)
        Answer("MessageBoxForm", Sub(d)
                                     ' The message text is read from the dialog's non-public field
                                     ' and kept in sText for the assertions.
                                     sText = CStr(d.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d))
                                     d.DialogResult = DialogResult.OK
                                 End Sub)
        Click(f.Button1)
        f.Dispose()
        Assert.Contains("selbetorstaff.csv", sText)
        ' The message must name both the file and the folder the import reads.
        Assert.Contains(sApppath, sText)
    End Sub

    <Fact>
    Public Sub RestoredDefaultSelectionIsStoredEmptyAndShown()
        NewDatabase()
        Dim f = Opened()
        Click(f.cmdRisks)
        ClickRow(f.grdRisklevels, 2)
        f.grdDocsattached.Cell(1, 2).Text = "1"
        Raise(f.grdDocsattached, "Leave", EventArgs.Empty)
        ' Button16 stores the level's documents as an empty text and clears the ticks shown.
        Click(f.Button16)
        Assert.Equal("", get_default("Risk level docs 2"))
        Assert.Equal("0", f.grdDocsattached.Cell(1, 2).Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub FootprintsFolderIsStoredUnderTheNameTheStudentsScreenReads()
        NewDatabase()
        ' FullName gives the absolute path the stored default is compared with.
        Dim sFolder As String = IO.Directory.CreateDirectory(IO.Path.Combine(sApppath, "feet")).FullName
        Dim f = Opened()
        Click(f.cmdPhotos)
        Answer("DialogForm", Sub(d)
                                 ' The path is set while the dialog is open, so the form reads it
                                 ' as if it had been picked.
                                 f.FolderBrowserDialog1.SelectedPath = sFolder
                                 d.DialogResult = DialogResult.OK
                             End Sub)
        ' Clicking the text box opens the folder dialog.
        Click(f.txtFootprintsdir)
        f.Dispose()
        Assert.Equal(sFolder, get_default("FootDir"))

        f = Opened()
        Click(f.cmdPhotos)
        Assert.Equal(sFolder, f.txtFootprintsdir.Text)
        f.Dispose()
    End Sub

    ' The logo is chosen in the file dialog, kept with its full path, shown when the page opens
    ' again and, for official documents, drawn on a printed document.
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub LogoChosenIsStoredWithItsPathAndShownAgain(ByVal bUnofficial As Boolean)
        NewDatabase()
        Dim sLogo As String = IO.Path.Combine(sApppath, "logo.jpg")
        ' A real 40 by 30 JPEG is written so that the stored path points at an image that loads.
        Using b As New Drawing.Bitmap(40, 30)
            b.Save(sLogo, Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        Dim f = Opened()
        Click(f.cmdLogo)
        Answer("DialogForm", Sub(d)
                                 ' The name goes into the dialog's file name box, a non-public
                                 ' field of FileDialog, and the dialog's accept button then closes
                                 ' it as OK.
                                 CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f.ofd1), ComboBox).Text = sLogo
                                 CType(d.AcceptButton, Button).PerformClick()
                             End Sub)
        ' Button13 stores the unofficial logo and cmdSelectLogo the official one.
        Click(If(bUnofficial, f.Button13, f.cmdSelectLogo))
        f.Dispose()
        Assert.Equal(sLogo, get_default(If(bUnofficial, "Doc logo unofficial", "Doc logo")))

        f = Opened()
        Click(f.cmdLogo)
        Assert.NotNull(If(bUnofficial, f.picLogo2, f.picLogo).Image)
        f.Dispose()
        ' Only the official logo is checked on a printed document.
        If bUnofficial Then Exit Sub
        Dim cpd As New C1.C1PrintDocument.C1PrintDocument
        cpd.StartDoc()
        render_logo(cpd)
        Dim a As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        ' The first page is read through non-public fields; exactly one item on it shows
        ' render_logo drew the logo.
        Dim p As Object = CType(cpd.GetType.GetField("_pages", a).GetValue(cpd), IList)(0)
        Assert.Equal(1, CType(p.GetType.GetField("Items", a).GetValue(p), IList).Count)
    End Sub

End Class
