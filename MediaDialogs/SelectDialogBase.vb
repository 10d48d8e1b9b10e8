' Base form for selection dialogs. It forwards OK clicks and category tab changes to overridable
' hooks that do nothing here, and lets subclasses raise SelectionOK once they have stored their
' result.
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class SelectDialogBase
    Inherits System.Windows.Forms.Form

#Region " Events "
    Public Event SelectionOK(ByVal sender As Object, ByVal e As System.EventArgs)
#End Region

#Region " Constructor "
    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region " Event Handlers "
    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        OnOkClick()
    End Sub
    Private Sub tacCategories_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tacCategories.SelectedIndexChanged
        OnCategoriesSelectedIndexChanged()
    End Sub
#End Region

#Region " Overridables "
    Protected Overridable Sub OnOkClick()
    End Sub
    Protected Overridable Sub OnCategoriesSelectedIndexChanged()
    End Sub
#End Region

#Region " RaiseEvents "
    ''' <summary>
    ''' Subclasses call this after saving the chosen item, so SelectionOK handlers can read it from
    ''' the dialog's property.
    ''' </summary>
    Protected Sub RaiseSelectionOK()
        RaiseEvent SelectionOK(Me, New EventArgs)
    End Sub
#End Region

End Class
