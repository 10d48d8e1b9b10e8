Namespace CodeLib.Serialization.Binary
''' <summary>
''' DataIconList implements this contract, where FromFile and ToFile report failure by returning the
''' exception instead of throwing, and return Nothing on success.
''' </summary>
Public Interface IClosedFormatFilePersist
    Event FileNameChanged(ByVal sender As Object, ByVal e As EventArgs)
    Event IsDirtyChanged(ByVal sender As Object, ByVal e As EventArgs)
    Event IsNewChanged(ByVal sender As Object, ByVal e As EventArgs)
    ReadOnly Property FileName() As String
    ReadOnly Property IsDirty() As Boolean
    ReadOnly Property IsNew() As Boolean
    Sub NewFile()
    Function FromFile(ByVal fileName As String) As Exception
    Function ToFile(ByVal fileName As String) As Exception
End Interface
End Namespace
