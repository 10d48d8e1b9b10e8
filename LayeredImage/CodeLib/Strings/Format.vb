Namespace CodeLib.Strings
    ''' <summary>
    ''' Every function follows the same three steps: check the text with the matching Information
    ''' test, reduce it to digits with Force.ForceToDigitString, then insert separators at fixed
    ''' digit positions; input that fails the test throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend NotInheritable Class Format
        ''' <summary>
        ''' The private constructor stops instances from being made, since every member is Shared.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Inserts go from the highest position down so earlier inserts do not shift later
        ''' positions. Example: "123.456.7890" gives "(123) 456-7890".
        ''' </summary>
        Friend Shared Function PhoneNumber(ByVal str As String) As String
            If Information.IsPhoneNumber(str) Then
                ' Separators in the input are dropped first, so the insert positions count digits
                ' only.
                str = Force.ForceToDigitString(str)
                Return "(" & str.Insert(6, "-").Insert(3, ") ")
            Else
                ' The rejected text is passed as the exception's parameter name.
                Throw New ArgumentOutOfRangeException(str, "String is not a valid phone number.")
            End If
        End Function

        Friend Shared Function ZipCode(ByVal str As String) As String
            If Information.IsZipCode(str) Then
                str = Force.ForceToDigitString(str)
                Select Case str.Length
                    Case 5
                        Return str
                    ' Every length other than five takes this branch and gets a hyphen after the
                    ' fifth digit.
                    Case Else
                        ' Nine digits: "123456789" gives "12345-6789".
                        Return str.Insert(5, "-")
                End Select
            Else
                Throw New ArgumentOutOfRangeException(str, "String is not a valid zip code.")
            End If
        End Function

        Friend Shared Function CreditCard(ByVal str As String) As String
            If Information.IsCreditCard(str) Then
                str = Force.ForceToDigitString(str)
                Select Case str.Length
                    Case 16
                        ' Inserting at 12, then 8, then 4 works from the right, so each earlier
                        ' position still counts bare digits: "1234567890123456" gives
                        ' "1234-5678-9012-3456".
                        Return str.Insert(12, "-").Insert(8, "-").Insert(4, "-")
                    ' Every length other than sixteen lands here, and String.Insert at 16 throws
                    ' ArgumentOutOfRangeException if fewer than sixteen digits remain.
                    Case Else
                        ' Nineteen digits give four groups of four with the last three in
                        ' parentheses: "1234-5678-9012-3456 (789)".
                        Return str.Insert(16, " (").Insert(12, "-").Insert(8, "-").Insert(4, "-") & ")"
                End Select
            Else
                Throw New ArgumentOutOfRangeException(str, "String is not a valid credit card number.")
            End If
        End Function

        Friend Shared Function SocialSecurity(ByVal str As String) As String
            If Information.IsSocialSecurity(str) Then
                ' The hyphen goes in at 5 before 3 so that position 5 still counts bare digits.
                str = Force.ForceToDigitString(str)
                ' "123456789" gives "123-45-6789".
                Return str.Insert(5, "-").Insert(3, "-")
            Else
                Throw New ArgumentOutOfRangeException(str, "String is not a valid social security number.")
            End If
        End Function

    End Class
End Namespace
