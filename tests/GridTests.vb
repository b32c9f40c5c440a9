''' <summary>
''' Tests the saved-averages grid on the main form: the tag box key filter, saving three averaged
''' runs as a row, the unregistered limit, writing and reloading the CSV data file, afternoon
''' highlighting and the print report. Each test calls CleanUp before and after, so no registry key
''' or data file carries over. AddSavedRow puts rows straight into the grid, which skips timed runs.
''' </summary>
Public Class GridTests
    Implements IDisposable

    Public Sub New()
        CleanUp()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CleanUp()
    End Sub

    ''' <summary>
    ''' The seven cells follow the grid's column order: tag, mode, date, time of day, then the
    ''' perception, reaction and total averages as three-decimal strings.
    ''' </summary>
    Private Shared Sub AddSavedRow(form As Global.DIRT.DIRT, tag As String, time As String)
        form.DGV.Rows.Add(tag, "Visual Reaction", "12/01/2026", time, "1.200", "0.300", "1.500")
    End Sub

    <Fact>
    Public Sub Tag_TakesOnlyLettersAndDigits_AndUpperCasesLetters()
        Dim form = LoadedDIRT()
        Dim lower As New KeyPressEventArgs("a"c)
        Dim digit As New KeyPressEventArgs("7"c)
        Dim other As New KeyPressEventArgs("%"c)

        Raise(form.textboxTAG, "OnKeyPress", lower)
        Raise(form.textboxTAG, "OnKeyPress", digit)
        Raise(form.textboxTAG, "OnKeyPress", other)

        ' A lower-case letter is turned to upper case and left unhandled so it is typed; a symbol
        ' is marked Handled, so the text box drops it.
        Assert.Equal("A"c, lower.KeyChar)
        Assert.False(lower.Handled)
        Assert.False(digit.Handled)
        Assert.True(other.Handled)
    End Sub

    <Fact>
    Public Sub SaveAverages_AddsARowWithTagModeDateTimeAndTheThreeAverages()
        Dim form = LoadedDIRT()
        form.subClearRunTimes()
        form.textboxTAG.Text = "JO1"
        ' Three runs average to perception (1.2+1.4+1.0)/3 = 1.2, reaction (0.3+0.5+0.4)/3 = 0.4
        ' and total 1.6.
        VisualRun(form, 1.2D, 0.3D)
        VisualRun(form, 1.4D, 0.5D)
        VisualRun(form, 1.0D, 0.4D)

        Raise(form.buttonSaveAveragesToGrid, "OnClick", EventArgs.Empty)

        Dim cells = form.DGV.Rows(0).Cells
        Assert.Equal("JO1", cells(0).Value)
        Assert.Equal("Visual Reaction", cells(1).Value)
        Assert.Equal(DateTime.Now.ToString("MM/dd/yyyy"), cells(2).Value)
        Assert.Matches("^\d\d:\d\d:\d\d$", CStr(cells(3).Value))
        Assert.Equal({"1.200", "0.400", "1.600"}, {cells(4).Value, cells(5).Value, cells(6).Value})
        ' Saving disables the button and resets the three-run averages to "0.0", so the same
        ' averages cannot be saved twice.
        Assert.False(form.buttonSaveAveragesToGrid.Enabled)
        Assert.Equal("0.0", form.textboxPerceptionTime3.Text)
    End Sub

    <Fact>
    Public Sub SaveAverages_Unregistered_IsRefusedPastFive()
        Dim form = LoadedDIRT()
        ' Five rows fill the unregistered limit. The click then shows a refusal message, which the
        ' answerer closes with OK.
        For i = 1 To 5
            AddSavedRow(form, "T" & i, "09:00:00")
        Next

        Using answerer As New ModalAnswerer(DialogResult.OK)
            Raise(form.buttonSaveAveragesToGrid, "OnClick", EventArgs.Empty)
            Assert.Equal({"Maximum number of saved averages (5) reached"}, answerer.Texts)
        End Using
        ' A RowCount of 6 is the five rows plus the grid's empty new-row line, so nothing was
        ' added.
        Assert.Equal(6, form.DGV.RowCount)
    End Sub

    <Fact>
    Public Sub GridFile_SaveWritesTheRows_ANewDIRTLoadsThem_AndHighlightingGreysAfternoonRows()
        Dim form = LoadedDIRT()
        AddSavedRow(form, "AM1", "09:15:00")
        AddSavedRow(form, "PM1", "14:30:00")

        form.MenuItemSaveGrid.PerformClick()
        ' Each grid row becomes one comma-separated line in cell order, with no header line.
        Assert.Equal({"AM1,Visual Reaction,12/01/2026,09:15:00,1.200,0.300,1.500",
                      "PM1,Visual Reaction,12/01/2026,14:30:00,1.200,0.300,1.500"}, File.ReadAllLines(DataFile))

        Dim again = LoadedDIRT()
        ' Three rows: the two read back from the file plus the empty new row.
        Assert.Equal(3, again.DGV.RowCount)
        Assert.Equal("14:30:00", again.DGV.Rows(1).Cells("DIRTtime").Value)

        again.ToolStripMenuHighlighting.PerformClick()
        Assert.True(booleanGridHighlighting)
        ' Highlighting greys the 14:30:00 row but not the 09:15:00 row. A second click turns
        ' highlighting off and resets the row to White.
        Assert.Equal(Color.LightGray, again.DGV.Rows(1).DefaultCellStyle.BackColor)
        Assert.NotEqual(Color.LightGray, again.DGV.Rows(0).DefaultCellStyle.BackColor)
        again.ToolStripMenuHighlighting.PerformClick()
        Assert.Equal(Color.White, again.DGV.Rows(1).DefaultCellStyle.BackColor)
    End Sub

    <Fact>
    Public Sub PrintReport_ListsEachSavedAverage_AndIsRefusedWithNone()
        Dim form = LoadedDIRT()
        ' With an empty grid, Print shows a message instead of a print dialog.
        Using answerer As New ModalAnswerer(DialogResult.OK)
            Raise(form.buttonPrint, "OnClick", EventArgs.Empty)
            Assert.Equal({"No saved averages to print"}, answerer.Texts)
        End Using

        AddSavedRow(form, "AM1", "09:15:00")
        AddSavedRow(form, "PM1", "14:30:00")
        ' Cancel closes the print dialog. stringWholePage is already built by then, so the report
        ' text can be checked without printing.
        Using answerer As New ModalAnswerer(DialogResult.Cancel)
            Raise(form.buttonPrint, "OnClick", EventArgs.Empty)
        End Using

        ' Columns are separated by padded spaces, and each saved row gives one line ending in a
        ' newline.
        Assert.Contains("AM1   Visual Reaction     12/01/2026   09:15:00   1.200   0.300   1.500" & Environment.NewLine, stringWholePage)
        Assert.Contains("PM1   Visual Reaction     12/01/2026   14:30:00   1.200   0.300   1.500" & Environment.NewLine, stringWholePage)
    End Sub

End Class
