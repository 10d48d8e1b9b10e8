' Defines an assembly-level attribute that stores a single patent string, passed to its
' constructor and readable or replaceable through Patent.
Namespace CodeLib.Reflection
	<AttributeUsage(AttributeTargets.Assembly)> _
	Public Class AssemblyPatentAttribute
		Inherits System.Attribute

		Public Sub New(ByVal patent As String)
			Me.Patent = patent
		End Sub

		Private mPatent As String
		Public Property Patent() As String
			Get
				Return mPatent
			End Get
			Set(ByVal Value As String)
				mPatent = Value
			End Set
		End Property

	End Class
End Namespace
