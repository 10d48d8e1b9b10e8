#Region " Option Statements "

Option Strict On
Option Explicit On

#End Region

#Region " Imports "

Imports FenveNex.CodeLib.Strings

#End Region

Namespace CodeLib.Strings

#Region " Class: Format "

    ''' <summary>Namespace for formatting related code</summary>
    Friend NotInheritable Class Format

#Region " Constructor & Destructor "

        ''' <summary>
        ''' Private constructor: the class holds only shared members and is never instantiated.
        ''' </summary>
        Private Sub New()
        End Sub

#End Region

#Region " Code "

        ''' <summary>Forces a string into the format of "(###) ###-####"</summary>
        ''' <param name="str">String to be formatted.</param>
        ''' <returns>Formatted string.</returns>
        ''' <remarks>This function assumes the string supplied is 10 digits long.</remarks>
        Friend Shared Function PhoneNumber(ByVal str As String) As String

            ' Validation counts digits only, so punctuated input such as "555.123.4567" is
            ' accepted before it is stripped.
            If Information.IsPhoneNumber(str) Then
                str = Force.ForceToDigitString(str)
                ' Inserting at 6 before 3 keeps the later offset valid: "5551234567" gives
                ' "555123-4567", then "(555) 123-4567".
                Return String.Concat("(", str.Insert(6, "-").Insert(3, ") "))
            Else
                Throw New System.ArgumentOutOfRangeException(str, "String is not a valid phone number.")
            End If

        End Function

        ''' <summary>Forces a string into the format of "#####-####"</summary>
        ''' <param name="str">String to be formatted.</param>
        ''' <returns>Formatted string.</returns>
        Friend Shared Function ZipCode(ByVal str As String) As String

            If Information.IsZipCode(str) Then
                str = Force.ForceToDigitString(str)
                ' IsZipCode allows only 5 or 9 digits, so Case Else is the nine-digit form:
                ' "123456789" gives "12345-6789".
                Select Case str.Length
                    Case 5 ' Is Zip Code
                        Return str
                    Case Else ' Is Zip Code Plus 4
                        Return str.Insert(5, "-")
                End Select
            Else
                Throw New System.ArgumentOutOfRangeException(str, "String is not a valid zip code.")
            End If

        End Function

        ''' <summary>Forces a string into the format of "####-####-####-#### (###)"</summary>
        ''' <param name="str">String to be formatted.</param>
        ''' <returns>Formatted string.</returns>
        Friend Shared Function CreditCard(ByVal str As String) As String

            If Information.IsCreditCard(str) Then
                str = Force.ForceToDigitString(str)
                ' IsCreditCard allows only 16 or 19 digits. Inserts run from the highest offset
                ' down so lower offsets stay valid; "1234567812345678901" gives
                ' "1234-5678-1234-5678 (901)".
                Select Case str.Length
                    Case 16
                        Return str.Insert(12, "-").Insert(8, "-").Insert(4, "-")
                    Case Else
                        Return str.Insert(16, " (").Insert(12, "-").Insert(8, "-").Insert(4, "-") & ")"
                End Select
            Else
                Throw New System.ArgumentOutOfRangeException(str, "String is not a valid credit card number.")
            End If

        End Function

        ''' <summary>Forces a string into the format of "###-##-####"</summary>
        ''' <param name="str">String to be formatted.</param>
        ''' <returns>Formatted string.</returns>
        ''' <remarks>This function assumes the string supplied is 9 digits long.</remarks>
        Friend Shared Function SocialSecurity(ByVal str As String) As String

            If Information.IsSocialSecurity(str) Then
                str = Force.ForceToDigitString(str)
                ' "123456789" gives "12345-6789", then "123-45-6789".
                Return str.Insert(5, "-").Insert(3, "-")
            Else
                Throw New System.ArgumentOutOfRangeException(str, "String is not a valid social security number.")
            End If

        End Function

#End Region

    End Class

#End Region

End Namespace
