' Reduces a string to the characters of one class: each function walks the input once and copies
' the characters that pass its test, in their original order, into a StringBuilder sized to the
' input, so the output is never longer than the input. Only shared members sit behind a private
' constructor, and Information uses ForceToDigitString for its length checks.
Namespace CodeLib.Strings
    Friend NotInheritable Class Force
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Char.IsDigit accepts any Unicode decimal digit, not only 0 to 9; "a1-b2" gives "12", and
        ''' input with no digits gives an empty string.
        ''' </summary>
        Friend Shared Function ForceToDigitString(ByVal str As String) As String
            Dim i As Integer
            Dim sb As New System.Text.StringBuilder(str.Length)
            For i = 0 To str.Length - 1
                If Char.IsDigit(str, i) Then sb.Append(str(i))
            Next i
            Return sb.ToString()
        End Function

        Friend Shared Function ForceToAlphaString(ByVal str As String) As String
            Dim i As Integer
            Dim sb As New System.Text.StringBuilder(str.Length)
            For i = 0 To str.Length - 1
                If Char.IsLetter(str, i) Then sb.Append(str(i))
            Next i
            Return sb.ToString()
        End Function

        Friend Shared Function ForceToAlphaDigitString(ByVal str As String) As String
            Dim i As Integer
            Dim sb As New System.Text.StringBuilder(str.Length)
            For i = 0 To str.Length - 1
                If Char.IsLetterOrDigit(str, i) Then sb.Append(str(i))
            Next i
            Return sb.ToString()
        End Function

        ''' <summary>
        ''' Keeps every digit, only the first dot, and at most one minus sign, which is written when
        ''' "-" or "(" appears before any digit or dot has been kept; "(12.5.3)" gives "-12.53",
        ''' while "1-2" gives "12" because the digit already cleared firstDash.
        ''' </summary>
        Friend Shared Function ForceNumeric(ByVal str As String) As String
            Dim i As Integer
            Dim firstDash As Boolean = True
            Dim firstDot As Boolean = True
            Dim c As Char
            Dim sb As New System.Text.StringBuilder(str.Length)
            For i = 0 To str.Length - 1
                c = str.Chars(i)
                If Char.IsDigit(c) Then
                    sb.Append(c)
                    firstDash = False
                ElseIf firstDot AndAlso (c = ".") Then
                    sb.Append(".")
                    firstDash = False
                    firstDot = False
                ElseIf firstDash Then
                    If c = "-" OrElse c = "(" Then
                        sb.Append("-")
                        firstDash = False
                    End If
                End If
            Next i
            Return sb.ToString()
        End Function

    End Class
End Namespace
