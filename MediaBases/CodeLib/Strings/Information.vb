Namespace CodeLib.Strings
#Region "Information"
  Friend NotInheritable Class Information
#Region "Construction"
    Private Sub New()
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' Determines if a given string is in a valid date format.
    ''' </summary>
    Friend Shared Function IsDate(ByVal str As String) As Boolean
      ' CDate parses using the current culture, so the same string can pass on one machine and
      ' fail on another. Any exception counts as false.
      Try : Dim d As DateTime = CDate(str)
      Catch ex As Exception : Return False
      End Try
      Return True
    End Function

    ''' <summary>
    ''' Determines if a given string is in a valid integer format.
    ''' </summary>
    Friend Shared Function IsInteger(ByVal str As String) As Boolean
      ' CInt rounds fractions, so "2.5" passes. Values outside the Integer range overflow and
      ' return False.
      Try : Dim i As Integer = CInt(str)
      Catch ex As Exception : Return False
      End Try
      Return True
    End Function

    ''' <summary>
    ''' Determines if a given string is in a valid phone number format.
    ''' </summary>
    Friend Shared Function IsPhoneNumber(ByVal str As String) As Boolean
      ' Only the digit count is checked. Letters and separators are ignored, so "a012-345-6789"
      ' passes.
      Return (Force.ForceToDigitString(str).Length = 10)
    End Function

    ''' <summary>
    ''' Determines if a given string is in a valid zipcode format.
    ''' </summary>
    Friend Shared Function IsZipCode(ByVal str As String) As Boolean
      str = Force.ForceToDigitString(str)
      ' Format.ZipCode depends on these being the only two lengths.
      Return ((str.Length = 5) Or (str.Length = 9))
    End Function

    ''' <summary>
    ''' Determines if a given string is in a valid credit card format.
    ''' </summary>
    Friend Shared Function IsCreditCard(ByVal str As String) As Boolean
      str = Force.ForceToDigitString(str)
      ' Only the length is checked. Format.CreditCard handles exactly these two lengths.
      Return ((str.Length = 16) Or (str.Length = 19))
    End Function

    ''' <summary>
    ''' Determines if a given string is in a valid social security number format.
    ''' </summary>
    Friend Shared Function IsSocialSecurity(ByVal str As String) As Boolean
      Return (Force.ForceToDigitString(str).Length = 9)
    End Function
#End Region
  End Class
#End Region
End Namespace
