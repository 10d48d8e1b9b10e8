' Shows or hides a control while keeping a paired splitter's visibility and a paired menu item's
' check mark matched to it. Overloads without a visible argument flip the control's current state,
' while those with one set it directly.
Namespace CodeLib.UI
	' Functions in this module are supposed to manage
	' processes that are on more than just one control.
	' For Example: Hide a control and also uncheck a menuItem.
	Friend NotInheritable Class MultiControls
		Private Sub New()
		End Sub
		Public Shared Sub ToggleVisible(ByVal control As Control)
			control.Visible = Not control.Visible
		End Sub

		Public Shared Sub ToggleVisible(ByVal control As Control _
				, ByVal splitter As Splitter)
			' The new state comes only from the control, so the splitter and menu item end up
			' matching it even if they were out of step before.
			Dim visible As Boolean = Not control.Visible
			control.Visible = visible
			splitter.Visible = visible
		End Sub

		Public Shared Sub ToggleVisible(ByVal control As Control _
				, ByVal menuItem As MenuItem)
			Dim visible As Boolean = Not control.Visible
			control.Visible = visible
			menuItem.Checked = visible
		End Sub

		Public Shared Sub ToggleVisible(ByVal control As Control _
				, ByVal splitter As Splitter, ByVal menuItem As MenuItem)
			Dim visible As Boolean = Not control.Visible
			control.Visible = visible
			splitter.Visible = visible
			menuItem.Checked = visible
		End Sub

		''' <summary>
		''' These explicit-state overloads give the same result however often they are called,
		''' unlike the flipping ones.
		''' </summary>
		Public Shared Sub ToggleVisible(ByVal control As Control _
				, ByVal menuItem As MenuItem, ByVal visible As Boolean)
			control.Visible = visible
			menuItem.Checked = visible
		End Sub

		Public Shared Sub ToggleVisible(ByVal control As Control _
				, ByVal splitter As Splitter, ByVal menuItem As MenuItem _
				, ByVal visible As Boolean)
			control.Visible = visible
			splitter.Visible = visible
			menuItem.Checked = visible
		End Sub

	End Class
End Namespace
