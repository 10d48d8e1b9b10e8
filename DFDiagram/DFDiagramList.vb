' Typed list of DFDiagram items on MediaListBase. Each diagram that goes in through OnInsert gets
' this list's handlers for its DiagramChanged and GraphicsChanged events, and OnRemove takes them
' off again. The list re-raises those events as ItemDiagramChanged and ItemGraphicsChanged with
' the item's current index. The convenience Add overloads all build a DFDiagram and pass it to
' Add(DFDiagram), so they share that path. Clone copies each item with DFDiagram.Clone into a new
' list.
Option Strict On
Option Explicit On

#Const Verbose = False
#Const cTraceOn = False

Imports System.Drawing

Imports MediaBases
Imports DFDiagram.CodeLib.Strings

<Serializable()> Public Class DFDiagramList
  Inherits MediaListBase

#Region " Interface "

#Region " Notifications "

  Public Event ItemGraphicsChanged(ByVal sender As Object, ByVal e As MediaListItemEventArgs)

  Private Sub HandleItemDiagramChanged(ByVal sender As Object, ByVal e As EventArgs)
    Dim myDiagram As DFDiagram = CType(sender, DFDiagram)

    ' The index is looked up when the event fires, so it follows insertions and removals. A
    ' diagram held twice reports its first position and, having two subscriptions, raises the
    ' event twice.
    RaiseEvent ItemDiagramChanged(Me, New MediaListItemEventArgs(Me.IndexOf(myDiagram), myDiagram))
  End Sub

  Private Sub HandleItemGraphicsChanged(ByVal sender As Object, ByVal e As EventArgs)
    Dim myDiagram As DFDiagram = CType(sender, DFDiagram)

    RaiseEvent ItemGraphicsChanged(Me, New MediaListItemEventArgs(Me.IndexOf(myDiagram), myDiagram))
  End Sub

  Public Event ItemDiagramChanged(ByVal sender As Object, ByVal e As MediaListItemEventArgs)

#End Region

#Region " Members "

  Default Public Overloads Property Item(ByVal index As Integer) As DFDiagram
    Get
      Return CType(Me.List.Item(index), DFDiagram)
    End Get
    Set(ByVal Value As DFDiagram)
      ' Compares by reference with Is, so putting the same object back in its slot raises nothing;
      ' any other object marks the list dirty.
      If Me.Item(index) Is Value Then
        'same object -- do nothing
      Else
        Me.List(index) = Value
        RaiseDirtied()
      End If
    End Set
  End Property

  Public Overloads Function Add(ByVal value As DFDiagram) As Integer
    ' Returns the position the list assigns to the new item.
    Return Me.List.Add(value)
  End Function
  Public Overloads Sub Add(ByVal name As String, ByVal diagram As LayeredImage.LayeredImage)
    Me.Add(New DFDiagram(name, diagram))
  End Sub
  Public Overloads Sub Add(ByVal icon As Icon, ByVal diagram As LayeredImage.LayeredImage)
    Me.Add(New DFDiagram(icon, diagram))
  End Sub
  Public Overloads Sub Add(ByVal name As String, ByVal category As String, ByVal diagram As LayeredImage.LayeredImage)
    Me.Add(New DFDiagram(name, category, diagram))
  End Sub
  Public Overloads Sub Add(ByVal name As String, ByVal icon As Icon, ByVal diagram As LayeredImage.LayeredImage)
    Me.Add(New DFDiagram(name, icon, diagram))
  End Sub
  Public Overloads Sub Add(ByVal name As String, ByVal category As String, ByVal icon As Icon, ByVal diagram As LayeredImage.LayeredImage)
    Me.Add(New DFDiagram(name, category, icon, diagram))
  End Sub
  Public Overloads Sub Add(ByVal name As String, ByVal baseImage As Image)
    Me.Add(New DFDiagram(name, baseImage))
  End Sub
  Public Overloads Sub Add(ByVal icon As Icon, ByVal baseImage As Image)
    Me.Add(New DFDiagram(icon, baseImage))
  End Sub
  Public Overloads Sub Add(ByVal name As String, ByVal category As String, ByVal baseImage As Image)
    Me.Add(New DFDiagram(name, category, baseImage))
  End Sub
  Public Overloads Sub Add(ByVal name As String, ByVal icon As Icon, ByVal baseImage As Image)
    Me.Add(New DFDiagram(name, icon, baseImage))
  End Sub
  Public Overloads Sub Add(ByVal name As String, ByVal category As String, ByVal icon As Icon, ByVal baseImage As Image)
    Me.Add(New DFDiagram(name, category, icon, baseImage))
  End Sub

  Public Overloads Function Contains(ByVal value As DFDiagram) As Boolean
    Return Me.List.Contains(value)
  End Function

  Public Overloads Sub CopyTo(ByRef array As Array, ByVal index As Integer)
    Me.List.CopyTo(array, index)
  End Sub

  Public Overloads Function IndexOf(ByVal value As DFDiagram) As Integer
    Return Me.List.IndexOf(value)
  End Function

  Public Overloads Sub Insert(ByVal index As Integer, ByVal value As DFDiagram)
    Me.List.Insert(index, value)
  End Sub

  Public Overloads Sub Remove(ByVal value As DFDiagram)
    Me.List.Remove(value)
  End Sub

  Public Overloads Function Clone() As DFDiagramList

    Dim myNewCollection As New DFDiagramList
    Dim myDiagram As DFDiagram

    For Each myDiagram In Me
      ' Each item is cloned before it is added, so the new list holds different DFDiagram objects,
      ' and Add hooks the new list's handlers onto them.
      myNewCollection.Add(myDiagram.Clone)
    Next

    Return myNewCollection

  End Function

  Protected Overrides Function CloneForInterface() As Object
    Return Me.Clone
  End Function

#End Region

#Region " Overrides "

  Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
    ' The cast throws for anything that is not a DFDiagram; the typed Add and Insert overloads
    ' only pass DFDiagram objects.
    With CType(value, DFDiagram)
      AddHandler .DiagramChanged, AddressOf HandleItemDiagramChanged
      AddHandler .GraphicsChanged, AddressOf HandleItemGraphicsChanged
    End With

    MyBase.OnInsert(index, value)
  End Sub

  Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
    With CType(value, DFDiagram)
      ' RemoveHandler with the same AddressOf targets detaches the subscriptions made in OnInsert,
      ' so a removed diagram's changes no longer reach this list.
      RemoveHandler .DiagramChanged, AddressOf HandleItemDiagramChanged
      RemoveHandler .GraphicsChanged, AddressOf HandleItemGraphicsChanged
    End With

    MyBase.OnRemove(index, value)
  End Sub

#End Region

#End Region

End Class
