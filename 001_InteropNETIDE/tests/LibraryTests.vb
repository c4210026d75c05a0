' One test a job of the library, then the branches that the jobs rest on.
Public Class LibraryTests

    ''' <summary>
    ''' AllowUserToAddRows is off so the grid has no new-row placeholder, and withRow False leaves
    ''' it with exactly zero rows. Column 0 holds text and column 1 holds a number.
    ''' </summary>
    Private Shared Function NumberGrid(ByVal withRow As Boolean) As DataGridView
        Dim grid As New DataGridView With {.AllowUserToAddRows = False}
        grid.Columns.Add("col_item", "Item")
        grid.Columns.Add("col_price", "Price")
        If withRow Then grid.Rows.Add("Apple", 1234.5)
        Return grid
    End Function

    <Fact>
    Public Sub ColoringGridNyaColoursTheGrid()
        Dim grid As New DataGridView
        Call New GRID_CLASS().ColoringGridNya(grid)
        Assert.Equal(Color.LightSteelBlue, grid.BackgroundColor)
        Assert.Equal(Color.Snow, grid.RowsDefaultCellStyle.BackColor)
        Assert.Equal(Color.Azure, grid.AlternatingRowsDefaultCellStyle.BackColor)
    End Sub

    <Fact>
    Public Sub RapihkanGridNyaFormatsOnlyNumericColumns()
        Dim grid As DataGridView = NumberGrid(True)
        Call New GRID_CLASS().RapihkanGridNya(grid)
        Assert.Equal(DataGridViewContentAlignment.MiddleRight, grid.Columns(1).DefaultCellStyle.Alignment)
        ' The numeric column gets this exact format string and right alignment, while the text
        ' column below keeps its defaults.
        Assert.Equal("####,####,####,####.############", grid.Columns(1).DefaultCellStyle.Format)
        Assert.Equal(DataGridViewContentAlignment.NotSet, grid.Columns(0).DefaultCellStyle.Alignment)
        Assert.Equal("", grid.Columns(0).DefaultCellStyle.Format)
    End Sub

    <Fact>
    Public Sub RapihkanGridNyaLeavesAnEmptyGridAlone()
        Dim grid As DataGridView = NumberGrid(False)
        Call New GRID_CLASS().RapihkanGridNya(grid)
        ' With no rows, the numeric column keeps an empty format.
        Assert.Equal("", grid.Columns(1).DefaultCellStyle.Format)
    End Sub

    <Fact>
    Public Sub WriteToLOGAppendsATimestampedLineAndScrollsToTheEnd()
        Dim log As New TextBox With {.Multiline = True, .Text = "old" & vbNewLine}
        Call New TEXTBOX_CLASS().WriteToLOG(log, "  reading file  ", False, False)
        ' The message is trimmed, stamped with a bracketed prefix and appended after the existing
        ' text with its own trailing newline.
        Assert.Matches("^old\r?\n\[[^\]]+\] reading file\r?\n$", log.Text)
        ' Afterwards the selection covers the whole text.
        Assert.Equal(log.Text, log.SelectedText)
    End Sub

    <Fact>
    Public Sub WriteToLOGAddsTheDoneOrFailLineAndFailWins()
        Dim log As New TextBox With {.Multiline = True}
        Dim helper As New TEXTBOX_CLASS()
        helper.WriteToLOG(log, "saved", True, False)
        Assert.Matches("^\[[^\]]+\] saved\r?\n\[[^\]]+\] Proses is Done 100% -+\r?\n$", log.Text)
        ' The text is reset so that each pattern is anchored to the start of one call's output.
        log.Text = ""
        ' When both flags are True, only the FAIL line appears and the Done line is left out.
        helper.WriteToLOG(log, "lost", True, True)
        Assert.Matches("^\[[^\]]+\] lost\r?\n\[[^\]]+\] Proses is FAIL \*+\r?\n$", log.Text)
    End Sub

    <Fact>
    Public Sub DiKOSONGkenEmptiesOnlyTheDirectTextBoxes()
        Dim form As New Form
        Dim nested As New Panel
        Dim direct As New TextBox With {.Text = "a"}
        Dim inner As New TextBox With {.Text = "b"}
        Dim label As New Label With {.Text = "c"}
        nested.Controls.Add(inner)
        form.Controls.AddRange(New Control() {direct, nested, label})
        ' Only the form's own TextBox children are emptied, so the TextBox inside the Panel and
        ' the Label keep their text.
        Call New TEXTBOX_CLASS().diKOSONGken(form)
        Assert.Equal("", direct.Text)
        Assert.Equal("b", inner.Text)
        Assert.Equal("c", label.Text)
    End Sub

    ''' <summary>
    ''' For 59 the clock keeps its hour field, but 0 shortens to "00:00". 90061 adds a day prefix.
    ''' </summary>
    <Theory>
    <InlineData(90061, "1 Day(s),01:01:01")>
    <InlineData(59, "00:00:59")>
    <InlineData(0, "00:00")>
    Public Sub IntegerIntoTimeSerialShowsDaysAndClock(ByVal seconds As Integer, ByVal expected As String)
        Assert.Equal(expected, TIMER_CLASS.IntegerIntoTimeSerial(seconds))
    End Sub

    ''' <summary>
    ''' Zero units are left out, so 3665 (3600 + 60 + 5) has no day part and 59 shows seconds only.
    ''' </summary>
    <Theory>
    <InlineData(3665, "1 Hour , 1 Minutes  and 5 Seconds")>
    <InlineData(90061, "1 Day(s) , 1 Hour , 1 Minutes  and 1 Seconds")>
    <InlineData(59, "59 Seconds")>
    <InlineData(0, "0 Seconds")>
    Public Sub IntegerIntoTimeSerialFullFormatSpellsTheTimeOut(ByVal seconds As Integer, ByVal expected As String)
        Assert.Equal(expected, TIMER_CLASS.IntegerIntoTimeSerialFullFormat(seconds))
    End Sub
End Class
