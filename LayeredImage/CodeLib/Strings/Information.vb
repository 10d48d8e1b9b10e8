' Answers yes-or-no checks on free-form text: the date and integer checks attempt a VB conversion
' and treat any exception as a no, while the others strip everything but digits through
' Force.ForceToDigitString and compare only the digit count, so separators and letters never
' affect the result.
Namespace CodeLib.Strings
    Friend NotInheritable Class Information
        Private Sub New()
        End Sub

        Friend Shared Function IsDate(ByVal str As String) As Boolean
            Try
                Dim dt As DateTime = CDate(str)
            Catch ex As Exception
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' CInt rounds text such as "3.7" to 4 instead of failing, so it counts as an integer;
        ''' out-of-range text like "3000000000" throws and gives False.
        ''' </summary>
        Friend Shared Function IsInteger(ByVal str As String) As Boolean
            Try
                Dim i As Integer = CInt(str)
            Catch ex As Exception
                Return False
            End Try
            Return True
        End Function

        Friend Shared Function IsPhoneNumber(ByVal str As String) As Boolean
            Return (Force.ForceToDigitString(str).Length = 10)
        End Function

        Friend Shared Function IsZipCode(ByVal str As String) As Boolean
            str = Force.ForceToDigitString(str)
            Return (str.Length = 5) Or (str.Length = 9)
        End Function

        Friend Shared Function IsCreditCard(ByVal str As String) As Boolean
            str = Force.ForceToDigitString(str)
            Return (str.Length = 16) Or (str.Length = 19)
        End Function

        Friend Shared Function IsSocialSecurity(ByVal str As String) As Boolean
            Return (Force.ForceToDigitString(str).Length = 9)
        End Function

    End Class
End Namespace
