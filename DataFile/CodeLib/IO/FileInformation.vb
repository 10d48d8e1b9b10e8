Imports System.IO

Namespace CodeLib.IO

    Friend NotInheritable Class FileInformation

        Private Sub New()

            ' This class shouldn't be created

        End Sub

#Region " Methods "

#Region " GetExtension() "

        Friend Shared Function GetExtension(ByVal fileName As String) As String

            ' The result keeps the dot, e.g. "C:\data\a.txt" gives ".txt". A name with no dot
            ' gives "".
            Dim dot As Integer = fileName.LastIndexOf(".")
            If dot <= fileName.LastIndexOfAny({"\"c, System.IO.Path.DirectorySeparatorChar}) Then Return ""
            Return fileName.Substring(dot)

        End Function

#End Region

#Region " GetDirectory() "

        Friend Shared Function GetDirectory(ByVal fileName As String) As String

            ' A backslash or the platform's separator splits. Returns the path without its trailing
            ' separator, e.g. "C:\data\a.txt" gives "C:\data". A name with no separator throws.
            Return fileName.Substring(0, fileName.LastIndexOfAny({"\"c, System.IO.Path.DirectorySeparatorChar}))

        End Function

#End Region

#Region " GetFileTitle() "

        Friend Shared Function GetFileTitle(ByVal fileName As String) As String

            Dim start As Integer = fileName.LastIndexOfAny({"\"c, System.IO.Path.DirectorySeparatorChar}) + 1
            Dim titleEnd As Integer = fileName.LastIndexOf(".")
            If titleEnd < start Then titleEnd = fileName.Length

            ' The title ends at the last dot, so only the final extension goes:
            ' "C:\data\a.b.txt" has start 8 and dot 11, giving "a.b". A name with no dot
            ' comes back whole.
            Return fileName.Substring(start, titleEnd - start)

        End Function

        Friend Shared Function GetFileTitle(ByVal fileInfo As FileInfo) As String

            ' Extension is empty when the name has no dot, so the whole Name comes back.
            Return fileInfo.Name.Substring(0, fileInfo.Name.Length - fileInfo.Extension.Length)

        End Function

#End Region

#Region " GetFileFullTitle() "

        Friend Shared Function GetFileFullTitle(ByVal fileName As String) As String

            Return fileName.Substring(fileName.LastIndexOfAny({"\"c, System.IO.Path.DirectorySeparatorChar}) + 1)

        End Function

#End Region

#End Region

    End Class

End Namespace
