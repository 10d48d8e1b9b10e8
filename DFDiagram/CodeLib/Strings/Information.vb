' Yes/no tests on strings. The phone, zip, credit card and social security checks strip the input
' to its digits with Force.ForceToDigitString and judge only how many digits remain, so
' punctuation, spaces and letters anywhere are ignored. Format runs these checks before it inserts
' separators. IsDate and IsInteger instead attempt a Visual Basic conversion and report whether it
' threw.
Option Strict On
Option Explicit On

#Const Verbose = False
#Const cTraceOn = False


Namespace CodeLib.Strings

  Friend NotInheritable Class Information

#Region " Interface "

#Region " Date "

    ' Same as Microsoft.VisualBasic.IsDate() 

    Friend Shared Function IsDate(ByVal str As String) As Boolean

      Try
        ' Try to convert an expression to a data type 
        Dim myDate As Date = CDate(str)
      Catch e As Exception
        Return False
      End Try

      Return True

    End Function

#End Region

#Region " Integer "

    Friend Shared Function IsInteger(ByVal str As String) As Boolean

      Try
        ' Try to convert an expression to a data type 
        Dim myInteger As Integer = CInt(str)
      Catch e As Exception
        Return False
      End Try

      Return True

    End Function

#End Region

#Region " Phone Number "

    Friend Shared Function IsPhoneNumber(ByVal str As String) As Boolean

      str = Force.ForceToDigitString(str)

      Dim myLength As Integer = str.Length

      If myLength = 10 Then
        Return True
      Else
        Return False
      End If

    End Function

#End Region

#Region " Zip Code "

    Friend Shared Function IsZipCode(ByVal str As String) As Boolean

      str = Force.ForceToDigitString(str)

      Dim myLength As Integer = str.Length

      ' Five digits is a plain zip code and nine is zip plus four, so "12345-6789" passes.
      If myLength = 5 Or myLength = 9 Then
        Return True
      Else
        Return False
      End If

    End Function

#End Region

#Region " Credit Card "

    Friend Shared Function IsCreditCard(ByVal str As String) As Boolean

      str = Force.ForceToDigitString(str)

      Dim myLength As Integer = str.Length

      If myLength = 16 Or myLength = 19 Then
        Return True
      Else
        Return False
      End If

    End Function

#End Region

#Region " Social Security Number "

    Friend Shared Function IsSocialSecurity(ByVal str As String) As Boolean

      str = Force.ForceToDigitString(str)

      Dim myLength As Integer = str.Length

      If myLength = 9 Then
        Return True
      Else
        Return False
      End If

    End Function

#End Region

#End Region

#Region " Private "

    Private Sub New()

      ' This class is all shared, so don't allow it to be instantiated.

    End Sub

#End Region

  End Class

End Namespace
