#Region " Option Statements "

Option Strict On
Option Explicit On

#End Region

#Region " Imports "

Imports System.Windows.Forms

#End Region

Namespace CodeLib.UI

#Region " Class: Exceptions "

    ''' <summary>Namespace for exception related code</summary>
    Friend NotInheritable Class Exceptions

#Region " Constructor & Destructor "

        ''' <summary>
        ''' Private constructor: the class holds only shared members and is never instantiated.
        ''' </summary>
        Private Sub New()
        End Sub

#End Region

#Region " Code "

        ''' <summary> Show an exception within a MessageBox</summary>
        ''' <param name="ex">Exception to be shown within the message box.</param>
        Friend Shared Sub ShowExceptionInMessagebox(ByVal ex As System.Exception)

            ' Declare variable
            Dim displayMsg As String

            ' Build display message
            displayMsg = String.Concat(
                ex.GetType().ToString, vbCrLf, vbCrLf,
                ex.Message, vbCrLf, vbCrLf,
                "Source: ", ex.Source, vbCrLf,
                "Target Site: ", ex.TargetSite.MemberType.ToString(), "->", ex.TargetSite.Name, vbCrLf,
                ex.ToString()
            )

            ' Show exception
            MessageBox.Show(displayMsg, "Exception", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Sub

#End Region

    End Class

#End Region

End Namespace
