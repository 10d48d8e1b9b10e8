Option Strict On
Option Explicit On

#Const Verbose = False
#Const cTraceOn = False

Imports System.Text

Namespace CodeLib.Strings

  Friend NotInheritable Class Force

#Region " Interface "

    ''' <summary>
    ''' Char.IsDigit accepts any Unicode decimal digit, not only 0-9. Nothing throws on str.Length.
    ''' </summary>
    Friend Shared Function ForceToDigitString(ByVal str As String) As String

      ' Only allow numbers 0 - 9. 

      Dim myLength As Integer = str.Length
      ' The result is never longer than the input, so its length is enough capacity.
      Dim myStringBuilder As New StringBuilder(myLength)

      For i As Integer = 0 To myLength - 1
        If Char.IsDigit(str, i) = True Then myStringBuilder.Append(str.Chars(i))
      Next

      Return myStringBuilder.ToString

    End Function

    Friend Shared Function ForceToAlphaString(ByVal str As String) As String

      ' Only allow letters a-z.

      Dim myLength As Integer = str.Length
      Dim myStringBuilder As New StringBuilder(myLength)

      For i As Integer = 0 To myLength - 1
        ' Char.IsLetter accepts any Unicode letter, including accented ones.
        If Char.IsLetter(str, i) = True Then myStringBuilder.Append(str.Chars(i))
      Next

      Return myStringBuilder.ToString

    End Function

    Friend Shared Function ForceToAlphaDigitString(ByVal str As String) As String

      ' Only allow letters a-z and 0-9

      Dim myLength As Integer = str.Length
      Dim myStringBuilder As New StringBuilder(myLength)

      For i As Integer = 0 To myLength - 1
        If Char.IsLetterOrDigit(str, i) = True Then myStringBuilder.Append(str.Chars(i))
      Next

      Return myStringBuilder.ToString

    End Function

    ''' <summary>
    ''' Keeps digits, at most one period and at most one sign; everything else is dropped. "(12.3.4"
    ''' gives "-12.34".
    ''' </summary>
    Friend Shared Function ForceNumeric(ByVal str As String) As String

      ' This code doesn't automatically convert letters to digits (ie. SUP is accepted on the phone).
      ' This code allows exactly one leading minus sign and one period.

      Dim firstDash As Boolean = True
      ' firstDash stays True until a digit, period or sign is kept; firstDot stays True until a
      ' period is kept.
      Dim firstDot As Boolean = True
      Dim myLength As Integer = str.Length
      Dim myStringBuilder As New StringBuilder(myLength)
      Dim myCharacter As Char
      Dim i As Integer

      For i = 0 To myLength - 1

        myCharacter = str.Chars(i)

        If Char.IsDigit(myCharacter) = True Then

          myStringBuilder.Append(myCharacter)
          firstDash = False

        Else

          ' A period kept before any digit also closes the sign, so ".-5" gives ".5".
          If firstDot = True Then
            If myCharacter = "." Then
              myStringBuilder.Append(".")
              firstDash = False
              firstDot = False
            End If
          End If

          If firstDash = True Then
            ' A leading "(" becomes a minus sign, so "(5)" gives "-5".
            If myCharacter = "-" Or myCharacter = "(" Then
              myStringBuilder.Append("-")
              firstDash = False
            End If
          End If

        End If

      Next

      Return myStringBuilder.ToString

    End Function

#End Region

#Region " Private "

    Private Sub New()

      ' This class is all shared, so don't allow it to be instantiated.

    End Sub

#End Region

  End Class

End Namespace
