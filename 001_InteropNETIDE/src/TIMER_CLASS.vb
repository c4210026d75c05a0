' Converts a count of seconds into display strings: a compact clock form with an optional day
' prefix, and a longer phrase of days, hours, minutes and seconds. Both split the total with
' integer division and Mod by 86400, 3600 and 60.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Public Class TIMER_CLASS

    Public Shared Function IntegerIntoTimeSerial(ByVal secondNya As Integer) As String
        Dim hours, minutes, days, seconds As Long
        Dim vsTime As String
        Try
            Dim time As Long
            time = secondNya
            ' For 90061: days 1, remainder 3661; hours 1, remainder 61; minutes 1; seconds 1.
            days = time \ (24 * 60 * 60)
            time = time Mod (24 * 60 * 60)
            hours = time \ (60 * 60)
            time = time Mod (60 * 60)
            minutes = time \ 60
            time = time Mod 60
            seconds = time
        Catch ex As Exception
            Throw ex
        Finally
            ' Hours appear only for positive input, so 0 gives "00:00"; days appear from 86400 up,
            ' so 90061 gives "1 Day(s),01:01:01".
            vsTime = IIf(secondNya >= 86400, days & " Day(s),", "") & IIf(secondNya > 0, Format(hours, "0#") & ":", "") & Format(minutes, "0#") & ":" & Format(seconds, "0#")

        End Try
        Return vsTime
    End Function

    Public Shared Function IntegerIntoTimeSerialFullFormat(ByVal secondNya As Integer) As String
        Dim resultNya As String
        Dim hour As Integer
        Dim minute As Integer
        Dim seconds As Integer
        Dim day As Integer
        Dim displayNya As String = ""
        Try
            day = secondNya \ 86400
            ' \ binds tighter than Mod, so this is (secondNya \ 3600) Mod 24.
            hour = secondNya \ 3600 Mod 24
            minute = secondNya \ 60 Mod 60
            seconds = secondNya Mod 60

            ' A unit is followed by a separator only when the next smaller unit is non-zero.
            If day > 0 Then
                displayNya = day & " Day(s) " & IIf(hour > 0, ", ", "")
            End If
            If hour > 0 Then
                displayNya = displayNya & hour & " Hour " & IIf(minute > 0, ", ", "")
            End If
            If minute > 0 Then
                displayNya = displayNya & minute & " Minutes " & IIf(seconds > 0, " and ", "")
            End If
            ' Zero input reaches here with an empty string and becomes "0 Seconds".
            If seconds = 0 And displayNya.Trim = "" Then
                displayNya = "0 Seconds"
            End If
            If seconds > 0 Then
                displayNya = displayNya & seconds & " Seconds"
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' Trim drops trailing spaces, so 86400 yields "1 Day(s)".
            resultNya = displayNya.Trim
        End Try
        Return resultNya
    End Function

End Class
