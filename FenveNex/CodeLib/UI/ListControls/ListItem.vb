' Read-only record pairing a key with a value and the text shown for it in list controls; its
' fields are set once in a constructor.
#Region " Option Statements "

Option Strict On
Option Explicit On

#End Region

Namespace CodeLib.UI.ListControls

#Region " Class: ListItem "

    Public Class ListItem

#Region " Fields "

        ''' <summary>Key of the list item.</summary>
        Public ReadOnly Key As Object

        ''' <summary>Display of the list item.</summary>
        Public ReadOnly Display As String

        ''' <summary>Value of the list item.</summary>
        Public ReadOnly Value As Object

#End Region

#Region " Constructor & Destructor "

        Public Sub New(ByVal key As Object, ByVal value As Object)

            Me.Key = key
            ' Display falls back to the value's ToString, so a Nothing value throws here; use the
            ' three-argument constructor to supply the text.
            Me.Display = value.ToString
            Me.Value = value

        End Sub

        Public Sub New(ByVal key As Object, ByVal display As String, ByVal value As Object)

            Me.Key = key
            Me.Display = display
            Me.Value = value

        End Sub

#End Region

    End Class

#End Region

End Namespace
