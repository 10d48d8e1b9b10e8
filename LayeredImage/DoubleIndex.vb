''' <summary>
''' Holds a layer index and a glob index that change only through SetIndices, which raises
''' IndicesChanged when either value really changes; equality compares both values, and
''' ToReadOnlyDoubleIndex copies them into a ReadOnlyDoubleIndex.
''' </summary>
Public Class DoubleIndex

    Public Event IndicesChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Both indices start at -1 unless the two-argument constructor supplies values.
    ''' </summary>
    Private mLayerIndex As Integer = -1
    Private mGlobIndex As Integer = -1

    Sub New()
    End Sub

    Sub New(ByVal layerIndex As Integer, _
            ByVal globIndex As Integer)

        Me.New()
        mLayerIndex = layerIndex
        mGlobIndex = globIndex
    End Sub

    ReadOnly Property layerIndex() As Integer
        Get
            Return mLayerIndex
        End Get
    End Property

    ReadOnly Property globIndex() As Integer
        Get
            Return mGlobIndex
        End Get
    End Property

    ''' <summary>
    ''' Two instances count as equal when both indices match, whether or not they are the same
    ''' object.
    ''' </summary>
    Overloads Function Equals(ByVal obj As DoubleIndex) As Boolean
        If layerIndex = obj.layerIndex AndAlso _
           globIndex = obj.globIndex Then
            Return True
        Else
            Return False
        End If
    End Function

    Overloads Shared Function Equals(ByVal obj1 As DoubleIndex, _
                                     ByVal obj2 As DoubleIndex) As Boolean
        If obj1.layerIndex = obj2.layerIndex AndAlso _
           obj1.globIndex = obj2.globIndex Then
            Return True
        Else
            Return False
        End If
    End Function

    Sub SetIndices(ByVal layerIndex As Integer, _
                   ByVal globIndex As Integer)
        ' Checking both values before raising means one call fires at most one event: (2,5) to
        ' (3,6) fires once, and (2,5) to (2,5) fires none.
        Dim firechange As Boolean
        If Not Me.mLayerIndex = layerIndex Then
            mLayerIndex = layerIndex
            firechange = True
        End If
        If Not mGlobIndex = globIndex Then
            mGlobIndex = globIndex
            firechange = True
        End If

        If firechange Then
            RaiseEvent IndicesChanged(Me, New System.EventArgs)
        End If

    End Sub

    Function ToReadOnlyDoubleIndex() As ReadOnlyDoubleIndex
        Return New ReadOnlyDoubleIndex(Me.layerIndex, Me.globIndex)
    End Function

End Class
