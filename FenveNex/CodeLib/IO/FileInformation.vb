Option Explicit On 
Option Strict On

Imports System
Imports System.IO

Namespace CodeLib.IO

''' <summary>
''' Splits on the last backslash or platform separator ("/" under Mono), and the last dot.
''' </summary>
Friend NotInheritable Class FileInformation
    Private Sub New()
    End Sub

    Friend Shared Function GetExtension(ByVal fileName As String) As String
        ' The result keeps the dot: "C:\a\b.jpg" gives ".jpg". A path with no dot throws
        ' ArgumentOutOfRangeException.
        Return fileName.Substring(fileName.LastIndexOf("."))
    End Function

    Friend Shared Function GetDirectory(ByVal fileName As String) As String
        ' There is no trailing separator: "C:\a\b.jpg" gives "C:\a". A path with no separator
        ' throws.
        Return fileName.Substring(0, fileName.LastIndexOfAny({"\"c, System.IO.Path.DirectorySeparatorChar}))
    End Function

    Friend Shared Function GetFileTitle(ByVal fileName As String) As String
        Dim pathDirectoryDelimiterIndex As Integer = fileName.LastIndexOfAny({"\"c, System.IO.Path.DirectorySeparatorChar}) + 1 ' one char after the last separator in the path
        Dim fileTitleDelimiterIndex As Integer = fileName.LastIndexOf(".")
        ' For "C:\a\b.jpg" the start is 5 and the dot is at 6, giving "b".
        Return fileName.Substring(pathDirectoryDelimiterIndex, fileTitleDelimiterIndex - pathDirectoryDelimiterIndex)
    End Function

    Friend Shared Function GetFileTitle(ByVal fileInfo As System.IO.FileInfo) As String
        ' Extension includes the dot, so "b.jpg" minus ".jpg" leaves "b".
        Return fileInfo.Name.Substring(0, fileInfo.Name.Length - fileInfo.Extension.Length)
    End Function

    Friend Shared Function GetFileFullTitle(ByVal fileName As String) As String
        Dim pathDirectoryDelimiterIndex As Integer = fileName.LastIndexOfAny({"\"c, System.IO.Path.DirectorySeparatorChar}) + 1 ' one char after the last separator in the path
        Return fileName.Substring(pathDirectoryDelimiterIndex)
    End Function

End Class

End Namespace
