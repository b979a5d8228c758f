Option Strict Off
Option Explicit On
''' <summary>
''' Scrambles strings reversibly. Crypt swaps each adjacent pair of characters, then shifts each
''' character code by 45 plus or minus its position. EnCrypt applies the opposite shift and then
''' swaps the pairs back, so it undoes Crypt.
''' </summary>
Module Module2

    Public Function Crypt(ByVal alt As String) As String
        Dim Asci As Integer, Counter As Integer, sign As Integer, Que As Integer
        Dim mon As String, w As String
        Dim Nchar As String
        Que = Len(alt)
        Nchar = ""
        ' With an odd length, the last character has no partner and is copied unchanged, so "abc"
        ' becomes "bac".
        For Counter = 1 To Que Step 2
            If Counter <> Que Then
                Nchar = Nchar & Mid(alt, Counter + 1, 1) & Mid(alt, Counter, 1)
            Else
                Nchar = Nchar & Mid(alt, Counter, 1)
            End If
        Next
        alt = Nchar
        Que = Que
        mon = ""
        sign = 1
        For Counter = 1 To Que
            Asci = Asc(Mid(alt, Counter, 1))
            ' The shift is 45 plus +1, -2, +3 and so on by position: "AB" swaps to "BA", then B
            ' (66) becomes 66+1+45=112 "p" and A (65) becomes 65-2+45=108 "l", giving "pl".
            Asci = Counter * sign + Asci + 50 - 5
            mon = mon & Chr(Asci)
            sign = -sign
        Next
        w = mon
        Crypt = w
    End Function

    Public Function EnCrypt(ByVal alt As String) As String
        Dim Asci As Integer, Counter As Integer, sign As Integer
        Dim Que As Integer
        Dim mon As String, w As String
        Dim Nchar As String
        Que = Len(alt)
        mon = ""
        sign = -1
        For Counter = 1 To Que
            Asci = Asc(Mid(alt, Counter, 1))
            ' Starting with sign -1 cancels Crypt's shift: "pl" gives 112-1-45=66 "B" and
            ' 108+2-45=65 "A", and the pair swap below restores "AB".
            Asci = Counter * sign + Asci - 50 + 5
            mon = mon & Chr(Asci)
            sign = -sign
        Next
        Que = Que
        Nchar = ""
        Que = Len(alt)
        For Counter = 1 To Que Step 2
            If Counter <> Que Then
                Nchar = Nchar & Mid(mon, Counter + 1, 1) & Mid(mon, Counter, 1)
            Else
                Nchar = Nchar & Mid(mon, Counter, 1)
            End If
        Next
        alt = Nchar
        w = alt
        EnCrypt = w
    End Function

End Module
