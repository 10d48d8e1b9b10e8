#Region " Option Statements "

Option Strict On
Option Explicit On

#End Region

#Region " Imports "

Imports System.Text

#End Region

Namespace CodeLib.Strings

#Region " Class: Force "

    ''' <summary>Namespace for force related code</summary>
    Friend NotInheritable Class Force

#Region " Constructor & Destructor "

        ''' <summary>
        ''' Private constructor: the class holds only shared members and is never instantiated.
        ''' </summary>
        Private Sub New()
        End Sub

#End Region

#Region " Code "

        ''' <summary>Force a string to contain only digits.</summary>
        ''' <param name="str">String containing the desired contents.</param>
        ''' <returns>String modified to contain the desired contents.</returns>
        Friend Shared Function ForceToDigitString(ByVal str As String) As String
            ' str must not be Nothing. Capacity is the input length, since filtering can only
            ' shorten it; empty input returns an empty string.
            Dim chars As New System.Text.StringBuilder(str.Length)
            For charIndex As Integer = 0 To str.Length - 1
                ' Char.IsDigit accepts any Unicode decimal digit, so digits from other scripts are
                ' kept too.
                If Char.IsDigit(str, charIndex) Then chars.Append(str.Chars(charIndex))
            Next
            Return chars.ToString
        End Function

        ''' <summary>Force a string to contain only characters.</summary>
        ''' <param name="str">String containing the desired contents.</param>
        ''' <returns>String modified to contain the desired contents.</returns>
        Friend Shared Function ForceToAlphaString(ByVal str As String) As String
            Dim chars As New System.Text.StringBuilder(str.Length)
            For charIndex As Integer = 0 To str.Length - 1
                ' Char.IsLetter is Unicode-aware, so accented and non-Latin letters are kept.
                If Char.IsLetter(str, charIndex) Then chars.Append(str.Chars(charIndex))
            Next
            Return chars.ToString
        End Function

        ''' <summary>Force a string to contain only characters and digits.</summary>
        ''' <param name="str">String containing the desired contents.</param>
        ''' <returns>String modified to contain the desired contents.</returns>
        Friend Shared Function ForceToAlphaDigitString(ByVal str As String) As String
            Dim chars As New System.Text.StringBuilder(str.Length)
            For charIndex As Integer = 0 To str.Length - 1
                If Char.IsLetterOrDigit(str, charIndex) Then chars.Append(str.Chars(charIndex))
            Next
            Return chars.ToString
        End Function

        ''' <summary>Force a string to contain only numeric characters.</summary>
        ''' <param name="str">String containing the desired contents.</param>
        ''' <returns>String modified to contain the desired contents.</returns>
        Friend Shared Function ForceNumeric(ByVal str As String) As String

            Dim currentChar As Char
            Dim intChar As Integer
            ' Cleared by the first digit, point or sign, so only a sign before any number is kept.
            Dim allowSign As Boolean = True
            ' Cleared by the first point, so "1.2.3" gives "1.23".
            Dim allowDec As Boolean = True
            Dim chars As New System.Text.StringBuilder(str.Length)

            For intChar = 0 To str.Length - 1
                currentChar = str.Chars(intChar)
                If Char.IsDigit(currentChar) Then
                    chars.Append(currentChar)
                    allowSign = False
                ElseIf allowDec AndAlso (currentChar.ToString = ".") Then
                    chars.Append(".")
                    allowSign = False
                    allowDec = False
                ElseIf allowSign Then
                    ' An opening parenthesis also counts as a minus sign, so "(12.3.4)" gives
                    ' "-12.34"; later signs and the closing parenthesis are dropped.
                    If currentChar.ToString() = "-" OrElse currentChar.ToString() = "(" Then
                        chars.Append("-")
                        allowSign = False
                    End If
                End If
            Next

            Return chars.ToString()

        End Function

#End Region

    End Class

#End Region

End Namespace
