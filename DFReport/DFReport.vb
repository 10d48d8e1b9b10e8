' Models an item derived from MediaBase that carries a form-name string alongside the name,
' category and icon kept by the base. Every public constructor hands its shared arguments to the
' matching base constructor, then assigns the form name through the FormName property, so the
' change check in its setter also runs at construction. Changing the form name raises
' FormNameChanged and then the base's dirty notification. Cloning goes through a private
' constructor that also carries the base's Fields and InPresentation state, and the item supplies
' no bitmaps of its own.
Imports System.Drawing

Imports MediaBases.CodeLib
Imports MediaBases.CodeLib.Strings
Imports MediaBases

' DFReport class
<Serializable()> Public Class DFReport : Inherits MediaBase
#Region " Class Member Declarations "

    ' Notifications
    Public Event FormNameChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    ' Private variables
    Private mFormName As String

#End Region

#Region " Constructor "

    '-------------------------------------------------------------------------------
    ' Function:     Sub New
    ' Description:  Class constructor - overloaded
    '------------------------------------------------------------------------------
    Public Sub New()
        MyBase.New()
    End Sub

    '-------------------------------------------------------------------------------
    ' Function:     Sub New
    ' Description:  Class constructor - overloaded
    '------------------------------------------------------------------------------
    Public Sub New(ByVal name As String, _
                    ByVal formName As String)
        MyBase.New(name)
        ' Going through the property means that an empty or Nothing form name compares equal to
        ' the unset field, so it leaves mFormName as Nothing and raises nothing. No outside
        ' handler can be attached yet while the constructor runs.
        Me.FormName = formName
    End Sub

    '-------------------------------------------------------------------------------
    ' Function:     Sub New
    ' Description:  Class constructor - overloaded
    '------------------------------------------------------------------------------
    Public Sub New(ByVal icon As Icon, _
                    ByVal formName As String)
        MyBase.New(icon)
        Me.FormName = formName
    End Sub

    '-------------------------------------------------------------------------------
    ' Function:     Sub New
    ' Description:  Class constructor - overloaded
    '------------------------------------------------------------------------------
    Public Sub New(ByVal name As String, _
                    ByVal category As String, _
                    ByVal formName As String)
        MyBase.New(name, category)
        Me.FormName = formName
    End Sub

    '-------------------------------------------------------------------------------
    ' Function:     Sub New
    ' Description:  Class constructor - overloaded
    '------------------------------------------------------------------------------
    Public Sub New(ByVal name As String, _
                    ByVal icon As Icon, _
                    ByVal formName As String)
        MyBase.New(name, icon)
        Me.FormName = formName
    End Sub

    '-------------------------------------------------------------------------------
    ' Function:     Sub New
    ' Description:  Class constructor - overloaded
    '------------------------------------------------------------------------------
    Public Sub New(ByVal name As String, _
                    ByVal category As String, _
                    ByVal icon As Icon, _
                    ByVal formName As String)
        MyBase.New(name, category, icon)
        Me.FormName = formName
    End Sub

    '-------------------------------------------------------------------------------
    ' Function:     Sub New
    ' Description:  Class constructor - overloaded
    '------------------------------------------------------------------------------
    Private Sub New(ByVal name As String, _
                    ByVal category As String, _
                    ByVal icon As Icon, _
                    ByVal fields As CaseInsensitiveStringDictionary, _
                    ByVal inPresentation As Boolean, _
                    ByVal formName As String)
        ' Only Clone calls this constructor, because it is private. It lets a copy take over the
        ' Fields and InPresentation values that the public overloads cannot pass.
        MyBase.New(name, category, icon, fields, inPresentation)
        Me.FormName = formName
    End Sub

#End Region

#Region " Properties "

    '-------------------------------------------------------------------------------
    ' Property:     FormName
    ' Description:  Form which will be selected for this item
    '-------------------------------------------------------------------------------
    Public Property FormName() As String
        Get
            Return mFormName
        End Get
        Set(ByVal Value As String)
            ' Visual Basic string comparison treats Nothing and "" as equal. Setting "" on an
            ' unset item, or Nothing on an item holding "", therefore changes nothing and fires no
            ' events.
            If FormName <> Value Then
                mFormName = Value

                ' The field is updated before the event is raised, so FormNameChanged handlers
                ' already read the new value. Handlers are notified before the dirty notification
                ' is raised.
                RaiseEvent FormNameChanged(Me, New EventArgs)
                RaiseDirtied()
            End If
        End Set
    End Property

#End Region

#Region " Methods "

    '-------------------------------------------------------------------------------
    ' Method:       ToBitmaps
    ' Description:  Returns no bitmaps for this item
    '-------------------------------------------------------------------------------
    Public Overrides Function ToBitmaps(ByVal graphics As Graphics) As System.Array
        ' Callers of ToBitmaps must allow for a Nothing result from this type rather than an empty
        ' array.
        Return Nothing
    End Function

#End Region

#Region " Cloning Methods "

    '-------------------------------------------------------------------------------
    ' Function:     Clone
    ' Description:  Create a deep copy of the item
    '------------------------------------------------------------------------------
    Public Function Clone() As DFReport
        ' The copy receives the current Icon and Fields objects as they stand. Whether they are
        ' duplicated depends on the base constructor. FormName is applied through the property, so
        ' a Nothing or empty form name stays unset in the copy.
        Return (New DFReport(Name, Category, Icon, Fields, InPresentation, FormName))
    End Function

    Protected Overrides Function CloneForInterface() As Object
        ' Satisfies the base's untyped cloning hook by returning the strongly typed copy produced
        ' by Clone.
        Return Clone()
    End Function

#End Region

End Class
