''' <summary>
''' What a diagram or report seed shares: the name, category and icon the new item takes.
''' </summary>
<Serializable()> Public MustInherit Class SeedBase
    Public Name As String
    Public Category As String
    Public Icon As Icon
End Class

''' <summary>
''' A template for a new diagram: the item takes its name, category, icon and base image.
''' </summary>
<Serializable()> Public Class DFDiagramSeed
    Inherits SeedBase
    Public BaseImage As Image

    Public Function Clone() As DFDiagramSeed
        Return CType(MemberwiseClone(), DFDiagramSeed)
    End Function
End Class

''' <summary>
''' A template for a new report: FormName names the plug-in's form that shows it.
''' </summary>
<Serializable()> Public Class DFReportSeed
    Inherits SeedBase
    Public FormName As String

    Public Function Clone() As DFReportSeed
        Return CType(MemberwiseClone(), DFReportSeed)
    End Function
End Class

''' <summary>
''' A list of seeds loaded from a file saved with BinaryFormatter.
''' </summary>
<Serializable()> Public MustInherit Class SeedListBase
    Inherits CollectionBase

    ''' <summary>
    ''' Distinct categories in first-seen order.
    ''' </summary>
    Public ReadOnly Property Categories() As ArrayList
        Get
            Dim result As New ArrayList
            For Each seed As SeedBase In List
                If Not result.Contains(seed.Category) Then result.Add(seed.Category)
            Next seed
            Return result
        End Get
    End Property

    ''' <summary>
    ''' Replaces the items with those of the saved list; a failure comes back as the exception
    ''' and leaves the list as it was.
    ''' </summary>
    Public Function FromFile(ByVal fileName As String) As Exception
        Dim o As Object = New BinarySerialization.ClosedFormatFilePersist().FromFile(fileName)
        If TypeOf o Is Exception Then Return CType(o, Exception)
        Clear()
        For Each seed As Object In CType(o, IList)
            List.Add(seed)
        Next seed
        Return Nothing
    End Function
End Class

<Serializable()> Public Class DFDiagramSeedList
    Inherits SeedListBase
    Default Public ReadOnly Property Item(ByVal index As Integer) As DFDiagramSeed
        Get
            Return CType(List.Item(index), DFDiagramSeed)
        End Get
    End Property
End Class

<Serializable()> Public Class DFReportSeedList
    Inherits SeedListBase
    Default Public ReadOnly Property Item(ByVal index As Integer) As DFReportSeed
        Get
            Return CType(List.Item(index), DFReportSeed)
        End Get
    End Property
End Class
