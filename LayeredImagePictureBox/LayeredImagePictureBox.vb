''' <summary>
''' A user control that paints a LayeredImage and draws eight lime handles around its selected glob.
''' When the image reports a change to its graphics or selection, the handlers here call Refresh.
''' OnPaint then rebuilds the handle rectangles from SelectedIndices, draws the image and handles
''' into an off-screen bitmap, and copies that bitmap to the screen in one call.
''' GetSelectionBoxIndexAtPoint hit-tests against the rectangles from the most recent paint.
''' </summary>
Public Class LayeredImagePictureBox
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region "Properties"
    WithEvents mLayeredImage As LayeredImage.LayeredImage
    ''' <summary>
    ''' Handles run clockwise from the top-left corner: 0 top-left, 1 top-middle, 2 top-right, 3
    ''' right-middle, 4 bottom-right, 5 bottom-middle, 6 bottom-left, 7 left-middle.
    ''' </summary>
    Private mSelectionBoxes(7) As Rectangle

    Private Sub mLayeredImage_GraphicsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mLayeredImage.GraphicsChanged
        Refresh()
    End Sub

    Private Sub mLayeredImage_SelectedIndicesChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mLayeredImage.SelectedIndicesChanged
        Refresh()
    End Sub

    Public Property LayeredImage() As LayeredImage.LayeredImage
        Get
            Return mLayeredImage
        End Get
        Set(ByVal Value As LayeredImage.LayeredImage)
            ' Assigning a WithEvents field detaches the handlers from the old image and attaches
            ' them to the new one.
            mLayeredImage = Value
            Refresh()
        End Set
    End Property

    Public ReadOnly Property SelectionBoxes() As System.Array
        Get
            Return mSelectionBoxes
        End Get
    End Property

    Public Function GetSelectionBoxIndexAtPoint(ByVal point As System.Drawing.Point) As Integer
        ' Boxes are tested in index order, so where handles overlap on a tiny glob the lower index
        ' wins.
        For i As Integer = 0 To 7
            Dim box As Rectangle = SelectionBoxes(i)
            If box.Contains(point) Then
                Return i
            End If
        Next
        Return -1
    End Function

    Public Function GetSelectionBoxIndexAtPoint(ByVal x As Integer, ByVal y As Integer) As Integer
        Return GetSelectionBoxIndexAtPoint(New Drawing.Point(x, y))
    End Function

    'Draws the image twice, to compensate for the wierd stuff that Windows does to the background of any
    'control contained within a form on a tabcontrol.  There is some form of 3D stuff going on because the
    'DC is locked or something.
    Protected Overloads Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        If Not Me.LayeredImage Is Nothing Then
            SetSelectionBoxes(Me.LayeredImage.SelectedIndices)
        End If

        Dim bmp As New Bitmap(Width, Height, e.Graphics)
        Dim g As Graphics = Graphics.FromImage(bmp)
        ' Because OnPaintBackground does nothing, this clear is the only background the control
        ' gets.
        g.Clear(BackColor)

        If Not Me.LayeredImage Is Nothing Then
            Dim layered As Bitmap = Me.LayeredImage.ToBitmap(g)
            g.DrawImage(layered, 0, 0)
            layered.Dispose()
            ' The handles are filled after the image so they stay on top of it.
            g.FillRectangles(System.Drawing.Brushes.Lime, mSelectionBoxes)
        End If

        e.Graphics.DrawImage(bmp, 0, 0)
        g.Dispose()
        bmp.Dispose()
    End Sub

    Protected Overloads Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        'Do nothing
    End Sub
#End Region

    Private Sub SetSelectionBoxes(ByVal indices As LayeredImage.DoubleIndex)
        ' With no glob selected, the boxes become empty rectangles, which draw nothing and contain
        ' no point.
        If indices.globIndex > -1 Then
            Dim g As LayeredImage.Glob = mLayeredImage.SelectedGlob
            Dim size As New Size(7, 7)

            mSelectionBoxes(0) = New Rectangle(New Point(g.Location.X - 7, g.Location.Y - 7), size)
            ' For a glob at (10,20) sized 40 by 30, the X is 10 + (40-7)/2 = 26.5. The division
            ' yields a Double, which the implicit Integer conversion rounds to even, giving 26.
            mSelectionBoxes(1) = New Rectangle(New Point(g.Location.X + (g.Size.Width - 7) / 2, g.Location.Y - 7), size)
            mSelectionBoxes(2) = New Rectangle(New Point(g.Location.X + g.Size.Width, g.Location.Y - 7), size)
            mSelectionBoxes(3) = New Rectangle(New Point(g.Location.X + g.Size.Width, g.Location.Y + (g.Size.Height - 7) / 2), size)
            mSelectionBoxes(4) = New Rectangle(New Point(g.Location.X + g.Size.Width, g.Location.Y + g.Size.Height), size)
            mSelectionBoxes(5) = New Rectangle(New Point(g.Location.X + (g.Size.Width - 7) / 2, g.Location.Y + g.Size.Height), size)
            mSelectionBoxes(6) = New Rectangle(New Point(g.Location.X - 7, g.Location.Y + g.Size.Height), size)
            mSelectionBoxes(7) = New Rectangle(New Point(g.Location.X - 7, g.Location.Y + (g.Size.Height - 7) / 2), size)
        Else
            mSelectionBoxes = New Rectangle(7) {}
        End If
    End Sub

End Class
