Namespace CodeLib.Serialization.Binary
Public Interface IOpenFormatFilePersist
    ''' <summary>
    ''' NoFile means no file, NewFile an unsaved document without a file, and Open a FileStream held
    ''' on the file named by FileInfo.
    ''' </summary>
    Enum FileStates
        NoFile
        NewFile
        Open
    End Enum

    Event IsDirtyChanged(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' The args carry both the new and the previous state, so handlers can tell Open to NoFile
    ''' apart from NewFile to NoFile.
    ''' </summary>
    Event FileStateChanged(ByVal sender As Object, ByVal e As OpenFormatFilePersist.FileStateChangedEventArgs)

    ReadOnly Property IsDirty() As Boolean
    ReadOnly Property FileInfo() As System.IO.FileInfo
    ReadOnly Property FileState() As IOpenFormatFilePersist.FileStates

    Function NewFile() As Boolean
    Function FromFile(ByVal fileName As String) As Boolean
    Function ToFile() As Boolean
    Function ToFile(ByVal fileName As String) As Boolean
    Function CloseFile() As Boolean

    Overloads Sub Dispose()
    Sub Finalize()
End Interface
End Namespace
