Namespace CodeLib.IO
    Friend NotInheritable Class FileInformation
        Private Sub New()
        End Sub

        Friend Shared Function GetExtension(ByVal fileName As String) As String
            ' The result includes the dot. A name without a dot throws.
            Return fileName.Substring(fileName.LastIndexOf("."))
        End Function

        Friend Shared Function GetDirectory(ByVal fileName As String) As String
            ' A backslash or the platform's separator splits. The result has no trailing separator,
            ' and a name without one throws.
            Return fileName.Substring(0, fileName.LastIndexOfAny({"\"c, System.IO.Path.DirectorySeparatorChar}))
        End Function

        Friend Shared Function GetFileTitle(ByVal fileName As String) As String
            Dim length As Integer
            If fileName.LastIndexOfAny({"\"c, System.IO.Path.DirectorySeparatorChar}) <> -1 Then
                ' "C:\a\b.c.txt" gives "b.c": only the last extension is removed. The name must
                ' contain a dot after the last separator.
                Dim indexBeginFileTitle = fileName.LastIndexOfAny({"\"c, System.IO.Path.DirectorySeparatorChar}) + 1
                Dim indexEndFileTitle = fileName.LastIndexOf(".")
                length = indexEndFileTitle - indexBeginFileTitle
                Return fileName.Substring(indexBeginFileTitle, length)
            Else
                length = fileName.LastIndexOf(".")
                Return fileName.Substring(0, length)
            End If
        End Function

        Friend Shared Function GetFileTitle(ByVal fileInfo As System.IO.FileInfo) As String
            Return fileInfo.Name.Substring(0, fileInfo.Name.Length - fileInfo.Extension.Length)
        End Function

        Friend Shared Function GetFileFullTitle(ByVal fileName As String) As String
            ' With no separator, -1 + 1 = 0, so the whole name is returned.
            Dim indexBeginFileFullTitle = fileName.LastIndexOfAny({"\"c, System.IO.Path.DirectorySeparatorChar}) + 1
            Return fileName.Substring(indexBeginFileFullTitle)
        End Function

    End Class
End Namespace
