#Region " Option Statements "

Option Strict On
Option Explicit On

#End Region

#Region " Imports "


#End Region

Namespace CodeLib.Strings

#Region " Class: Information "

    ''' <summary>Namespace for information related code</summary>
    Friend NotInheritable Class Information

#Region " Constructor & Destructor "

        ''' <summary>
        ''' Private constructor: the class holds only shared members and is never instantiated.
        ''' </summary>
        Private Sub New()
        End Sub

#End Region

#Region " Code "

        ''' <summary>Determines whether the string contains a <strong>Date</strong>.</summary>
        ''' <param name="str">String to be analyzed.</param>
        Friend Shared Function IsDate(ByVal str As String) As Boolean
            ' CDate follows the current culture, so the same text can pass on one machine and fail
            ' on another; any conversion exception returns False.
            Try
                Dim d As Date = CDate(str)
            Catch ex As Exception
                Return False
            End Try
            Return True
        End Function

        ''' <summary>Determines whether the string contains an <strong>Integer</strong>.</summary>
        ''' <param name="str">String to be analyzed.</param>
        Friend Shared Function IsInteger(ByVal str As String) As Boolean
            ' CInt rounds, so "2.5" and "12.7" return True; values beyond the Integer range throw
            ' and return False.
            Try
                Dim i As Integer = CInt(str)
            Catch ex As Exception
                Return False
            End Try
            Return True
        End Function

        ''' <summary>Used to test whether a string of digits is a valid phone number.</summary>
        ''' <param name="str">String to be analyzed.</param>
        ''' <returns>True if string is a valid phone number.</returns>
        Friend Shared Function IsPhoneNumber(ByVal str As String) As Boolean
            ' Only the number of digits matters; other characters are ignored, so "(555) 123-4567"
            ' passes. str must not be Nothing.
            Return Force.ForceToDigitString(str).Length = 10
        End Function

        ''' <summary>Used to test whether a string is a valid zip code.</summary>
        ''' <param name="str">String to be analyzed.</param>
        ''' <returns>True if string is a valid zip code.</returns>
        Friend Shared Function IsZipCode(ByVal str As String) As Boolean
            str = Force.ForceToDigitString(str)
            ' Five digits, or nine for the plus-four form that Format.ZipCode splits after the
            ' fifth.
            Return (str.Length = 5 Or str.Length = 9)
        End Function

        ''' <summary>Used to test whether a string is a valid credit card number.</summary>
        ''' <param name="str">String to be analyzed.</param>
        ''' <returns>True if string is a valid credit card number.</returns>
        Friend Shared Function IsCreditCard(ByVal str As String) As Boolean
            str = Force.ForceToDigitString(str)
            ' Only the length is checked, 16 or 19 digits; no checksum is applied.
            Return (str.Length = 16 Or str.Length = 19)
        End Function

        ''' <summary>Used to test whether a string is a valid social security number.</summary>
        ''' <param name="str">String to be analyzed.</param>
        ''' <returns>True if string is a valid social security number.</returns>
        Friend Shared Function IsSocialSecurity(ByVal str As String) As Boolean
            ' Nine digits; separators are ignored.
            Return Force.ForceToDigitString(str).Length = 9
        End Function

#End Region

    End Class

#End Region

End Namespace
