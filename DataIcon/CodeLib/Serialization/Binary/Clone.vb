Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

Namespace CodeLib.Serialization.Binary
NotInheritable Class Clone
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Deep-copies obj by serializing it into memory and reading it back, so obj and everything it
    ''' references must be serializable.
    ''' </summary>
    Friend Shared Function CloneObject(ByVal obj As Object) As Object
        Dim ms As MemoryStream
        Dim bf As BinaryFormatter
        Dim retval As Object

        ms = New MemoryStream
        bf = New BinaryFormatter
        bf.Serialize(ms, obj)
        ' Serialize leaves the position at the end, and Deserialize has to start reading from byte
        ' 0.
        ms.Seek(0, SeekOrigin.Begin)
        retval = bf.Deserialize(ms)
        ms.Close()

        Return retval
    End Function

End Class
End Namespace
