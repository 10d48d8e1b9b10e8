Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

Namespace CodeLib.Serialization.Binary
''' <summary>
''' Keeps a FileStream open on the current file between calls, unlike ClosedFormatFilePersist, and
''' tracks a FileStates value plus a dirty flag, raising events only on real changes.
''' </summary>
Public Class OpenFormatFilePersist
    Public Event IsDirtyChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Event FileStateChanged(ByVal sender As Object, ByVal e As FileStateChangedEventArgs)

    Public Class FileStateChangedEventArgs
        Public ReadOnly CurrentFileState As IOpenFormatFilePersist.FileStates
        Public ReadOnly PreviousFileState As IOpenFormatFilePersist.FileStates
        Sub New(ByVal currentFileState As IOpenFormatFilePersist.FileStates, ByVal previousFileState As IOpenFormatFilePersist.FileStates)
            Me.CurrentFileState = currentFileState
            Me.PreviousFileState = previousFileState
        End Sub
    End Class

    Private mFileStream As FileStream
    Private mFileInfo As FileInfo
    ''' <summary>
    ''' Starts at NoFile, the enum's first member and so its default value.
    ''' </summary>
    Private mFileState As IOpenFormatFilePersist.FileStates
    Private mIsDirty As Boolean

    Public Sub New()
    End Sub

    Public ReadOnly Property FileInfo() As FileInfo
        Get
            Return mFileInfo
        End Get
    End Property

    Public ReadOnly Property FileState() As IOpenFormatFilePersist.FileStates
        Get
            Return mFileState
        End Get
    End Property

    Public ReadOnly Property IsDirty() As Boolean
        Get
            Return mIsDirty
        End Get
    End Property

    Protected Sub SetState(ByVal fileState As IOpenFormatFilePersist.FileStates)
        If Not Me.FileState = fileState Then
            ' The args are built before the field is overwritten so that PreviousFileState holds
            ' the old value.
            Dim e As New FileStateChangedEventArgs(fileState, mFileState)
            mFileState = fileState
            RaiseEvent FileStateChanged(Me, e)
        End If
    End Sub
    Protected Sub SetIsDirty(ByVal isDirty As Boolean)
        If Not isDirty = Me.IsDirty Then
            mIsDirty = isDirty
            RaiseEvent IsDirtyChanged(Me, New EventArgs)
        End If
    End Sub

    Public Sub Dirty()
        SetIsDirty(True)
    End Sub
    ''' <summary>
    ''' Goes straight from Open to NewFile with one event, whereas FromFile and CloseFile pass
    ''' through NoFile first.
    ''' </summary>
    Public Function NewFile() As Boolean
        'If a file is open, close it.
        If FileState = IOpenFormatFilePersist.FileStates.Open Then
            mFileStream.Close()
        End If

        mFileInfo = Nothing
        SetIsDirty(False)
        SetState(IOpenFormatFilePersist.FileStates.NewFile)

        Return True
    End Function

    ''' <summary>
    ''' Reopening while Open raises two events, Open to NoFile and then NoFile to Open; if the new
    ''' file cannot be opened, the old stream is already closed and the state is NoFile.
    ''' </summary>
    Public Function FromFile(ByVal fileName As String) As Object
        If FileState = IOpenFormatFilePersist.FileStates.Open Then
            mFileStream.Close()
            SetState(IOpenFormatFilePersist.FileStates.NoFile)
        End If

        ' This constructor opens the file for reading and writing, and the stream stays open, so
        ' ToFile(obj) can later rewrite this same file.
        mFileStream = New FileStream(fileName, FileMode.Open)
        mFileStream.Flush()

        mFileInfo = New FileInfo(fileName)
        SetIsDirty(False)
        SetState(IOpenFormatFilePersist.FileStates.Open)
    End Function

    Public Function ToFile(ByVal obj As Object) As Boolean
        Dim bf As New BinaryFormatter
        ' Truncating first keeps a shorter payload from leaving old bytes behind: a 500-byte file
        ' rewritten with 300 bytes would otherwise keep its last 200, and the position also drops
        ' back to 0.
        mFileStream.SetLength(0)
        bf.Serialize(mFileStream, obj)
        mFileStream.Flush()

        SetIsDirty(False)
        SetState(IOpenFormatFilePersist.FileStates.Open)
        Return True
    End Function
    ''' <summary>
    ''' FileMode.Create makes the file or empties an existing one; the write itself goes through the
    ''' one-argument ToFile.
    ''' </summary>
    Public Function ToFile(ByVal obj As Object, ByVal fileName As String) As Boolean

        If FileState = IOpenFormatFilePersist.FileStates.Open Then
            mFileStream.Close()
            SetState(IOpenFormatFilePersist.FileStates.NoFile)
        End If

        mFileStream = New FileStream(fileName, FileMode.Create)
        mFileInfo = New FileInfo(fileName)
        Return ToFile(obj)
    End Function

    Public Function CloseFile() As Boolean
        'If a file is open, close it; then set everything to nothing
        If FileState = IOpenFormatFilePersist.FileStates.Open Then
            mFileStream.Close()
            SetState(IOpenFormatFilePersist.FileStates.NoFile)
        End If

        mFileInfo = Nothing
        mFileStream = Nothing
        SetIsDirty(False)
        ' Coming from Open the state is already NoFile and nothing is raised; coming from NewFile
        ' this is the only transition, NewFile to NoFile.
        SetState(IOpenFormatFilePersist.FileStates.NoFile)

        Return True
    End Function
    ''' <summary>
    ''' Closes the stream only when Open and leaves FileState unchanged.
    ''' </summary>
    Public Sub Dispose()
        If FileState = IOpenFormatFilePersist.FileStates.Open Then
            mFileStream.Close()
        End If

        GC.SuppressFinalize(Me)
    End Sub

End Class
End Namespace
