' Rounds a component value to the nearest entry of a fixed table of preferred values and writes
' the result into the Value member of a late-bound output object. Normalized scales capacitances
' to picofarads and picks a power-of-ten divisor by decade. It then calls CompValNorm, which
' searches the table for the scaled value. Capacitances are converted back to farads afterward.
Option Explicit On

Public Class SMPSFunc
    Public NormValR() As Object
    Public NormValC() As Object

    Public Function Log10(ByVal x) As Object
        ' Change of base; a zero x gives negative infinity and a negative x gives NaN, rather than
        ' an error.
        Return Math.Log(x) / Math.Log(10)
    End Function


    Public Sub CompValNorm(ByVal val As Object, ByVal ValNorm As Object, ByVal div As Object, ByVal CompType As Object)
        ' 96 values per decade for "res"; the "cap" table below has 12. Both span 10 to under 100,
        ' the range that val/div is scaled into.
        Dim NormValR() As Double = New Double(95) {10, 10.2, 10.5, 10.7, 11, 11.3, 11.5, 11.8, 12.1, 12.4, _
                                                    12.7, 13, 13.3, 13.7, 14, 14.3, 14.7, 15, 15.4, 15.8, _
                                                    16.2, 16.5, 16.9, 17.4, 17.8, 18.2, 18.7, 19.1, 19.6, 20, _
                                                    20.5, 21, 21.5, 22.1, 22.6, 23.2, 23.7, 24.3, 24.9, 25.5, _
                                                    26.1, 26.7, 27.4, 28, 28.7, 29.4, 30.1, 30.9, 31.6, 32.4, _
                                                    33.2, 34, 34.8, 35.7, 36.5, 37.4, 38.3, 39.2, 40.2, 41.2, _
                                                    42.2, 43.2, 44.2, 45.3, 46.4, 47.5, 48.7, 49.9, 51.1, 52.3, _
                                                    53.6, 54.9, 56.2, 57.6, 59, 60.4, 61.9, 63.4, 64.9, 66.5, _
                                                    68.1, 69.8, 71.5, 73.2, 75, 76.8, 78.7, 80.6, 82.5, 84.5, _
                                                    86.6, 88.7, 90.9, 93.1, 95.3, 97.6}

        Dim NormValC() As Integer = New Integer(11) {10, 12, 15, 18, 22, 27, 33, 39, 47, 56, 68, 82}

        Dim nearest As Double
        Dim val1 As Double
        Dim val2 As Double
        ' With a starting distance of 100, no entry is chosen once val/div exceeds 197.6. If
        ' CompType matches neither type, nearest also stays 0 and the output becomes 0.
        Dim newval As Double = 100

        If CompType = "cap" Then
            For Each val1 In NormValC
                val2 = Math.Abs((val / div) - val1)
                ' The strict comparison keeps the lower entry on an exact tie.
                If val2 < newval Then
                    newval = val2
                    nearest = val1
                End If
            Next
        ElseIf CompType = "res" Then
            For Each val1 In NormValR
                val2 = Math.Abs((val / div) - val1)
                If val2 < newval Then
                    newval = val2
                    nearest = val1
                End If
            Next
        End If

        newval = nearest
        ValNorm.Value = newval * div

    End Sub

    Public Sub Normalized(ByVal val As Object, ByVal ValNorm As Object, ByVal CompType As Object)
        Dim value1 As Double
        If CompType = "cap" Then
            value1 = val * 1000000000000 '1000000000000 conversion to pF
        ElseIf CompType = "res" Then
            value1 = val
        End If

        ' The divisor brings value1 into 10 to under 100. For 4700 ohms the divisor is 100, giving
        ' 47; the nearest entry is 47.5 (0.5 away, versus 0.6 for 46.4), so the output is 4750.
        ' Below 10 the quotient can drop under 10, so 0 becomes 10*0.1 = 1.
        Select Case value1
            Case Is < 10
                CompValNorm(value1, ValNorm, 0.1, CompType)
            Case Is < 100
                CompValNorm(value1, ValNorm, 1, CompType)
            Case Is < 1000
                CompValNorm(value1, ValNorm, 10, CompType)
            Case Is < 10000
                CompValNorm(value1, ValNorm, 100, CompType)
            Case Is < 100000
                CompValNorm(value1, ValNorm, 1000, CompType)
            Case Is < 1000000
                CompValNorm(value1, ValNorm, 10000, CompType)
            Case Is < 10000000
                CompValNorm(value1, ValNorm, 100000, CompType)
            Case Is < 100000000
                CompValNorm(value1, ValNorm, 1000000, CompType)
            Case Is < 1000000000
                CompValNorm(value1, ValNorm, 10000000, CompType)
            Case Else
                CompValNorm(value1, ValNorm, 100000000, CompType)
        End Select

        If CompType = "cap" Then
            ' Undoes the picofarad scaling, e.g. 2.2e-9 F becomes 2200 pF, rounds to 2200, and
            ' returns as 2.2e-9 F.
            ValNorm.Value = ValNorm.Value / 1000000000000
        End If

    End Sub

End Class
