' Styles a DataGridView: one routine sets background and alternating row colours, the other
' right-aligns and number-formats each column whose first-row value is numeric. The two routines
' are independent and can be called in either order.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Public Class GRID_CLASS

    Public Sub ColoringGridNya(ByVal grid As DataGridView)
        Try
            grid.BackgroundColor = Color.LightSteelBlue
            grid.RowsDefaultCellStyle.BackColor = Color.Snow
            grid.AlternatingRowsDefaultCellStyle.BackColor = Color.Azure
        Catch ex As Exception

            Throw ex
        End Try
    End Sub
    Public Sub RapihkanGridNya(ByVal grid As DataGridView)
        Try
            ' Only row 0 decides each column's treatment, so a column with a numeric first value
            ' and text below still gets the number format; an empty grid is left unchanged.
            If grid.RowCount > 0 Then
                Dim variableNya As Object = Nothing
                Dim vbJmlKolom As Integer = (grid.ColumnCount - 1)
                For intCycleCol As Integer = 0 To vbJmlKolom
                    variableNya = grid.Rows(0).Cells(intCycleCol).Value
                    If IsNumeric(variableNya) Then
                        grid.Columns(intCycleCol).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        grid.Columns(intCycleCol).DefaultCellStyle.Format = "####,####,####,####.############"
                    End If

                Next
            End If
        Catch ex As Exception

            Throw ex
        End Try
    End Sub
End Class
