''' <summary>
''' Small string helpers for hex conversion, fixed-width padding and a timestamp. Characters become
''' two-digit uppercase hex pairs and back again, and the local time is written as a string of
''' digits.
''' </summary>
Module braveroLib
    ''' <summary>
    ''' Hex returns uppercase digits with no padding, so the loop adds leading zeros; e.g. 10 gives
    ''' "A", then "0A".
    ''' </summary>
    Public Function Byte2StrHex(ByRef b As Byte) As String
        Dim burk As String
        burk = Hex(b)
        While Len(burk) < 2
            burk = "0" & burk
        End While
        Return burk
    End Function
    Public Function StrByte2StrHex(ByRef sStrByte As String) As String
        Dim i As Int16
        Dim burk As String
        burk = ""
        ' Each character's code becomes two hex digits, so "AB" gives "4142" and an empty string
        ' gives "".
        For i = 1 To Len(sStrByte)
            burk = burk & Byte2StrHex(Asc(Mid(sStrByte, i, 1)))
        Next
        Return burk
    End Function
    Public Function StrHex2Byte(ByRef sStrHex As String) As Byte
        ' Only the first two characters are read, so "4F99" gives 79.
        Return Val("&H" & Mid(sStrHex, 1, 2))
    End Function
    Public Function StrHex2StrByte(ByRef sStrHex As String) As String
        Dim i As Int16
        Dim burk As String
        burk = ""
        ' Reads the input two characters at a time; with an odd length the last pair has one
        ' digit, so "414" gives "A" followed by Chr(4).
        For i = 1 To Len(sStrHex) Step 2
            burk = burk & Chr(StrHex2Byte(Mid(sStrHex, i, 2)))
        Next
        Return burk
    End Function
    Public Function StringLen20(ByRef StrString As String) As String
        ' StrString is ByRef, so the space padding is written back to the caller's variable, but
        ' the cut to 20 characters exists only in the return value.
        While Len(StrString) < 20
            StrString = StrString & " "
        End While
        Return (Left(StrString, 20))
    End Function
    Public Function Byte2Hex(ByRef bVal As Byte) As String
        ' Gives the same result as Byte2StrHex; e.g. 5 becomes "005", and Right keeps "05".
        Return Right("00" & Hex(bVal), 2)
    End Function
    Public Function GetTimeInfo2FIM() As String

        Dim tNow As DateTime = DateTime.Now
        Dim yyyy As String = tNow.Date.Year
        Dim mm, dd, hh, nn, ss, burk As String

        If tNow.Date.Month < 10 Then
            mm = "0" & Convert.ToString(tNow.Date.Month)
        Else
            mm = Convert.ToString(tNow.Date.Month)
        End If

        If tNow.Date.Day < 10 Then
            dd = "0" & Convert.ToString(tNow.Date.Day)
        Else
            dd = Convert.ToString(tNow.Date.Day)
        End If

        If tNow.Hour < 10 Then
            hh = "0" & Convert.ToString(tNow.Hour)
        Else
            hh = Convert.ToString(tNow.Hour)
        End If

        If tNow.Minute < 10 Then
            nn = "0" & Convert.ToString(tNow.Minute)
        Else
            nn = Convert.ToString(tNow.Minute)
        End If

        If tNow.Second < 10 Then
            ss = "0" & Convert.ToString(tNow.Second)
        Else
            ss = Convert.ToString(tNow.Second)
        End If
        ' Year, month, day, 24-hour hour, minute and second, each padded to two digits, plus a
        ' fixed "00"; with a four-digit year this is 16 characters.
        burk = yyyy & mm & dd & hh & nn & ss & "00"

        Return burk

    End Function
End Module
