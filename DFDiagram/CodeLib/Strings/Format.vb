' Formats phone, zip code, credit card and social security numbers for display. Each method first
' checks the input with the matching Information test, which counts only digits. It then strips
' everything but digits with Force.ForceToDigitString and inserts separators into the bare digits.
Option Strict On
Option Explicit On

#Const Verbose = False
#Const cTraceOn = False


Namespace CodeLib.Strings

  Friend NotInheritable Class Format

#Region " Interface "

    Friend Shared Function PhoneNumber(ByVal str As String) As String

      If Information.IsPhoneNumber(str) = False Then Throw New ArgumentOutOfRangeException(str, "String is not a valid phone number.")

      str = Force.ForceToDigitString(str)

      ' Separators are inserted right to left so each earlier index still points into the
      ' untouched digits: "5551234567" becomes "555123-4567", then "555) 123-4567", and "(555)
      ' 123-4567" once the "(" is prefixed.
      str = str.Insert(6, "-").Insert(3, ") ")
      str = "(" & str

      Return str

    End Function

    Friend Shared Function ZipCode(ByVal str As String) As String

      If Information.IsZipCode(str) = False Then Throw New ArgumentOutOfRangeException(str, "String is not a valid zip code.")

      str = Force.ForceToDigitString(str)

      Select Case str.Length
        Case 5
          'do nothing
        Case Else
          str = str.Insert(5, "-")
      End Select

      Return str

    End Function

    Friend Shared Function CreditCard(ByVal str As String) As String

      If Information.IsCreditCard(str) = False Then Throw New ArgumentOutOfRangeException(str, "String is not a valid credit card number.")

      str = Force.ForceToDigitString(str)

      Select Case str.Length
        Case 16
          str = str.Insert(12, "-").Insert(8, "-").Insert(4, "-")
        Case Else
          ' A 19-digit input "1234567812345678901" becomes "1234-5678-1234-5678 (901)", with the
          ' last three digits in parentheses.
          str = str.Insert(16, " (").Insert(12, "-").Insert(8, "-").Insert(4, "-") & ")"
      End Select

      Return str

    End Function

    Friend Shared Function SocialSecurity(ByVal str As String) As String

      If Information.IsSocialSecurity(str) = False Then Throw New ArgumentOutOfRangeException(str, "String is not a valid social security number.")

      str = Force.ForceToDigitString(str)
      ' "123456789" becomes "12345-6789" and then "123-45-6789".
      str = str.Insert(5, "-").Insert(3, "-")
      Return str

    End Function

#End Region

#Region " Private "

    Private Sub New()

      ' This class is all shared, so don't allow it to be instantiated.

    End Sub

#End Region

  End Class

End Namespace
