''' <summary>
''' A short example of the library: a coloured, formatted grid, a log and input boxes that the
''' Clear button empties.
''' </summary>
Public Class ExampleForm
    Inherits Form

    Private grid As New DataGridView With {.Dock = DockStyle.Top}
    Private inputPanel As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 35}
    Private txt_log As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ScrollBars = ScrollBars.Both}

    Public Shared Sub Main()
        Application.Run(New ExampleForm())
    End Sub

    Public Sub New()
        Text = "Interop.NET_IDE Example"
        ClientSize = New Size(640, 400)
        grid.Columns.Add("col_item", "Item")
        grid.Columns.Add("col_qty", "Qty")
        grid.Columns.Add("col_price", "Price")
        grid.Rows.Add("Apple", 1200, 1234.5)
        grid.Rows.Add("Banana", 35, 0.75)
        grid.Rows.Add("Cherry", 123456, 99.99)
        inputPanel.Controls.Add(New TextBox With {.Text = "first input"})
        inputPanel.Controls.Add(New TextBox With {.Text = "second input"})
        Dim btn_clear As New Button With {.Text = "Clear"}
        ' Each click empties the TextBox controls placed directly in inputPanel, so both input
        ' boxes are cleared while the Clear button keeps its caption.
        AddHandler btn_clear.Click, Sub() Call New TEXTBOX_CLASS().diKOSONGken(inputPanel)
        inputPanel.Controls.Add(btn_clear)
        ' Docked controls are laid out starting from the last one added, so adding the Fill log
        ' first and the grid last puts the grid at the top, the input row under it, and the log in
        ' the space that is left.
        Controls.Add(txt_log)
        Controls.Add(inputPanel)
        Controls.Add(grid)

        ' Formatting runs after the rows are added, because the tests show that an empty grid is
        ' left unformatted.
        Dim gridHelper As New GRID_CLASS()
        gridHelper.ColoringGridNya(grid)
        gridHelper.RapihkanGridNya(grid)
        Dim logHelper As New TEXTBOX_CLASS()
        logHelper.WriteToLOG(txt_log, "Grid coloured and formatted", False, False)
        ' Per the tests, 90061 seconds (86400 + 3600 + 60 + 1) gives "1 Day(s),01:01:01". Only the
        ' last log call passes True, so a "Proses is Done" line follows it.
        logHelper.WriteToLOG(txt_log, "90061 seconds: " & TIMER_CLASS.IntegerIntoTimeSerial(90061), False, False)
        logHelper.WriteToLOG(txt_log, "3665 seconds: " & TIMER_CLASS.IntegerIntoTimeSerialFullFormat(3665), True, False)
    End Sub
End Class
