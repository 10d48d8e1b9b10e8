Option Explicit On 
Option Strict On

Imports System
Namespace CodeLib.Integers

Friend NotInheritable Class Format
    Private Sub New()
    End Sub

    'returns the "legend notation" for the index value
    Friend Shared Function LegendNotation(ByVal index As Integer) As String
        Dim notation As String
        Dim orderOfMagnitude As Integer
        Dim increment As Integer
        Dim downSample As Integer
        Dim lowest As Integer
        ' 0 gives "A", 25 gives "Z", 26 gives "AA", 701 gives "ZZ" and 702 gives "AAA". A negative
        ' index skips the loop and returns Nothing.
        orderOfMagnitude = LegendNotationOrderOfMagnitude(index)
        downSample = index
        Do While orderOfMagnitude >= 0
            increment = CInt(Math.Pow(26.0, orderOfMagnitude))
            ' The places below this one hold at least 26 + ... + 26^(orderOfMagnitude - 1) (an "A"
            ' in each), so that much is kept back from this letter: 1377 gives "AZZ", not "B@Z".
            lowest = (increment - 26) \ 25
            If orderOfMagnitude = 0 Then
                notation += Chr(downSample \ increment + Asc("A"c))
            Else
                ' Leading letters count from 1 ("@" is one below "A") and the last letter from 0,
                ' so 26 splits into 1 and 0 for "AA".
                notation += Chr((downSample - lowest) \ increment + Asc("@"c))
            End If
            downSample = (downSample - lowest) Mod increment + lowest
            orderOfMagnitude -= 1
        Loop
        Return notation
    End Function

    'returns the order of magnitude of an index value relative to base 26
    Friend Shared Function LegendNotationOrderOfMagnitude(ByVal value As Integer) As Integer
        Dim orderOfMagnitude As Integer
        orderOfMagnitude = 1
        If value < 0 Then Return -1
        If value < 26 Then Return 0
        ' 26 + 26^2 is 702, the first index that needs three letters, so 26 to 701 return 1;
        ' 26 + 26^2 + 26^3 is 18278, the first that needs four.
        While value >= (Math.Pow(26.0, orderOfMagnitude + 2) - 26.0) / 25.0
            orderOfMagnitude += 1
        End While
        Return orderOfMagnitude
    End Function

End Class

End Namespace
