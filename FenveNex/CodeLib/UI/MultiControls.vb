#Region " Imports "

#End Region

#Region " Option Statements "

Option Strict On
Option Explicit On

#End Region

Namespace CodeLib.UI

#Region " Class: MultiControls "

    ''' <summary>Namespace for control related code</summary>
    Friend NotInheritable Class MultiControls

#Region " Constructor & Destructor "

        ''' <summary>
        ''' Private constructor: the class holds only shared members and is never instantiated.
        ''' </summary>
        Private Sub New()
        End Sub

#End Region

#Region " Code "

        ''' <summary>
        ''' Toggles the specified control's visibility.
        ''' </summary>
        ''' <param name="control">Control to modify.</param>
        Public Shared Sub ToggleVisible(ByVal control As Control)

            ' Toggle visibility
            control.Visible = Not control.Visible

        End Sub

        ''' <summary>
        ''' Toggles the specified control's visibility as well as its corresponding splitter.
        ''' </summary>
        ''' <param name="control">Control to modify.</param>
        ''' <param name="splitter">Splitter related to the modified control.</param>
        Public Shared Sub ToggleVisible(ByVal control As Control, ByVal splitter As Splitter)

            ' Toggle visibility (use a variable to ensure both visibility settings are the same)
            Dim visible As Boolean = Not control.Visible
            ' Visible reads False while any parent is hidden, so the new state is taken once;
            ' reading it back after assignment could differ. With a hidden parent, every toggle
            ' sets True.
            control.Visible = visible
            ' The splitter follows the requested state, not the control's effective visibility.
            splitter.Visible = visible

        End Sub

        ''' <summary>
        ''' Toggles the specified control's visibility as well as its corresponding menu item.
        ''' </summary>
        ''' <param name="control">Control to modify.</param>
        ''' <param name="menuItem">MenuItem related to the modified control.</param>
        Public Shared Sub ToggleVisible(ByVal control As Control, ByVal menuItem As System.Windows.Forms.MenuItem)

            ' Toggle visibility (use a variable to ensure both visibility settings are the same)
            Dim visible As Boolean = Not control.Visible
            control.Visible = visible
            ' The check mark shows the requested state, even when a hidden parent keeps the
            ' control from appearing.
            menuItem.Checked = visible

        End Sub

        ''' <summary>
        ''' Toggles the specified control's visibility as well as its corresponding splitter and menu item.
        ''' </summary>
        ''' <param name="control">Control to modify.</param>
        ''' <param name="splitter">Splitter related to the modified control.</param>
        ''' <param name="menuItem">MenuItem related to the modified control.</param>
        Public Shared Sub ToggleVisible(ByVal control As Control, ByVal splitter As Splitter, ByVal menuItem As System.Windows.Forms.MenuItem)

            ' Toggle visibility (use a variable to ensure both visibility settings are the same)
            Dim visible As Boolean = Not control.Visible
            ' Control, splitter and check mark all take the same precomputed value.
            control.Visible = visible
            splitter.Visible = visible
            menuItem.Checked = visible

        End Sub

        ''' <summary>
        ''' Sets the specified control's visibility as well as its corresponding menu item.
        ''' </summary>
        ''' <param name="control">Control to modify.</param>
        ''' <param name="menuItem">MenuItem related to the modified control.</param>
        ''' <param name="visible">Visibility of the control.</param>
        Public Shared Sub ToggleVisible(ByVal control As Control, ByVal menuItem As System.Windows.Forms.MenuItem, ByVal visible As Boolean)

            ' Set visibility
            control.Visible = visible
            ' This overload assigns the given state instead of toggling; the control's current
            ' visibility is never read.
            menuItem.Checked = visible

        End Sub

        ''' <summary>
        ''' Sets the specified control's visibility as well as its corresponding splitter and menu item.
        ''' </summary>
        ''' <param name="control">Control to modify.</param>
        ''' <param name="splitter">Splitter related to the modified control.</param>
        ''' <param name="menuItem">MenuItem related to the modified control.</param>
        ''' <param name="visible">Visibility of the control.</param>
        Public Shared Sub ToggleVisible(ByVal control As Control, ByVal splitter As Splitter, ByVal menuItem As System.Windows.Forms.MenuItem, ByVal visible As Boolean)

            ' Set visibility
            control.Visible = visible
            ' Splitter and check mark take the given value regardless of the control's parent.
            splitter.Visible = visible
            menuItem.Checked = visible

        End Sub

#End Region

    End Class

#End Region

End Namespace
