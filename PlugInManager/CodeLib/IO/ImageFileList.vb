' Keeps a file list limited to image files: the indexed setter, Add and Insert each check the
' extension with IsValidImageFormat first and throw BadImageFormatException instead of passing a
' rejected file to the base list.
Imports System.IO

Namespace CodeLib.IO

    Public Class ImageFileList
        Inherits FileList

        ''' <exception cref="System.BadImageFormatException">If file's image format is not valid.</exception>
        Default Overrides Property Item(ByVal index As Integer) As System.IO.FileInfo
            Get
                Return MyBase.Item(index)
            End Get
            Set(ByVal Value As System.IO.FileInfo)
                ' Validation runs before the base setter, so a rejected value leaves the entry
                ' already at index untouched.
                If (IsValidImageFormat(Value) = True) Then
                    MyBase.Item(index) = Value
                Else
                    Throw New System.BadImageFormatException
                End If
            End Set
        End Property

        '''<exception cref="System.BadImageFormatException">If file's image format is not valid.</exception>
        Overrides Sub Add(ByVal fileInfo As System.IO.FileInfo)
            If (IsValidImageFormat(fileInfo) = True) Then
                MyBase.Add(fileInfo)
            Else
                Throw New System.BadImageFormatException
            End If
        End Sub

        '''<exception cref="System.BadImageFormatException">If file's image format is not valid.</exception>
        Overrides Sub Insert(ByVal index As Integer, ByVal fileInfo As System.IO.FileInfo)
            ' The index is handled by the base Insert, which only runs after the file passes the
            ' check.
            If (IsValidImageFormat(fileInfo) = True) Then
                MyBase.Insert(index, fileInfo)
            Else
                Throw New System.BadImageFormatException
            End If
        End Sub

        ''' <summary>
        ''' Only support .JPG, .BMP, and .GIF formats
        ''' </summary>
        Public Shared Function IsValidImageFormat(ByVal fileInfo As FileInfo) As Boolean
            ' Only the extension is compared, upper-cased so case doesn't matter: "photo.jpg"
            ' gives ".JPG" and passes, while "photo.jpeg" or "photo.png" returns False; file
            ' contents are never read.
            Dim fileExtension As String = fileInfo.Extension.ToUpper
            If (fileExtension = ".JPG") Then
                Return True
            ElseIf (fileExtension = ".BMP") Then
                Return True
            ElseIf (fileExtension = ".GIF") Then
                Return True
            Else
                Return False
            End If
        End Function

    End Class

End Namespace
