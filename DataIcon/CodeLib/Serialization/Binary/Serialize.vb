Imports System.IO

Imports System.Runtime.Serialization

Imports System.Runtime.Serialization.Formatters.Binary

Namespace CodeLib.Serialization.Binary
NotInheritable Class Serialize
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Creates or overwrites fileName and writes obj with the same null surrogate selector and
    ''' StreamingContextStates.All that Deserialize.FromFile uses; the Finally closes the stream
    ''' even when Serialize throws.
    ''' </summary>
    Friend Shared Sub ToFile(ByVal fileName As String, ByVal obj As Object)
        Dim fs As FileStream = New FileStream(fileName, FileMode.Create)
        'Create a new StreamingContext and BinaryFormatter
        Dim sc As StreamingContext = New StreamingContext(StreamingContextStates.All)
        Dim bf As BinaryFormatter = New BinaryFormatter(Nothing, sc)

        Try
            bf.Serialize(fs, obj)
            fs.Flush()
        Finally
            fs.Close()
        End Try
    End Sub

End Class
End Namespace
