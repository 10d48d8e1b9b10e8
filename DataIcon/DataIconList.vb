Imports DataIcon.CodeLib.Serialization

<Serializable()> _
Partial Public Class DataIconList
    Inherits CollectionBase
    Implements Binary.IClosedFormatFilePersist, ICloneable

    ''' <summary>
    ''' Raised after each single add, insert or remove, but not by Clear, by replacing an item
    ''' through the indexer, or while FromFile refills the list.
    ''' </summary>
    Public Event CountChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Event IsDirtyChanged As Binary.IClosedFormatFilePersist.IsDirtyChangedEventHandler Implements Binary.IClosedFormatFilePersist.IsDirtyChanged
    Public Event IsNewChanged As Binary.IClosedFormatFilePersist.IsNewChangedEventHandler Implements Binary.IClosedFormatFilePersist.IsNewChanged
    Public Event FileNameChanged As Binary.IClosedFormatFilePersist.FileNameChangedEventHandler Implements Binary.IClosedFormatFilePersist.FileNameChanged

    ''' <summary>
    ''' NonSerialized, so a deserialized list has Nothing here, since BinaryFormatter runs no
    ''' initializers; that is why FromFile copies the loaded items into this list instead of
    ''' adopting the loaded one.
    ''' </summary>
    <NonSerialized()> Private WithEvents mPersist As New Binary.ClosedFormatFilePersist
    ''' <summary>
    ''' True only while FromFile refills the list, so that the refill neither marks the list dirty
    ''' nor raises CountChanged.
    ''' </summary>
    <NonSerialized()> Private mSuspendDirty As Boolean = False

    Public ReadOnly Property FileName() As String Implements Binary.IClosedFormatFilePersist.FileName
        Get
            Return mPersist.FileName
        End Get
    End Property
    Public ReadOnly Property IsDirty() As Boolean Implements Binary.IClosedFormatFilePersist.IsDirty
        Get
            Return mPersist.IsDirty
        End Get
    End Property
    Public ReadOnly Property IsNew() As Boolean Implements Binary.IClosedFormatFilePersist.IsNew
        Get
            Return mPersist.IsNew
        End Get
    End Property

    ''' <summary>
    ''' These handlers re-raise each mPersist event with this list as the sender.
    ''' </summary>
    Private Sub mPersist_FileNameChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mPersist.FileNameChanged
        RaiseEvent FileNameChanged(Me, New EventArgs)
    End Sub
    Private Sub mPersist_IsNewChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mPersist.IsNewChanged
        RaiseEvent IsNewChanged(Me, New EventArgs)
    End Sub
    Private Sub mPersist_IsDirtyChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mPersist.IsDirtyChanged
        RaiseEvent IsDirtyChanged(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' Distinct categories in first-seen order, matched case-sensitively by ArrayList.Contains:
    ''' categories A, b, A, B give A, b, B.
    ''' </summary>
    Public ReadOnly Property Categories() As ArrayList
        Get
            Dim cats As New ArrayList

            For Each icon As DataIcon In Me
                If Not cats.Contains(icon.Category) Then
                    cats.Add(icon.Category)
                End If
            Next icon

            Return cats
        End Get
    End Property

    ' Indexer
    Public Default Property Item(ByVal index As Integer) As DataIcon
        Get
            Return CType(List.Item(index), DataIcon)
        End Get
        Set(ByVal Value As DataIcon)
            ' DataIcon does not override Equals, so this compares references and assigning the
            ' same object does nothing; replacing an item never reaches OnInsertComplete, so Dirty
            ' is called here.
            If Not List.Item(index).Equals(Value) Then
                List.Item(index) = Value
                Dirty()
            End If
        End Set
    End Property

    ' Add (overloaded)
    Public Overloads Function Add(ByVal value As DataIcon) As Integer
        ' List.Add goes through OnInsertComplete, which raises CountChanged and marks the list
        ' dirty; the new item's index is returned.
        Return List.Add(value)
    End Function
    Public Overloads Function Add(ByVal name As String, ByVal category As String, ByVal icon As Icon, ByVal hotIcon As Icon, ByVal cursor As Cursor, ByVal hotCursor As Cursor) As Integer
        Return Add(New DataIcon(name, category, icon, hotIcon, cursor, hotCursor))
    End Function

    ' Contains
    Public Function Contains(ByVal value As DataIcon) As Boolean
        Return List.Contains(value)
    End Function

    ' CopyTo
    Public Sub CopyTo(ByRef array As System.Array, ByVal index As Integer)
        List.CopyTo(array, index)
    End Sub

    ' IndexOf
    Public Overloads Function IndexOf(ByVal value As DataIcon) As Integer
        Return List.IndexOf(value)
    End Function

    ' Insert
    Public Sub Insert(ByVal index As Integer, ByVal value As DataIcon)
        List.Insert(index, value)
    End Sub

    ' Remove
    Public Sub Remove(ByVal value As DataIcon)
        ' CollectionBase throws ArgumentException when value is not in the list.
        List.Remove(value)
    End Sub

    ''' <summary>
    ''' The copy holds a clone of each DataIcon, which still shares its Icon and Cursor objects, and
    ''' gets its own mPersist in the starting state.
    ''' </summary>
    Public Shadows Function Clone() As DataIconList
        Dim copy As New DataIconList()
        Dim icon As DataIcon

        For Each icon In Me
            copy.Add(icon.Clone())
        Next icon

        Clone = copy
    End Function
    Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
        ICloneable_Clone = Clone()
    End Function
    ''' <summary>
    ''' Supplies the object that ToFile serializes; it is overridable so a subclass can choose what
    ''' gets written.
    ''' </summary>
    Protected Overridable Function CloneForInterface() As Object
        Return Clone()
    End Function

    ''' <summary>
    ''' Clear does not go through OnRemoveComplete, so it raises no CountChanged; mPersist then
    ''' resets the name to "", IsNew to True and IsDirty to False.
    ''' </summary>
    Public Sub NewFile() Implements Binary.IClosedFormatFilePersist.NewFile
        Clear()
        mPersist.NewFile()
    End Sub

    Public Function FromFile(ByVal fileName As String) As Exception Implements Binary.IClosedFormatFilePersist.FromFile
        Dim o As Object = mPersist.FromFile(fileName)
        Dim l As IList
        Dim obj As Object

        If Not TypeOf o Is Exception Then
            Try
                ' A file holding something other than a list fails here and the exception is
                ' returned, though mPersist has already taken the new file name and flags.
                l = CType(o, IList)
            Catch e As Exception
                Return e
            End Try

            ' mPersist cleared the dirty flag on load, so the refill must not set it again.
            mSuspendDirty = True
            Clear()
            For Each obj In l
                List.Add(obj)
            Next obj
            mSuspendDirty = False
        Else
            Return CType(o, Exception)
        End If

        Return Nothing
    End Function

    Public Function ToFile(ByVal fileName As String) As Exception Implements Binary.IClosedFormatFilePersist.ToFile
        ' Serializes a fresh copy with no event handlers attached, so no subscriber objects are
        ' written; adding items to the copy dirties only the copy's own mPersist.
        Return mPersist.ToFile(fileName, CloneForInterface())
    End Function

    Protected Sub Dirty()
        mPersist.Dirty()
    End Sub

    ''' <summary>
    ''' Skipped during the FromFile refill; otherwise each insert raises CountChanged and sets
    ''' dirty, which mPersist reports only on the first change.
    ''' </summary>
    Protected Overrides Sub OnInsertComplete(ByVal index As Integer, ByVal value As Object)
        If Not mSuspendDirty Then
            RaiseEvent CountChanged(Me, New EventArgs)
            mPersist.Dirty()
        End If
    End Sub

    Protected Overrides Sub OnRemoveComplete(ByVal index As Integer, ByVal value As Object)
        If Not mSuspendDirty Then
            RaiseEvent CountChanged(Me, New EventArgs)
            mPersist.Dirty()
        End If
    End Sub
End Class
