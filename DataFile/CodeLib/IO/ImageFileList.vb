' Narrows FileList to files whose upper-cased extension is .JPG, .BMP or .GIF. Add, Insert and the
' indexer setter each check the file first and throw BadImageFormatException instead of storing a
' rejected one, so these paths turn other types away.
Imports System.IO

Namespace CodeLib.IO

    Public Class ImageFileList
        Inherits FileList


#Region " Construction "

        Public Sub New()

            MyBase.New()

        End Sub

#End Region

#Region " Methods "

#Region " Add() "

        Public Overrides Overloads Sub Add(ByVal fileInfo As FileInfo)

            If IsValidImageFormat(fileInfo) = True Then

                MyBase.Add(fileInfo)

            Else

                Throw New BadImageFormatException

            End If

        End Sub

#End Region

#Region " Insert() "

        Public Overrides Overloads Sub Insert(ByVal index As Integer, ByVal fileInfo As FileInfo)

            If IsValidImageFormat(fileInfo) = True Then

                MyBase.Insert(index, fileInfo)

            Else

                Throw New BadImageFormatException

            End If

        End Sub

#End Region

#Region " IsValidImageFormat() "

        Public Shared Function IsValidImageFormat(ByVal fileInfo As System.IO.FileInfo) As Boolean

            ' ToUpper makes the test case-insensitive: photo.Jpg gives .JPG and passes, while
            ' .jpeg or .png fail, as does a name with no extension.
            Dim extension As String = fileInfo.Extension.ToUpper

            If extension = ".JPG" OrElse extension = ".BMP" OrElse extension = ".GIF" Then

                Return True

            Else

                Return False

            End If

        End Function

#End Region

#End Region

#Region " Properties "

#Region " Item "

        Default Public Overrides Overloads Property Item(ByVal index As Integer) As System.IO.FileInfo
            Get

                Return MyBase.Item(index)

            End Get
            Set(ByVal value As System.IO.FileInfo)

                ' The check runs before replacing, so a rejected value leaves the slot unchanged.
                If IsValidImageFormat(value) = True Then

                    MyBase.Item(index) = value

                Else

                    Throw New BadImageFormatException

                End If

            End Set
        End Property

#End Region

#End Region

    End Class

End Namespace
