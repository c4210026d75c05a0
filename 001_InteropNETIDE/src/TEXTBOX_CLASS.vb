' Writes timestamped lines to a log TextBox, and clears the TextBoxes inside a given control.
' WriteToLOG appends the trimmed message and, when a run failed or finished, a closing banner
' line.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Public Class TEXTBOX_CLASS
    Public Sub WriteToLOG(ByVal textboxNya As TextBox, ByVal messageNya As String, ByVal isDone As Boolean, ByVal isFail As Boolean)
        Try

            ' isFail is checked first, so a call with both flags true writes the FAIL banner.
            If isFail Then
                textboxNya.Text += "[" & DateTime.Now & "] " & Trim(messageNya) & vbNewLine
                textboxNya.Text += "[" & DateTime.Now & "] " & "Proses is FAIL ***************************************************************" & vbNewLine

            ElseIf isDone = False Then
                textboxNya.Text += "[" & DateTime.Now & "] " & Trim(messageNya) & vbNewLine

            Else
                textboxNya.Text += "[" & DateTime.Now & "] " & Trim(messageNya) & vbNewLine
                textboxNya.Text += "[" & DateTime.Now & "] " & "Proses is Done 100% -------------------------------------------------------------" & vbNewLine
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' Runs from Finally, so the box scrolls to its caret even if appending threw.
            textboxNya.SelectAll()
            textboxNya.ScrollToCaret()
        End Try
    End Sub

    Public Sub diKOSONGken(ByVal __CTRL As Control)
        Try
            Dim __child As Object
            ' Only direct children are visited, so text boxes inside nested panels keep their
            ' text.
            For Each __child In __CTRL.Controls
                If TypeOf __child Is TextBox Then
                    CType(__child, TextBox).Text = ""
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
