Imports System.IO

Imports System.Runtime.Serialization

Imports System.Runtime.Serialization.Formatters.Binary

Namespace CodeLib.Serialization.Binary
NotInheritable Class Deserialize
    Private Sub New()
    End Sub

    ' Note, we've used a ISurrogateSelector of nothing
    ' and a StreamingContext of All to not restrict the
    ' object Deserialization.

    Friend Shared Function FromFile(ByVal fileName As String) As Object
        Dim fs As FileStream = New FileStream(fileName, FileMode.Open)
        'Create a new StreamingContext and BinaryFormatter
        Dim sc As StreamingContext = New StreamingContext(StreamingContextStates.All)
        Dim bf As BinaryFormatter = New BinaryFormatter(Nothing, sc)
        Dim obj As Object
        obj = CType(bf.Deserialize(fs), Object)
        fs.Flush()
        fs.Close()

        Return obj
    End Function

End Class
End Namespace
