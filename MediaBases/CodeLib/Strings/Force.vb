Namespace CodeLib.Strings
#Region "Force"
  ''' <summary>
  ''' Holds only shared helpers; the private constructor stops anyone creating an instance.
  ''' </summary>
  Friend NotInheritable Class Force
#Region "Construction"
    Private Sub New()
    End Sub
#End Region

#Region "ForceTo ... String"
    ''' <summary>
    ''' Forces a string to only have digits.
    ''' </summary>
    Friend Shared Function ForceToDigitString(ByVal str As String) As String
      ' A Nothing argument throws here, and an empty string returns empty. Char.IsDigit also
      ' accepts non-ASCII Unicode decimal digits.
      Dim builder As New System.Text.StringBuilder(str.Length)
      Dim pos As Integer
      For pos = 0 To str.Length - 1
        If Char.IsDigit(str, pos) Then builder.Append(str.Chars(pos))
      Next pos
      Return builder.ToString
    End Function

    ''' <summary>
    ''' Forces a string to only have alpha characters.
    ''' </summary>
    Friend Shared Function ForceToAlphaString(ByVal str As String) As String
      Dim builder As New System.Text.StringBuilder(str.Length)
      Dim pos As Integer
      For pos = 0 To str.Length - 1
        If Char.IsLetter(str, pos) Then builder.Append(str.Chars(pos))
      Next pos
      Return builder.ToString
    End Function

    ''' <summary>
    ''' Forces a string to only have alpha & digit characters.
    ''' </summary>
    Friend Shared Function ForceToAlphaDigitString(ByVal str As String) As String
      Dim builder As New System.Text.StringBuilder(str.Length)
      Dim pos As Integer
      For pos = 0 To str.Length - 1
        If Char.IsLetterOrDigit(str, pos) Then builder.Append(str.Chars(pos))
      Next pos
      Return builder.ToString
    End Function
#End Region

#Region "Format"
    ''' <summary>
    ''' Forces a string to be a numeric floating point.
    ''' </summary>
    Friend Shared Function ForceNumeric(ByVal str As String) As String
      Dim firstDot As Boolean = True
      Dim firstDash As Boolean = True
      Dim pos As Integer
      Dim current As Char
      Dim builder As New System.Text.StringBuilder(str.Length)
      ' The first "." is kept and later ones are dropped. One "-" or "(" becomes "-", but only
      ' before any digit or point. All other characters are dropped. Example: "(1,234.5)" gives
      ' "-1234.5".
      For pos = 0 To str.Length - 1
        current = str.Chars(pos)

        ' Is the character a digit
        ' If So, add it on.
        If Char.IsDigit(current) Then
          builder.Append(current)
          firstDash = False

          ' Is the character a decimal?
          ' If So, should be first.
        ElseIf firstDot AndAlso current = "." Then
          builder.Append(".")
          firstDash = False
          firstDot = False

          ' Is the character a negative sign?
          ' If so, add it on.
        ElseIf firstDash Then
          ' Clearing firstDash allows only one sign, so "--5" gives "-5".
          If current = "-" OrElse current = "(" Then
            builder.Append("-")
            firstDash = False
          End If
        End If
      Next pos
      Return builder.ToString
    End Function
#End Region
  End Class
#End Region
End Namespace
