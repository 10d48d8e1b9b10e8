' Acts as a data-file plug-in that keeps three live media lists (diagrams, images, reports) and an
' OpenFormatFilePersist object that owns the file information, file state and dirty flag. Item
' events from each list are caught by Handles clauses and re-raised as plug-in events with the
' plug-in as sender. Each list's Dirtied event, and any real change to FileID, marks the
' persistence object dirty. Its IsDirtyChanged and FileStateChanged events are then forwarded
' outward in turn. Seed lists for diagrams and reports are read again from data files beside the
' plug-in's assembly on every property access.
Imports DataFileInterfaces
Imports TaldeTo
Imports MediaBases
Imports BinarySerialization
Imports System.Windows.Forms

Public Class Main
	Implements DataFileInterfaces.IDataFilePlugIn

#Region " Event Constructors"

	''' <summary>
	''' Each image event is raised from a matching mImages handler below, with the list's
	''' MediaListItemEventArgs passed on unchanged.
	''' </summary>
	Public Event ImageAdded(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) Implements DataFileInterfaces.IDataFilePlugIn.ImageAdded
	Public Event ImageRemoved(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) Implements DataFileInterfaces.IDataFilePlugIn.ImageRemoved
	Public Event ImageNameChanged(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) Implements DataFileInterfaces.IDataFilePlugIn.ImageNameChanged
	Public Event ImageInPresentationChanged(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) Implements DataFileInterfaces.IDataFilePlugIn.ImageInPresentationChanged


	''' <summary>
	''' Report events follow the same pattern, fed by the mReports handlers below.
	''' </summary>
	Public Event ReportAdded(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) Implements DataFileInterfaces.IDataFilePlugIn.ReportAdded
	Public Event ReportRemoved(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) Implements DataFileInterfaces.IDataFilePlugIn.ReportRemoved
	Public Event ReportNameChanged(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) Implements DataFileInterfaces.IDataFilePlugIn.ReportNameChanged
	Public Event ReportInPresentationChanged(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) Implements DataFileInterfaces.IDataFilePlugIn.ReportInPresentationChanged

	Public Event FileIDChanged(ByVal sender As Object, ByVal e As EventArgs) Implements DataFileInterfaces.IDataFilePlugIn.FileIDChanged
	''' <summary>
	''' FileStateChanged and IsDirtyChanged implement the persistence interface's events and are fed
	''' only by the mPersist handlers further down.
	''' </summary>
	Public Event FileStateChanged(ByVal sender As Object, ByVal e As BinarySerialization.FileStateChangedEventArgs) Implements BinarySerialization.IOpenFormatFilePersist.FileStateChanged

	Public Event DiagramAdded(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) Implements DataFileInterfaces.IDataFilePlugIn.DiagramAdded
	Public Event DiagramRemoved(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) Implements DataFileInterfaces.IDataFilePlugIn.DiagramRemoved
	Public Event DiagramNameChanged(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) Implements DataFileInterfaces.IDataFilePlugIn.DiagramNameChanged
	Public Event DiagramInPresentationChanged(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) Implements DataFileInterfaces.IDataFilePlugIn.DiagramInPresentationChanged

	Public Event IsDirtyChanged(ByVal sender As Object, ByVal e As System.EventArgs) Implements BinarySerialization.IOpenFormatFilePersist.IsDirtyChanged

#End Region

	''' <summary>
	''' The leading backslash is needed because DiagramBases and ReportBases join these names
	''' straight onto the directory string with no separator of their own.
	''' </summary>
	Private Const mDiagramSeedsPath As String = "\dgmseed.dat"
	Private Const mReportSeedsPath As String = "\rptseed.dat"

#Region " Internal Declarations "

	''' <summary>
	''' The lists are created with the instance and never reassigned in this class, so the Handles
	''' subscriptions below stay attached for its whole lifetime; Clear empties them in place
	''' instead of replacing them.
	''' </summary>
	WithEvents mDiagrams As New DFDiagram.DFDiagramList
	WithEvents mImages As New DFImage.DFImageList
	WithEvents mReports As New DFReport.DFReportList
	''' <summary>
	''' The persistence object holds all file state; this class only calls Dirty, NewFile and
	''' CloseFile on it and forwards its properties and events.
	''' </summary>
	WithEvents mPersist As New OpenFormatFilePersist

#End Region
#Region " Designer Overrides "

	''' <summary>
	''' A new MenuItem is built on every read, so each caller gets its own item rather than a shared
	''' one.
	''' </summary>
	Public ReadOnly Property NewMenuItem() As System.Windows.Forms.MenuItem Implements DataFileInterfaces.IDataFilePlugIn.NewMenuItem
		Get
			Return New MenuItem("Medical Examiner Case File")
		End Get
	End Property

#End Region
#Region " Media Properties "

	''' <summary>
	''' Built fresh on every read, with each of the three media kinds mapped to True.
	''' </summary>
	ReadOnly Property SupportedMedia() As SupportedMediaDictionary Implements DataFileInterfaces.IDataFilePlugIn.SupportedMedia
		Get
			Dim result As New SupportedMediaDictionary
			With result
				.Add("Diagram", True)
				.Add("Image", True)
				.Add("Report", True)
			End With
			Return result
		End Get
	End Property

#End Region
#Region " FileID "

	''' <summary>
	''' Starts as Nothing until FileID is first set.
	''' </summary>
	Private mFileID As String
	Property FileID() As String Implements DataFileInterfaces.IDataFilePlugIn.FileID
		Get
			Return mFileID
		End Get
		Set(ByVal Value As String)
			' Only a real change marks the file dirty; because VB string comparison treats Nothing
			' and "" as equal, setting "" on a new instance leaves the dirty flag alone.
			If FileID <> Value Then
				Me.mFileID = Value
				mPersist.Dirty()
			End If
		End Set
	End Property

#End Region
#Region " Media Lists "

	''' <summary>
	''' Each read builds a new list and loads dgmseed.dat from the folder of this plug-in's
	''' assembly. For example, a folder string of C:\App\Plugins becomes C:\App\Plugins\dgmseed.dat.
	''' Callers that read it repeatedly should keep the result, since the file is read again on
	''' every access.
	''' </summary>
	ReadOnly Property DiagramBases() As DFDiagramSeedList Implements DataFileInterfaces.IDataFilePlugIn.DiagramBases
		Get
			Dim result As New DFDiagramSeedList
			Dim dir As String = FenveNex.CodeLib.IO.FileInformation.GetDirectory(System.Reflection.Assembly.GetAssembly(Me.GetType).Location)
			result.FromFile(dir & mDiagramSeedsPath)
			Return result ' Get my own DgmTypes
		End Get
	End Property

	''' <summary>
	''' Works like DiagramBases but loads rptseed.dat, so edits to that file are seen on the next
	''' read.
	''' </summary>
	ReadOnly Property ReportBases() As DFReportSeedList Implements DataFileInterfaces.IDataFilePlugIn.ReportBases
		Get
			Dim result As New DFReportSeedList
			Dim dir As String = FenveNex.CodeLib.IO.FileInformation.GetDirectory(System.Reflection.Assembly.GetAssembly(Me.GetType).Location)
			result.FromFile(dir & mReportSeedsPath)
			Return result
		End Get
	End Property

	''' <summary>
	''' Returns the live list rather than a copy, so changes made through it fire the mDiagrams
	''' handlers below.
	''' </summary>
	ReadOnly Property Diagrams() As DFDiagram.DFDiagramList Implements DataFileInterfaces.IDataFilePlugIn.Diagrams
		Get
			Return mDiagrams
		End Get
	End Property

	ReadOnly Property Images() As DFImage.DFImageList Implements DataFileInterfaces.IDataFilePlugIn.Images
		Get
			Return mImages
		End Get
	End Property

	ReadOnly Property Reports() As DFReport.DFReportList Implements DataFileInterfaces.IDataFilePlugIn.Reports
		Get
			Return mReports
		End Get
	End Property

	''' <summary>
	''' Each forwarding handler swaps the list's sender for Me, so subscribers see the plug-in, not
	''' the inner list.
	''' </summary>
	Private Sub mDiagrams_ItemAdded(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) Handles mDiagrams.ItemAdded
		RaiseEvent DiagramAdded(Me, e)
	End Sub

	Private Sub mDiagrams_ItemRemoved(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) Handles mDiagrams.ItemRemoved
		RaiseEvent DiagramRemoved(Me, e)
	End Sub

	Private Sub mDiagrams_ItemNameChanged(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) Handles mDiagrams.ItemNameChanged
		RaiseEvent DiagramNameChanged(Me, e)
	End Sub

	Private Sub mDiagrams_ItemInPresentationChanged(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) Handles mDiagrams.ItemInPresentationChanged
		RaiseEvent DiagramInPresentationChanged(Me, e)
	End Sub

	''' <summary>
	''' A Dirtied event from any of the three lists feeds the single dirty flag in mPersist, which
	''' may then raise IsDirtyChanged through mPersist_IsDirtyChanged.
	''' </summary>
	Private Sub mDiagrams_Dirtied(ByVal sender As Object, ByVal e As System.EventArgs) Handles mDiagrams.Dirtied
		mPersist.Dirty()
	End Sub

	''' <summary>
	''' The image handlers mirror the diagram ones, one plug-in event per list event.
	''' </summary>
	Private Sub mImages_ItemAdded(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) Handles mImages.ItemAdded
		RaiseEvent ImageAdded(Me, e)
	End Sub

	Private Sub mImages_ItemRemoved(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) Handles mImages.ItemRemoved
		RaiseEvent ImageRemoved(Me, e)
	End Sub

	Private Sub mImages_ItemNameChanged(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) Handles mImages.ItemNameChanged
		RaiseEvent ImageNameChanged(Me, e)
	End Sub

	Private Sub mImages_ItemInPresentationChanged(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) Handles mImages.ItemInPresentationChanged
		RaiseEvent ImageInPresentationChanged(Me, e)
	End Sub

	''' <summary>
	''' Image edits dirty the same persistence object as diagram and report edits.
	''' </summary>
	Private Sub mImages_Dirtied(ByVal sender As Object, ByVal e As System.EventArgs) Handles mImages.Dirtied
		mPersist.Dirty()
	End Sub

	''' <summary>
	''' The report handlers mirror the diagram ones.
	''' </summary>
	Private Sub mReports_ItemAdded(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) Handles mReports.ItemAdded
		RaiseEvent ReportAdded(Me, e)
	End Sub

	Private Sub mReports_ItemRemoved(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) Handles mReports.ItemRemoved
		RaiseEvent ReportRemoved(Me, e)
	End Sub

	Private Sub mReports_ItemNameChanged(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) Handles mReports.ItemNameChanged
		RaiseEvent ReportNameChanged(Me, e)
	End Sub

	Private Sub mReports_ItemInPresentationChanged(ByVal sender As Object, ByVal e As MediaBases.MediaListItemEventArgs) Handles mReports.ItemInPresentationChanged
		RaiseEvent ReportInPresentationChanged(Me, e)
	End Sub

	''' <summary>
	''' Report edits dirty the same persistence object as the other lists.
	''' </summary>
	Private Sub mReports_Dirtied(ByVal sender As Object, ByVal e As System.EventArgs) Handles mReports.Dirtied
		mPersist.Dirty()
	End Sub


#End Region
#Region " Persistence Properties "

	''' <summary>
	''' The persistence object's FileStateChangedEventArgs are passed on unchanged, only the sender
	''' is replaced.
	''' </summary>
	Private Sub mPersist_FileStateChanged(ByVal sender As Object, ByVal e As BinarySerialization.FileStateChangedEventArgs) Handles mPersist.FileStateChanged
		RaiseEvent FileStateChanged(Me, e)
	End Sub

	Private Sub mPersist_IsDirtyChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mPersist.IsDirtyChanged
		' A new EventArgs is sent rather than the incoming e.
		RaiseEvent IsDirtyChanged(Me, New EventArgs)
	End Sub

	''' <summary>
	''' FileInfo, FileState and IsDirty are read straight from mPersist, so they always match its
	''' current state.
	''' </summary>
	ReadOnly Property FileInfo() As System.IO.FileInfo Implements BinarySerialization.IOpenFormatFilePersist.FileInfo
		Get
			Return mPersist.FileInfo
		End Get
	End Property

	ReadOnly Property FileState() As IOpenFormatFilePersist.FileStates Implements IOpenFormatFilePersist.FileState
		Get
			Return mPersist.FileState
		End Get
	End Property

	ReadOnly Property IsDirty() As Boolean Implements IOpenFormatFilePersist.IsDirty
		Get
			Return mPersist.IsDirty
		End Get
	End Property

#End Region
#Region " Methods "

	''' <summary>
	''' Empties the lists through the same instances the handlers are attached to. NewFile and
	''' CloseFile call it before handing over to mPersist.
	''' </summary>
	Private Sub Clear()
		Diagrams.Clear()
		Images.Clear()
		Reports.Clear()
	End Sub

	Public Function ToPresentation() As Boolean Implements DataFileInterfaces.IDataFilePlugIn.ToPresentation
		Dim dlg As New DemoDialog("Save Presentation", System.Reflection.Assembly.GetAssembly(Me.GetType))
		dlg.ShowDialog()
		Return True
	End Function

	''' <summary>
	''' Although Private, this is still reachable through the IOpenFormatFilePersist interface. The
	''' lists are cleared before mPersist.NewFile runs, so the old contents are gone even if that
	''' call returns False.
	''' </summary>
	Private Function NewFile() As Boolean Implements IOpenFormatFilePersist.NewFile
		Clear()
		Return mPersist.NewFile()
	End Function

	Public Function FromFile(ByVal fileName As String) As Boolean Implements DataFileInterfaces.IDataFilePlugIn.FromFile
		Dim dlg As New DemoDialog("Open", System.Reflection.Assembly.GetAssembly(Me.GetType))
		dlg.ShowDialog()
		Return False
	End Function

	Public Function ToFile() As Boolean Implements DataFileInterfaces.IDataFilePlugIn.ToFile
		Dim dlg As New DemoDialog("Save", System.Reflection.Assembly.GetAssembly(Me.GetType))
		dlg.ShowDialog()
		Return False
	End Function

	Public Function ToFile(ByVal fileName As String) As Boolean Implements DataFileInterfaces.IDataFilePlugIn.ToFile
		Dim dlg As New DemoDialog("Save As", System.Reflection.Assembly.GetAssembly(Me.GetType))
		dlg.ShowDialog()
		Return False
	End Function

	''' <summary>
	''' Uses the same order as NewFile: the lists are cleared first, then mPersist decides the
	''' result of closing.
	''' </summary>
	Public Function CloseFile() As Boolean Implements DataFileInterfaces.IDataFilePlugIn.CloseFile
		Clear()
		Return mPersist.CloseFile()
	End Function

	Public Sub Dispose() Implements BinarySerialization.IOpenFormatFilePersist.Dispose
		GC.SuppressFinalize(Me)
	End Sub

	Private Sub Finalize() Implements BinarySerialization.IOpenFormatFilePersist.Finalize
		Dispose()
		MyBase.Finalize()
	End Sub

#End Region

End Class
