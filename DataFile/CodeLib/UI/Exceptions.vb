' Reports an exception to the user by formatting its details into one modal message box.
Namespace CodeLib.UI
	Friend NotInheritable Class Exceptions
		Private Sub New()
		End Sub
		Friend Shared Sub ShowExceptionInMessagebox(ByVal ex As Exception)
			' The text runs from type and message to source, the failing member as kind->name, and
			' finally the full ToString text with the stack trace.
			Dim text As String = _
				ex.GetType().ToString() + vbNewLine + vbNewLine + _
				 ex.Message + vbNewLine + vbNewLine + _
				"Source: " + ex.Source + vbNewLine + _
				"Target Site: " + ex.TargetSite.MemberType.ToString() _
				+ "->" + ex.TargetSite.Name + vbNewLine + _
				ex.ToString()

			MessageBox.Show(text, "Exception", MessageBoxButtons.OK, _
				MessageBoxIcon.Exclamation)
		End Sub
	End Class
End Namespace
