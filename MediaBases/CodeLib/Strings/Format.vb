' Formats phone, zip, credit card and social security strings into fixed layouts. Each method asks
' Information whether the digit count is allowed, keeps only the digits through Force, then
' inserts separators from the right so earlier positions stay put. A string with the wrong number
' of digits, whatever its punctuation, raises ArgumentOutOfRangeException.
Namespace CodeLib.Strings
#Region "Format"
  Friend NotInheritable Class Format
#Region "Construction"
    Private Sub New()
    End Sub
#End Region

#Region "Format"
    ''' <summary>
    ''' Formats a string as a phone number: 0123456789 -> (012) 345-6789
    ''' </summary>
    Friend Shared Function PhoneNumber(ByVal str As String) As String
      ' Only digits are counted, so "012.345.6789" and "0123456789" both pass; a Nothing string
      ' fails inside the digit filter with a NullReferenceException before any check.
      If Information.IsPhoneNumber(str) Then
        str = Force.ForceToDigitString(str)
        ' Inserting at the later position first keeps index 3 valid: 0123456789 becomes
        ' 012345-6789, then 012) 345-6789, then (012) 345-6789.
        Return ("(" & str.Insert(6, "-").Insert(3, ") "))
      Else : Throw New ArgumentOutOfRangeException(str, "String is not a valid phone number.")
      End If
    End Function

    ''' <summary>
    ''' Formats a string as a zip code: 012345678 -> 01234-5678
    ''' </summary>
    Friend Shared Function ZipCode(ByVal str As String) As String
      If Information.IsZipCode(str) Then
        str = Force.ForceToDigitString(str)
        Select Case str.Length
          Case 5 : Return str
          Case Else : Return str.Insert(5, "-")
        End Select
      Else : Throw New ArgumentOutOfRangeException(str, "String is not a valid zip code.")
      End If
    End Function

    ''' <summary>
    ''' Formats a string as a credit card: 0123456789876543 -> 0123-4567-8987-6543
    ''' </summary>
    Friend Shared Function CreditCard(ByVal str As String) As String
      If Information.IsCreditCard(str) Then
        str = Force.ForceToDigitString(str)
        Select Case str.Length
          Case 16 : Return str.Insert(12, "-").Insert(8, "-").Insert(4, "-")
          ' The 19-digit case puts the last three digits in parentheses: 0123456789876543210
          ' becomes 0123-4567-8987-6543 (210).
          Case Else : Return str.Insert(16, " (").Insert(12, "-").Insert(8, "-").Insert(4, "-") & ")"
        End Select
      Else : Throw New ArgumentOutOfRangeException(str, "String is not a valid credit card number.")
      End If
    End Function

    ''' <summary>
    ''' Formats a string as a social security number: 012345678 -> 012-34-5678
    ''' </summary>
    Friend Shared Function SocialSecurity(ByVal str As String) As String
      If Information.IsSocialSecurity(str) Then
        str = Force.ForceToDigitString(str)
        Return str.Insert(5, "-").Insert(3, "-")
      Else : Throw New ArgumentOutOfRangeException(str, "String is not a valid social security number.")
      End If
    End Function
#End Region
  End Class
#End Region
End Namespace
