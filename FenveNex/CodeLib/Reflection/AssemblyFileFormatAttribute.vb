' Defines an assembly-level attribute that stores a single file-format string, passed to its
' constructor and readable or replaceable through FileFormat.
Namespace CodeLib.Reflection
	<AttributeUsage(AttributeTargets.Assembly)> _
	Public Class AssemblyFileFormatAttribute
		Inherits System.Attribute

		Public Sub New(ByVal fileFormat As String)
			Me.FileFormat = fileFormat
		End Sub

		Private mFileFormat As String
		Public Property FileFormat() As String
			Get
				Return mFileFormat
			End Get
			Set(ByVal Value As String)
				mFileFormat = Value
			End Set
		End Property

	End Class
End Namespace
