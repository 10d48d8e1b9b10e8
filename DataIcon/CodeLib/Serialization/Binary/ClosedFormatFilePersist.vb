Namespace CodeLib.Serialization.Binary
''' <summary>
''' Tracks the file name and the new and dirty flags of a document saved as one binary-serialized
''' object, opening the file only for the length of each FromFile or ToFile call.
''' </summary>
Public Class ClosedFormatFilePersist
    Public Event FileNameChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Event IsDirtyChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Event IsNewChanged(ByVal sender As Object, ByVal e As EventArgs)

    Private mFileName As String
    Private mIsDirty As Boolean = False
    Private mIsNew As Boolean = True

    Public ReadOnly Property FileName() As String
        Get
            Return mFileName
        End Get
    End Property
    Public ReadOnly Property IsNew() As Boolean
        Get
            Return mIsNew
        End Get
    End Property
    Public ReadOnly Property IsDirty() As Boolean
        Get
            Return mIsDirty
        End Get
    End Property

    ''' <summary>
    ''' Each Set method stores the value and raises its event only when the value differs; VB string
    ''' equality treats Nothing and "" alike, so NewFile on a fresh instance raises no
    ''' FileNameChanged.
    ''' </summary>
    Protected Sub SetFileName(ByVal fileName As String)
        If Not Me.FileName = fileName Then
            mFileName = fileName
            RaiseEvent FileNameChanged(Me, New EventArgs)
        End If
    End Sub
    Protected Sub SetIsNew(ByVal isNew As Boolean)
        If Not Me.IsNew = isNew Then
            mIsNew = isNew
            RaiseEvent IsNewChanged(Me, New EventArgs)
        End If
    End Sub
    Protected Sub SetIsDirty(ByVal isDirty As Boolean)
        If Not Me.IsDirty = isDirty Then
            mIsDirty = isDirty
            RaiseEvent IsDirtyChanged(Me, New EventArgs)
        End If
    End Sub

    Public Sub Dirty()
        SetIsDirty(True)
    End Sub
    Public Sub NewFile()
        SetFileName("")
        SetIsNew(True)
        SetIsDirty(False)
    End Sub

    ''' <summary>
    ''' Returns the deserialized object on success or the caught exception itself, so callers must
    ''' type-test the result; the name and flags change only on success.
    ''' </summary>
    Public Function FromFile(ByVal fileName As String) As Object
        Try
            FromFile = Deserialize.FromFile(fileName)
        Catch e As Exception
            Return e
        End Try
        SetFileName(fileName)
        SetIsDirty(False)
        SetIsNew(False)
    End Function

    ''' <summary>
    ''' Returns Nothing on success or the exception; a failed write leaves the name and flags
    ''' unchanged.
    ''' </summary>
    Public Function ToFile(ByVal fileName As String, ByVal obj As Object) As Exception
        Try
            Serialize.ToFile(fileName, obj)
        Catch e As Exception
            Return e
        End Try
        SetFileName(fileName)
        SetIsDirty(False)
        SetIsNew(False)
        Return Nothing
    End Function

End Class
End Namespace
