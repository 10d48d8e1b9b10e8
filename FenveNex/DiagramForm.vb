' Shows one DFDiagram's layered image next to a legend list, a toolbox, a trauma toolbar and a
' notes box, and keeps them in step with that diagram. Diagram events (layer added or removed,
' selection changed, renamed, deleting) update the legend and menus. Legend selection and clicks
' on the picture write back into the diagram's SelectedIndices. Dragging uses the DataObject
' formats "AddLayer", "MoveGlob" and "ResizeGlob": a mouse-down arms mDragRectangle (and for the
' picture also sets mResizeState), a mouse-move outside that rectangle starts DoDragDrop, and the
' drop handlers apply the change and clear the rectangle. Several menu commands only open a
' DemoDialog titled with the command's name.
Option Explicit On 
Option Strict On

Imports System
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Drawing

Imports MediaBases

Public Class DiagramForm

#Region "Constants"

	''' <summary>
	''' File names appended to the directory of the running assembly; InitToolbox and InitTraumas
	''' load them into the two icon lists.
	''' </summary>
	Private Const mToolboxIconsPath As String = "\dgmtbxic.dat"
	Private Const mDropIconsPath As String = "\dgmdatic.dat"

#End Region

#Region "Types"

	''' <summary>
	''' Current pointer mode, set by SetDiagramState; picDiagram_MouseDown and picDiagram_MouseMove
	''' branch on it.
	''' </summary>
	Public Enum DiagramFormDiagramState
		Normal
		ZoomIn
		ZoomOut
		Pan
		Rotate
		AreaOfTrauma
		DirectionOfTrauma
	End Enum

	''' <summary>
	''' Which selection-box handle a drag grabbed. GetSelectionBoxAtPoint maps box index 0..7 to NW,
	''' N, NE, E, SE, S, SW, W, which runs clockwise from the top-left corner.
	''' </summary>
	Public Enum ResizeState
		None
		NW
		N
		NE
		E
		SE
		S
		SW
		W
	End Enum

#End Region

#Region "Fields"

	''' <summary>
	''' Position i in this list matches image i of imlTraumas and button i of tlbTraumas, so a
	''' button's ImageIndex or a toolbar hit index can be used directly as an index here.
	''' </summary>
	Private mTraumaIcons As New DataIcon.DataIconList
	''' <summary>
	''' Positions 4 and 5 supply the cursor and placed bitmap for the DirectionOfTrauma and
	''' AreaOfTrauma modes.
	''' </summary>
	Private mToolBoxIcons As New DataIcon.DataIconList

	''' <summary>
	''' True while mDFDiagram_SelectedIndicesChanged changes the list view selection, so
	''' lsvLegend_SelectedIndexChanged does not write that same selection back into the diagram.
	''' </summary>
	Private mSuspendListViewBinding As Boolean

	Private mDiagramState As DiagramFormDiagramState
	Private mResizeState As ResizeState
	''' <summary>
	''' Toolbar button index from the last mouse-down on tlbTraumas; -1 when no button was hit.
	''' </summary>
	Private mSelectedTraumaIconIndex As Integer = -1
	''' <summary>
	''' Rectangle.Empty means no drag is armed. Otherwise it is a SystemInformation.DragSize box
	''' centred on the mouse-down point, and a drag begins once the left-button pointer moves
	''' outside it.
	''' </summary>
	Private mDragRectangle As Rectangle = Rectangle.Empty

#End Region

#Region "Construction"

	''' <summary>
	''' Declared WithEvents so the Handles clauses below bind to this diagram; DiagramForm_Closed
	''' sets it to Nothing, which detaches them.
	''' </summary>
	Private WithEvents mDFDiagram As DFDiagram.DFDiagram

	Private Sub mDFDiagram_LayerAdded(ByVal sender As Object, ByVal e As LayeredImage.LayerListItemEventArgs) _
	Handles mDFDiagram.LayerAdded
		' The row label comes from the event's index, so it matches the layer's position in the
		' diagram.
		Dim lvItem As ListViewItem = ToListViewItem(e.Index, e.Layer)
		lsvLegend.Items.Add(lvItem)
		lvItem.EnsureVisible()
	End Sub

	''' <summary>
	''' Removing a row shifts later rows up, so every label is rebuilt from its new position;
	''' removing row 1 of 4 relabels the old rows 2 and 3 as 1 and 2.
	''' </summary>
	Private Sub mDFDiagram_LayerRemoved(ByVal sender As Object, ByVal e As LayeredImage.LayerListItemEventArgs) _
	Handles mDFDiagram.LayerRemoved
		lsvLegend.Items.RemoveAt(e.Index)
		For Each lvItem As ListViewItem In lsvLegend.Items
			lvItem.Text = CodeLib.Integers.Format.LegendNotation(lvItem.Index)
		Next
	End Sub

	Private Sub mDFDiagram_NameChanged(ByVal sender As Object, ByVal e As EventArgs) _
	Handles mDFDiagram.NameChanged
		Me.Text = "Diagram - " & mDFDiagram.Name
	End Sub

	Private Sub mDFDiagram_SelectedIndicesChanged(ByVal sender As Object, ByVal e As EventArgs) _
	Handles mDFDiagram.SelectedIndicesChanged
		' Fills an empty legend first so that Items(layerIndex) below exists.
		If lsvLegend.Items.Count = 0 Then InitLegend()
		With lsvLegend
			mSuspendListViewBinding = True
			If mDFDiagram.Diagram.SelectedIndices.layerIndex > -1 Then
				With .Items(mDFDiagram.Diagram.SelectedIndices.layerIndex)
					.Selected = True
					.EnsureVisible()
				End With
			Else
				.SelectedItems.Clear()
			End If
			mSuspendListViewBinding = False
			ChangeStateSelectedIndices(mDFDiagram.Diagram.SelectedIndices.globIndex)
		End With
	End Sub

	''' <summary>
	''' A minimized window is restored first so that Activate brings it into view.
	''' </summary>
	Private Sub mDFDiagram_Activating(ByVal sender As Object, ByVal e As EventArgs) _
	Handles mDFDiagram.Activating
		If WindowState = FormWindowState.Minimized Then WindowState = FormWindowState.Normal
		Activate()
	End Sub

	Private Sub mDFDiagram_Deleting(ByVal sender As Object, ByVal e As EventArgs) _
	Handles mDFDiagram.Deleting
		' Closing raises Closed, where IsOpen is cleared and the diagram reference dropped.
		Close()
	End Sub

	Public Sub New(ByVal diagram As DFDiagram.DFDiagram)
		MyBase.New()

		InitializeComponent()

		' The diagram must be stored before txtNotes.Text is set, because setting the text can
		' raise txtNotes_TextChanged, which writes the notes back through DFDiagram.
		mDFDiagram = diagram

		With diagram
			picDiagram.LayeredImage = .Diagram
			Me.Text = "Diagram - " & .Name
			txtNotes.Text = .Fields("Notes")
			If txtNotes.Text <> "" Then
				' Non-empty stored notes toggle the notes panel; InitForm deals with the empty
				' case.
				CodeLib.UI.MultiControls.ToggleVisible(panNotes, splNotes, mmiNotes)
			End If
			' Marks the diagram as shown in a form; DiagramForm_Closed sets it back to False.
			diagram.IsOpen = True
		End With

		InitForm()
	End Sub

#End Region

#Region "Methods"

	''' <summary>
	''' Runs after picDiagram has the diagram's image, because the legend and the menu state read
	''' the diagram's layers and current selection.
	''' </summary>
	Private Sub InitForm()
		InitLegend()
		InitToolbox()
		InitTraumas()
		ChangeStateSelectedIndices(mDFDiagram.Diagram.SelectedIndices.globIndex)
		If txtNotes.Text = "" Then
			CodeLib.UI.MultiControls.ToggleVisible(panNotes, splNotes, mmiNotes, False)
		End If
	End Sub

	Private Sub InitLegend()
		Dim layer As LayeredImage.Layer
		Dim lvItem As ListViewItem
		Dim index As Integer

		' The counter follows enumeration order, so each row's label matches its layer's position.
		For Each layer In Me.DFDiagram.Diagram.Layers
			lvItem = ToListViewItem(index, layer)
			lsvLegend.Items.Add(lvItem)
			lvItem.EnsureVisible()
			index += 1
		Next

		' Restores the diagram's stored layer selection in the list.
		If Me.DFDiagram.Diagram.SelectedIndices.layerIndex > -1 Then
			lsvLegend.Items(Me.DFDiagram.Diagram.SelectedIndices.layerIndex).Selected = True
		End If
	End Sub

	Private Sub InitToolbox()
		Dim strDirectory As String = CodeLib.IO.FileInformation.GetDirectory _
		(System.Reflection.Assembly.GetAssembly(Me.GetType).Location)

		' The icons are read from the file beside the assembly, and each icon is added to
		' imlToolbox in list order.
		mToolBoxIcons.FromFile(strDirectory & mToolboxIconsPath)

		For Each ic As DataIcon.DataIcon In mToolBoxIcons
			imlToolbox.Images.Add(ic.Icon)
		Next

		tlbToolbox.Buttons(0).Pushed = True
	End Sub

	Private Sub InitTraumas()
		Dim strDirectory As String = CodeLib.IO.FileInformation.GetDirectory _
		(System.Reflection.Assembly.GetAssembly(Me.GetType).Location)
		mTraumaIcons.FromFile(strDirectory & mDropIconsPath)

		Dim index As Integer
		For Each traumaIcon As DataIcon.DataIcon In mTraumaIcons
			' Each icon is rescaled to the image list size. The button's ImageIndex equals its
			' position, which tlbTraumas_ButtonClick uses to look the icon up in mTraumaIcons.
			imlTraumas.Images.Add(New Drawing.Icon(traumaIcon.Icon, imlTraumas.ImageSize))
			Dim tbb As New ToolBarButton
			With tbb
				.ImageIndex = index
				.ToolTipText = mTraumaIcons(index).Name
			End With
			tlbTraumas.Buttons.Add(tbb)
			index += 1
		Next
	End Sub

	Public ReadOnly Property DFDiagram() As DFDiagram.DFDiagram
		Get
			Return mDFDiagram
		End Get
	End Property

	''' <summary>
	''' Expects dropPoint in screen coordinates. The icon is scaled to 24x24 and offset by half its
	''' size so it is centred on the point, then converted to picDiagram client coordinates; a drop
	''' at screen (500,300) gives a top-left of (488,288) before PointToClient.
	''' </summary>
	Private Sub AddLayerAtPoint(ByVal value As DataIcon.DataIcon, ByVal dropPoint As Point)
		Dim layerIcon As New Drawing.Icon(value.Icon, 24, 24)

		With layerIcon
			Me.DFDiagram.Diagram.Layers.Add("", value.Name, .ToBitmap, _
			picDiagram.PointToClient(New Point(CInt(dropPoint.X - .Width / 2), _
			CInt(dropPoint.Y - .Height / 2))))
		End With
		' ToBitmap produced a separate bitmap for the layer, so the scaled icon can be disposed
		' here.
		layerIcon.Dispose()
	End Sub

	Private Sub tsbCloseNotes_Click(ByVal sender As Object, ByVal e As EventArgs) _
	Handles tsbCloseNotes.Click
		CodeLib.UI.MultiControls.ToggleVisible(panNotes, splNotes, mmiNotes, False)
	End Sub

	''' <summary>
	''' Clears the open flag and drops the reference, which also stops the WithEvents handlers from
	''' receiving diagram events.
	''' </summary>
	Private Sub DiagramForm_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Closed
		Me.DFDiagram.IsOpen = False
		Me.mDFDiagram = Nothing
	End Sub

	Private Sub mmiExport_Click(ByVal sender As Object, ByVal e As EventArgs) _
	Handles mmiExport.Click
		' Each of these commands only shows a modal DemoDialog with the command's title and
		' disposes it after it closes.
		Dim DemoDialog As New DemoDialog("Export", System.Reflection.Assembly.GetAssembly _
		(Me.GetType))
		DemoDialog.ShowDialog()
		DemoDialog.Dispose()
	End Sub

	Private Sub mmiPageSetup_Click(ByVal sender As Object, ByVal e As EventArgs) _
	Handles mmiPageSetup.Click
		Dim DemoDialog As New DemoDialog("Page Setup", System.Reflection.Assembly.GetAssembly _
		(Me.GetType))
		DemoDialog.ShowDialog()
		DemoDialog.Dispose()
	End Sub

	Private Sub mmiPrintPreview_Click(ByVal sender As Object, ByVal e As EventArgs) _
	Handles mmiPrintPreview.Click
		Dim DemoDialog As New DemoDialog("Print Preview", System.Reflection.Assembly.GetAssembly _
		(Me.GetType))
		DemoDialog.ShowDialog()
		DemoDialog.Dispose()
	End Sub

	Private Sub mmiPrint_Click(ByVal sender As Object, ByVal e As EventArgs) _
	Handles mmiPrint.Click
		Dim DemoDialog As New DemoDialog("Print", System.Reflection.Assembly.GetAssembly _
		(Me.GetType))
		DemoDialog.ShowDialog()
		DemoDialog.Dispose()
	End Sub

	Private Sub mmiCut_Click(ByVal sender As Object, ByVal e As EventArgs) _
	Handles mmiCut.Click
		' Same pattern as the file commands, using a With block on the new dialog.
		With New DemoDialog("Cut", System.Reflection.Assembly.GetAssembly _
		(Me.GetType))
			.ShowDialog()
			.Dispose()
		End With
	End Sub

	Private Sub mmiCopy_Click(ByVal sender As Object, ByVal e As EventArgs) _
	Handles mmiCopy.Click
		With New DemoDialog("Copy", System.Reflection.Assembly.GetAssembly _
		(Me.GetType))
			.ShowDialog()
			.Dispose()
		End With
	End Sub

	Private Sub mmiPaste_Click(ByVal sender As Object, ByVal e As EventArgs) _
	Handles mmiPaste.Click
		With New DemoDialog("Paste", System.Reflection.Assembly.GetAssembly _
		(Me.GetType))
			.ShowDialog()
			.Dispose()
		End With
	End Sub

	Private Sub mmiDelete_Click(ByVal sender As Object, ByVal e As EventArgs) _
	Handles mmiDelete.Click
		With New DemoDialog("Delete", System.Reflection.Assembly.GetAssembly _
		(Me.GetType))
			.ShowDialog()
			.Dispose()
		End With
	End Sub

	Private Sub mmiToolbox_Click(ByVal sender As Object, ByVal e As EventArgs) _
	Handles mmiToolbox.Click
		' These menu items toggle the visibility of a toolbar or panel (with its splitter)
		' together with the matching menu item.
		CodeLib.UI.MultiControls.ToggleVisible(tlbToolbox, mmiToolbox)
	End Sub

	Private Sub mmiNotes_Click(ByVal sender As Object, ByVal e As EventArgs) _
	Handles mmiNotes.Click
		CodeLib.UI.MultiControls.ToggleVisible(panNotes, splNotes, mmiNotes)
	End Sub

	Private Sub mmiTraumas_Click(ByVal sender As Object, ByVal e As EventArgs) _
	Handles mmiTraumas.Click
		CodeLib.UI.MultiControls.ToggleVisible(tlbTraumas, mmiTraumas)
	End Sub

	Private Sub mmiLegend_Click(ByVal sender As Object, ByVal e As EventArgs) _
	Handles mmiLegend.Click
		CodeLib.UI.MultiControls.ToggleVisible(panLegend, splLegend, mmiLegend)
	End Sub

	Private Sub tlbToolbox_ButtonClick(ByVal sender As Object, ByVal e As ToolBarButtonClickEventArgs) _
	Handles tlbToolbox.ButtonClick
		' Pointer, ZoomIn and ZoomOut change the mode. Rotate, Direction and Area only show a
		' dialog, then release their button and return to the pointer tool and Normal mode.
		Select Case True
			Case e.Button Is tbbPointer
				SetDiagramState(DiagramFormDiagramState.Normal)
			Case e.Button Is tbbZoomIn
				SetDiagramState(DiagramFormDiagramState.ZoomIn)
			Case e.Button Is tbbZoomOut
				SetDiagramState(DiagramFormDiagramState.ZoomOut)
			Case e.Button Is tbbRotate
				Dim DemoDialog As New DemoDialog("Rotate", _
				System.Reflection.Assembly.GetAssembly(Me.GetType))
				DemoDialog.ShowDialog()
				DemoDialog.Dispose()
				e.Button.Pushed = False
				tbbPointer.Pushed = True
				SetDiagramState(DiagramFormDiagramState.Normal)
			Case e.Button Is tbbDirectionOfTrauma
				Dim DemoDialog As New DemoDialog("Direction of Trauma", _
				System.Reflection.Assembly.GetAssembly(Me.GetType))
				DemoDialog.ShowDialog()
				DemoDialog.Dispose()
				e.Button.Pushed = False
				tbbPointer.Pushed = True
				SetDiagramState(DiagramFormDiagramState.Normal)
			Case e.Button Is tbbAreaOfTrauma
				Dim DemoDialog As New DemoDialog("Area of Trauma", _
				System.Reflection.Assembly.GetAssembly(Me.GetType))
				DemoDialog.ShowDialog()
				DemoDialog.Dispose()
				e.Button.Pushed = False
				tbbPointer.Pushed = True
				SetDiagramState(DiagramFormDiagramState.Normal)
		End Select
	End Sub

	''' <summary>
	''' Normal and Pan change only the picture cursor. The zoom cases only adjust the zoom buttons,
	''' disabling the opposite one. Direction and Area take their cursors from toolbox icons 4 and
	''' 5.
	''' </summary>
	Private Sub SetDiagramState(ByVal diagramState As DiagramFormDiagramState)
		mDiagramState = diagramState
		With picDiagram
			Select Case diagramState
				Case DiagramFormDiagramState.Normal
					.Cursor = Cursors.Default
				Case DiagramFormDiagramState.ZoomIn
					tbbZoomOut.Enabled = False
					tbbZoomOut.Pushed = False
					tbbZoomIn.Pushed = True
				Case DiagramFormDiagramState.ZoomOut
					tbbZoomIn.Enabled = False
					tbbZoomIn.Pushed = False
					tbbZoomOut.Pushed = True
				Case DiagramFormDiagramState.Pan
					.Cursor = Cursors.Hand
				Case DiagramFormDiagramState.DirectionOfTrauma
					.Cursor = mToolBoxIcons(4).Cursor
				Case DiagramFormDiagramState.AreaOfTrauma
					.Cursor = mToolBoxIcons(5).Cursor
			End Select
		End With
	End Sub

	Private Sub tlbTraumas_ButtonClick(ByVal sender As Object, ByVal e As ToolBarButtonClickEventArgs) _
	Handles tlbTraumas.ButtonClick

		' The button at position 7 only opens a dialog; any other button adds its trauma icon as a
		' layer.
		If e.Button Is tlbTraumas.Buttons(7) Then
			Dim DemoDialog As New DemoDialog("Fracture", System.Reflection.Assembly.GetAssembly(Me.GetType))
			DemoDialog.ShowDialog()
			DemoDialog.Dispose()
		Else
			' The picture's centre is converted to screen coordinates because AddLayerAtPoint
			' expects them; for a 400x300 picture the client point (200,150) is converted.
			AddLayerAtPoint(mTraumaIcons(e.Button.ImageIndex), picDiagram.PointToScreen(New Point(CInt(picDiagram.Width / 2), CInt(picDiagram.Height / 2))))
		End If
	End Sub

	Private Sub lsvLegend_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) _
	Handles lsvLegend.SelectedIndexChanged
		' With one row selected, the diagram gets that row as layer index and 0 as the second
		' index; with none, both are -1.
		If Not mSuspendListViewBinding Then
			With lsvLegend.SelectedIndices
				If .Count = 0 Then
					mDFDiagram.Diagram.SelectedIndices.SetIndices(-1, -1)
				Else
					mDFDiagram.Diagram.SelectedIndices.SetIndices(.Item(0), 0)
				End If
			End With
		End If
	End Sub

	Private Sub picDiagram_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) _
	Handles picDiagram.MouseUp
		' Any mouse-up on the picture returns to Normal mode.
		SetDiagramState(DiagramFormDiagramState.Normal)
	End Sub

	Private Sub txtNotes_TextChanged(ByVal sender As Object, ByVal e As EventArgs) _
	Handles txtNotes.TextChanged
		' Every edit is written straight into the diagram's Notes field.
		Me.DFDiagram.Fields("Notes") = txtNotes.Text
	End Sub

	''' <summary>
	''' The Edit menu items are enabled only while a glob is selected (globIndex above -1).
	''' </summary>
	Private Sub ChangeStateSelectedIndices(ByVal globIndex As Integer)

		If globIndex > -1 Then
			mmiCut.Enabled = True
			mmiCopy.Enabled = True
			mmiPaste.Enabled = True
			mmiDelete.Enabled = True
		Else
			mmiCut.Enabled = False
			mmiCopy.Enabled = False
			mmiPaste.Enabled = False
			mmiDelete.Enabled = False
		End If

		' The Area and Direction tools act on a selected glob. With none selected they are
		' disabled, and the pointer tool is restored if one of them was pushed.
		If globIndex > -1 Then
			tbbAreaOfTrauma.Enabled = True
			tbbDirectionOfTrauma.Enabled = True
		Else
			If tbbAreaOfTrauma.Pushed Or tbbDirectionOfTrauma.Pushed Then
				tbbAreaOfTrauma.Pushed = False
				tbbDirectionOfTrauma.Pushed = False
				tbbPointer.Pushed = True
				SetDiagramState(DiagramFormDiagramState.Normal)
			End If
			tbbAreaOfTrauma.Enabled = False
			tbbDirectionOfTrauma.Enabled = False
		End If
	End Sub

	''' <summary>
	''' Columns are the position label, the layer's category, and its Location, Dimensions and Notes
	''' fields.
	''' </summary>
	Private Function ToListViewItem(ByVal index As Integer, ByVal layer As LayeredImage.Layer) As ListViewItem
		Dim lvItem As New ListViewItem(CodeLib.Integers.Format.LegendNotation(index))
		With lvItem.SubItems
			.Add(layer.Category)
			.Add(layer.Fields("Location"))
			.Add(layer.Fields("Dimensions"))
			.Add(layer.Fields("Notes"))
		End With
		ToListViewItem = lvItem
	End Function

	Private Sub tlbTraumas_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) _
	Handles tlbTraumas.MouseDown
		' Records the pressed button for the later drag and the drag cursor. Position 7 opens a
		' dialog instead of arming a drag, and a miss (-1) clears any armed drag.
		mSelectedTraumaIconIndex = tlbTraumas.IndexAtPoint(e.X, e.Y)
		If mSelectedTraumaIconIndex = 7 Then
			With New DemoDialog("Fracture", System.Reflection.Assembly.GetAssembly(Me.GetType))
				.ShowDialog()
				.Dispose()
			End With
		ElseIf mSelectedTraumaIconIndex > -1 Then
			SetDragRectangle(e.X, e.Y)
		Else
			mDragRectangle = Rectangle.Empty
		End If
	End Sub

	Private Sub picDiagram_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) _
	Handles picDiagram.MouseDown
		' In Direction or Area mode, a click stores a 24x24 bitmap of toolbox icon 4 or 5, centred
		' on the click, as glob 1 of the selected layer. A click at (100,60) gives a location of
		' (88,48).
		If mDiagramState = DiagramFormDiagramState.DirectionOfTrauma Then
			Const iconSize As Integer = 24
			Dim iconBitmap As Bitmap = New Drawing.Icon(mToolBoxIcons(4).Icon, iconSize, iconSize).ToBitmap()
			Dim iconLocation As Point = _
			New Point(CInt(e.X - iconBitmap.Width / 2), _
			CInt(e.Y - iconBitmap.Height / 2))
			With Me.DFDiagram.Diagram
				.SelectedLayer.Globs(1) = New LayeredImage.Glob(iconBitmap, iconLocation)
			End With
			tbbDirectionOfTrauma.Enabled = False
			tbbDirectionOfTrauma.Pushed = False
			tbbPointer.Pushed = True
		ElseIf mDiagramState = DiagramFormDiagramState.AreaOfTrauma Then
			Const iconSize As Integer = 24
			Dim iconBitmap As Bitmap = New Drawing.Icon(mToolBoxIcons(5).Icon, iconSize, iconSize).ToBitmap()
			Dim iconLocation As Point = _
			New Point(CInt(e.X - iconBitmap.Width / 2), _
			CInt(e.Y - iconBitmap.Height / 2))
			With Me.DFDiagram.Diagram
				.SelectedLayer.Globs(1) = New LayeredImage.Glob(iconBitmap, iconLocation)
			End With
			tbbDirectionOfTrauma.Enabled = False
			tbbDirectionOfTrauma.Pushed = False
			tbbPointer.Pushed = True

			' if the mouse pointer is on a selection box
		ElseIf GetSelectionBoxAtPoint(New Point(e.X, e.Y)) > -1 Then
			SetDragRectangle(e.X, e.Y)
		Else
			' set layer and glob indices
			picDiagram.LayeredImage.SelectIndicesAtPoint(e.X, e.Y)
			If Me.DFDiagram.Diagram.SelectedIndices.layerIndex > -1 Then
				SetDragRectangle(e.X, e.Y)
			Else
				mDragRectangle = Rectangle.Empty
			End If
		End If
	End Sub

	Private Sub tlbTraumas_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) _
	Handles tlbTraumas.MouseMove
		' A drag from the trauma toolbar starts only with the left button held and once the
		' pointer leaves the armed rectangle; it carries the pressed button's DataIcon as
		' "AddLayer".
		If (e.Button = MouseButtons.Left) Then
			If Not mDragRectangle.Equals(Rectangle.Empty) Then
				If Not mDragRectangle.Contains(e.X, e.Y) Then
					Dim dataObj As New DataObject("AddLayer", mTraumaIcons(mSelectedTraumaIconIndex))
					tlbTraumas.DoDragDrop(dataObj, DragDropEffects.Copy)
				End If
			End If
		End If
	End Sub

	Private Sub picDiagram_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) _
	Handles picDiagram.MouseMove
		' In Normal mode, a left-button drag outside the armed rectangle carries the selected
		' glob, as "ResizeGlob" when a handle was grabbed on mouse-down and as "MoveGlob"
		' otherwise.
		If ((e.Button = MouseButtons.Left) And (mDiagramState = DiagramFormDiagramState.Normal)) Then
			If Not mDragRectangle.Equals(Rectangle.Empty) Then
				If Not mDragRectangle.Contains(e.X, e.Y) Then
					Select Case mResizeState
						Case ResizeState.None
							Dim dataObj As New DataObject("MoveGlob", Me.DFDiagram.Diagram.SelectedGlob)
							picDiagram.DoDragDrop(dataObj, DragDropEffects.Move)
						Case Else
							Dim dataObj As New DataObject("ResizeGlob", Me.DFDiagram.Diagram.SelectedGlob)
							picDiagram.DoDragDrop(dataObj, DragDropEffects.Move)
					End Select
				End If
			End If
		ElseIf e.Button = Windows.Forms.MouseButtons.None Then
			If Me.DFDiagram.Diagram.SelectedIndices.layerIndex > -1 Then
				ChangeCursorOverSelectionBox(New Point(e.X, e.Y))
				If Me.DFDiagram.Diagram.SelectedLayer. _
				GetGlobIndexAtPoint(e.X, e.Y) > -1 Then
					picDiagram.Cursor = Cursors.SizeAll
				End If
			End If
		End If
	End Sub

	Private Sub picDiagram_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) _
	Handles picDiagram.DragEnter
		' Copy is allowed for new layers and Move for moving or resizing globs; any other data is
		' refused.
		If e.Data.GetDataPresent("AddLayer") Then
			e.Effect = DragDropEffects.Copy
		ElseIf e.Data.GetDataPresent("MoveGlob") Then
			e.Effect = DragDropEffects.Move
		ElseIf e.Data.GetDataPresent("ResizeGlob") Then
			e.Effect = DragDropEffects.Move
		Else
			e.Effect = DragDropEffects.None
		End If
	End Sub

	Private Sub picDiagram_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) _
	Handles picDiagram.DragDrop
		' Each format goes to its own handler, and each handler clears mDragRectangle afterwards.
		If e.Data.GetDataPresent("AddLayer") Then
			DragDropAddLayer(e)
		ElseIf e.Data.GetDataPresent("MoveGlob") Then
			DragDropMoveLayer(e)
		ElseIf e.Data.GetDataPresent("ResizeGlob") Then
			DragDropResizeLayer(e)
		End If
	End Sub

	Private Sub DragDropAddLayer(ByVal e As DragEventArgs)
		e.Effect = DragDropEffects.Copy
		Dim iconDropped As DataIcon.DataIcon = _
		CType(e.Data.GetData("AddLayer"), DataIcon.DataIcon)
		' DragEventArgs gives screen coordinates, which is what AddLayerAtPoint expects.
		AddLayerAtPoint(iconDropped, New Point(e.X, e.Y))
		mDragRectangle = Rectangle.Empty
	End Sub

	Private Sub DragDropMoveLayer(ByVal e As DragEventArgs)
		e.Effect = DragDropEffects.Move
		Dim glob As LayeredImage.Glob = CType(e.Data.GetData("MoveGlob"), LayeredImage.Glob)
		With glob
			' Centres the glob on the drop point: the half size is subtracted in screen
			' coordinates before conversion to client coordinates, and the size is kept.
			Dim newLocation As Point = _
			picDiagram.PointToClient _
			(New Point((CInt(e.X - .Size.Width / 2)), _
			(CInt(e.Y - .Size.Height / 2))))
			.Resize(newLocation, glob.Size)
		End With
		mDragRectangle = Rectangle.Empty
	End Sub

	''' <summary>
	''' Each handle keeps the opposite edges fixed and moves only the grabbed ones. For NW, a glob
	''' at (10,20) of size 40x30 dropped at (5,15) becomes location (5,15) with size 45x35, since
	''' 10+40-5=45 and 20+30-15=35.
	''' </summary>
	Private Sub DragDropResizeLayer(ByVal e As DragEventArgs)
		e.Effect = DragDropEffects.Move
		Dim glob As LayeredImage.Glob = _
		CType(e.Data.GetData("ResizeGlob"), LayeredImage.Glob)
		Dim mousePoint As Point = _
		picDiagram.PointToClient _
		(New Point(e.X, e.Y))
		With glob
			Select Case mResizeState
				Case ResizeState.NW
					.Resize(mousePoint, _
					New Size(((.Location.X + .Size.Width) - mousePoint.X), _
					((.Location.Y + .Size.Height) - mousePoint.Y)))
				Case ResizeState.N
					.Resize( _
					New Point(.Location.X, mousePoint.Y), _
					New Size(.Size.Width, ((.Location.Y + .Size.Height) - mousePoint.Y)))
				Case ResizeState.NE
					.Resize( _
					New Point(.Location.X, mousePoint.Y), _
					New Size((mousePoint.X - .Location.X), _
					((.Location.Y + .Size.Height) - mousePoint.Y)))
				Case ResizeState.E
					' East, south-east and south keep the location and change only the width
					' and/or height.
					.Resize(.Location, _
					New Size((mousePoint.X - .Location.X), .Size.Height))
				Case ResizeState.SE
					.Resize(.Location, _
					New Size((mousePoint.X - .Location.X), _
					(mousePoint.Y - .Location.Y)))
				Case ResizeState.S
					.Resize(.Location, _
					New Size(.Size.Width, (mousePoint.Y - .Location.Y)))
				Case ResizeState.SW
					.Resize( _
					New Point(mousePoint.X, .Location.Y), _
					New Size(((.Location.X + .Size.Width) - mousePoint.X), _
					(mousePoint.Y - .Location.Y)))
				Case ResizeState.W
					.Resize(New Point(mousePoint.X, .Location.Y), _
					New Size(((.Location.X + .Size.Width) - mousePoint.X), _
					.Size.Height))
			End Select
		End With
		mDragRectangle = Rectangle.Empty
	End Sub

	''' <summary>
	''' Corners 0 and 4 get the NW-SE cursor and 2 and 6 the NE-SW cursor; edges 1 and 5 get
	''' vertical and 3 and 7 horizontal; -1 gets the default cursor. The box index is returned
	''' unchanged.
	''' </summary>
	Private Function ChangeCursorOverSelectionBox(ByVal mousePoint As Point) As Integer
		Dim index As Integer = picDiagram.GetSelectionBoxIndexAtPoint(mousePoint)
		Select Case index
			Case 0
				picDiagram.Cursor = Cursors.SizeNWSE
			Case 1
				picDiagram.Cursor = Cursors.SizeNS
			Case 2
				picDiagram.Cursor = Cursors.SizeNESW
			Case 3
				picDiagram.Cursor = Cursors.SizeWE
			Case 4
				picDiagram.Cursor = Cursors.SizeNWSE
			Case 5
				picDiagram.Cursor = Cursors.SizeNS
			Case 6
				picDiagram.Cursor = Cursors.SizeNESW
			Case 7
				picDiagram.Cursor = Cursors.SizeWE
			Case -1
				picDiagram.Cursor = Cursors.Default
		End Select
		ChangeCursorOverSelectionBox = index
	End Function

	''' <summary>
	''' Uses the same index scheme as ChangeCursorOverSelectionBox, but stores the handle in
	''' mResizeState for picDiagram_MouseMove and DragDropResizeLayer.
	''' </summary>
	Private Function GetSelectionBoxAtPoint(ByVal position As Point) As Integer
		Dim index As Integer = picDiagram.GetSelectionBoxIndexAtPoint(position)
		Select Case index
			Case -1
				mResizeState = ResizeState.None
			Case 0
				mResizeState = ResizeState.NW
			Case 1
				mResizeState = ResizeState.N
			Case 2
				mResizeState = ResizeState.NE
			Case 3
				mResizeState = ResizeState.E
			Case 4
				mResizeState = ResizeState.SE
			Case 5
				mResizeState = ResizeState.S
			Case 6
				mResizeState = ResizeState.SW
			Case 7
				mResizeState = ResizeState.W
		End Select
		GetSelectionBoxAtPoint = index
	End Function

	Private Sub SetDragRectangle(ByVal x As Integer, ByVal y As Integer)
		' With a 4x4 drag size, a press at (100,60) arms the rectangle (98,58,4,4).
		Dim dragSize As Size = SystemInformation.DragSize
		mDragRectangle = New Rectangle(CInt(x - dragSize.Width / 2), _
		CInt(y - dragSize.Height / 2), dragSize.Width, dragSize.Height)
	End Sub

	Private Sub SetDragRectangle(ByVal position As Point)
		SetDragRectangle(position.X, position.Y)
	End Sub

	Private Sub picDiagram_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) _
	Handles picDiagram.KeyUp
		With Me.DFDiagram.Diagram
			Select Case e.KeyCode
				' Delete removes the selected glob from the selected layer; nothing happens when
				' no glob is selected.
				Case Keys.Delete
					' if a glob is selected
					If Not (.SelectedGlob Is Nothing) Then _
					.SelectedLayer.Globs.Remove(.SelectedGlob)
			End Select
		End With
	End Sub

	Private Sub lsvLegend_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) _
	Handles lsvLegend.KeyUp
		With Me.DFDiagram.Diagram
			Select Case e.KeyCode
				' Same Delete handling as on the picture, so the key works whichever control has
				' focus.
				Case Keys.Delete
					' if a glob is selected
					If Not (.SelectedGlob Is Nothing) Then _
					.SelectedLayer.Globs.Remove(.SelectedGlob)
			End Select
		End With
	End Sub

	Private Sub tlbTraumas_GiveFeedback(ByVal sender As Object, _
	ByVal e As GiveFeedbackEventArgs) _
	Handles tlbTraumas.GiveFeedback
		' While a drop is possible, the standard drag cursor is replaced by the dragged trauma
		' icon's own cursor.
		If e.Effect <> DragDropEffects.None Then
			e.UseDefaultCursors = False
			Cursor.Current = mTraumaIcons(mSelectedTraumaIconIndex).Cursor
		End If
	End Sub

	Private Sub lsvLegend_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) _
	Handles lsvLegend.DoubleClick
		' Edits the selected layer in a modal form. On OK, the list row at the form's Index is
		' replaced with one rebuilt from the form's Layer.
		With New EditTraumaForm(Me.DFDiagram.Diagram.SelectedIndices.layerIndex, Me.DFDiagram.Diagram.SelectedLayer)
			.ShowDialog()
			If .DialogResult = System.Windows.Forms.DialogResult.OK Then _
			lsvLegend.Items.Item(.Index) = ToListViewItem(.Index, .Layer)
			.Dispose()
		End With
	End Sub

#End Region

End Class
