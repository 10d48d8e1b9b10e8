Imports System.IO

Imports System.Runtime.Serialization

Imports System.Runtime.Serialization.Formatters.Binary

Namespace CodeLib.Serialization.Binary
NotInheritable Class Deserialize
    Private Sub New()
    End Sub

    ' The types the icon files hold, as "type, assembly"; a file holding any other type is refused.
    Private Shared ReadOnly mTypes As String() = {"System.Collections.ArrayList, mscorlib", _
        "System.Drawing.Icon, System.Drawing", "System.Drawing.Size, System.Drawing", _
        "System.Windows.Forms.Cursor, System.Windows.Forms", "DataIcon.DataIconList, DataIcon", "DataIcon.DataIcon, DataIcon"}

    Private NotInheritable Class Binder
        Inherits SerializationBinder
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            If Array.IndexOf(mTypes, typeName & ", " & New Reflection.AssemblyName(assemblyName).Name) < 0 Then
                Throw New SerializationException("The file holds a type it may not hold: " & typeName)
            End If
            Return Nothing
        End Function
    End Class

    ' Note, we've used a ISurrogateSelector of nothing
    ' and a StreamingContext of All; the Binder restricts
    ' the object Deserialization to the types above.

    Friend Shared Function FromFile(ByVal fileName As String) As Object
        Dim fs As FileStream = New FileStream(fileName, FileMode.Open, FileAccess.Read)
        'Create a new StreamingContext and BinaryFormatter
        Dim sc As StreamingContext = New StreamingContext(StreamingContextStates.All)
        Dim bf As BinaryFormatter = New BinaryFormatter(Nothing, sc)
        Dim obj As Object
        bf.Binder = New Binder
        Try
            obj = bf.Deserialize(fs)
            fs.Flush()
        Finally
            fs.Close()
        End Try

        Return obj
    End Function

End Class
End Namespace
