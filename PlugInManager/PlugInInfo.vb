Namespace Global.PlugInInfo
    ''' <summary>
    ''' What the About box lists of one loaded plug-in: its name and version, with its copyright.
    ''' </summary>
    Public Class PlugInInfo
        Public ReadOnly Name As String
        Public ReadOnly Version As System.Version
        Public ReadOnly Copyright As String

        Public Sub New(ByVal name As String, ByVal version As System.Version, ByVal copyright As String)
            Me.Name = name
            Me.Version = version
            Me.Copyright = copyright
        End Sub

        Public Class ComparerByName
            Implements System.Collections.IComparer

            Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
                ' Nothing sorts after every reference, and name comparison ignores case.
                If x Is Nothing And y Is Nothing Then Return 0
                If x Is Nothing Then Return 1
                If y Is Nothing Then Return -1
                Return String.Compare(CType(x, PlugInInfo).Name, CType(y, PlugInInfo).Name, True)
            End Function
        End Class
    End Class
End Namespace
