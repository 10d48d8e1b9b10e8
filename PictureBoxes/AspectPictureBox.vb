' Hosts an inner picture box and lays it out inside the control based on the image and a two-value
' size mode. Resizing the control, assigning a different image, or changing the mode all go
' through Redraw. With no image, Redraw docks the inner box to fill the control. Otherwise it
' calls the preserve-aspect or full layout routine. Clicks on the inner box are re-raised as this
' control's Click with the control as sender, and the cursor and back colour are passed through to
' the inner box.
Imports System.Windows.Forms.Control

Public Class AspectPictureBox

    Public Shadows Event Click(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event SizeModeChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event ZoomableChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    Public Enum AspectPictureBoxSizeMode
        PreserveAspect
        Full
    End Enum

    ''' <summary>
    ''' Starts at PreserveAspect, the enum's zero value, so a new control preserves aspect without
    ''' the setter being called.
    ''' </summary>
    Private mSizeMode As AspectPictureBoxSizeMode

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub AspectPictureBox_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        Redraw()
    End Sub

    Private Sub picImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picImage.Click
        RaiseEvent Click(Me, e)
    End Sub

    Private Sub Redraw()
        If picImage.Image Is Nothing Then
            'order is important here
            picImage.Size = Me.Size  'this has to be before resetting the dock
            picImage.Dock = System.Windows.Forms.DockStyle.Fill
            picImage.BorderStyle = BorderStyle.None

        Else
            Select Case SizeMode

                Case AspectPictureBoxSizeMode.PreserveAspect
                    RedrawSizeModePreserveAspect()

                Case AspectPictureBoxSizeMode.Full
                    RedrawSizeModeFull()

            End Select
        End If
    End Sub

#Region " Methods for different redraw cases "

    Private Sub RedrawSizeModeAutoSize()

        ' this is quite pointless for all the eggheads who invented the enumeration
        ' but hey, who's to argue about such an abyss of non-usefullness ?

        picImage.BorderStyle = BorderStyle.None
        picImage.SizeMode = PictureBoxSizeMode.AutoSize
        picImage.Dock = DockStyle.None
        picImage.Location = New System.Drawing.Point(0, 0)

    End Sub

    Private Sub RedrawSizeModeCenterImage()

        picImage.BorderStyle = BorderStyle.None
        picImage.SizeMode = PictureBoxSizeMode.CenterImage
        picImage.Dock = DockStyle.Fill

    End Sub

    Private Sub RedrawSizeModeFull()

        'Order is important

        picImage.Dock = DockStyle.None
        picImage.BorderStyle = BorderStyle.FixedSingle
        picImage.SizeMode = PictureBoxSizeMode.AutoSize

        ' AutoSize has already sized the inner box to the image, so these comparisons measure the
        ' image against the control. An image larger than the control on an axis is pinned to that
        ' edge instead of getting a negative offset.
        If picImage.Width <= Me.Width Then
            picImage.Left = Math.Floor((Me.Width - picImage.Width) / 2)
        Else
            picImage.Left = 0
        End If

        If picImage.Height <= Me.Height Then
            picImage.Top = Math.Floor((Me.Height - picImage.Height) / 2)
        Else
            picImage.Top = 0
        End If

    End Sub

    Private Sub RedrawSizeModeNormal()

        picImage.BorderStyle = BorderStyle.None
        picImage.SizeMode = PictureBoxSizeMode.Normal
        picImage.Dock = DockStyle.Fill

    End Sub

    Private Sub RedrawSizeModePreserveAspect()

        picImage.Dock = DockStyle.None
        picImage.BorderStyle = BorderStyle.FixedSingle

        Dim ImgAspect As Double
        Dim BoxAspect As Double
        ' For example, a 400 wide by 300 high image in a 200 by 100 control gives ImgAspect 0.75
        ' and BoxAspect 0.5. The tall branch stretches it to height 100 and width 100 / 0.75 =
        ' 133.33, stored as 133. Centering then gives Top 0 and Left floor(67 / 2) = 33.
        ImgAspect = picImage.Image.Height / picImage.Image.Width
        BoxAspect = Me.Height / Me.Width

        ' Comparing height-to-width ratios decides which side limits the fit: when the image is
        ' relatively taller than the control, height is the constraint, otherwise width.
        If ImgAspect > BoxAspect Then
            'image is tall
            If picImage.Image.Height > Me.Height Then
                picImage.SizeMode = PictureBoxSizeMode.StretchImage
                picImage.Height = Me.Height
                picImage.Width = picImage.Height / ImgAspect
            Else
                ' An image that already fits keeps its natural size, because AutoSize shrinks or
                ' grows the inner box to the image.
                picImage.SizeMode = PictureBoxSizeMode.AutoSize
            End If
        Else
            If picImage.Image.Width > Me.Width Then
                picImage.SizeMode = PictureBoxSizeMode.StretchImage
                picImage.Width = Me.Width
                picImage.Height = picImage.Width * ImgAspect
            Else
                picImage.SizeMode = PictureBoxSizeMode.AutoSize
            End If
        End If

        ' Centering runs after every branch; a side stretched to the control's full size gets a
        ' zero offset.
        picImage.Top = Math.Floor((Me.Height - picImage.Height) / 2)
        picImage.Left = Math.Floor((Me.Width - picImage.Width) / 2)
    End Sub

    Private Sub RedrawSizeModeStretchImage()

        picImage.BorderStyle = BorderStyle.None
        picImage.SizeMode = PictureBoxSizeMode.StretchImage
        picImage.Dock = DockStyle.Fill
    End Sub

#End Region

#Region " properties "

    Public Shadows Property Cursor() As Cursor
        Get
            Return picImage.Cursor
        End Get
        Set(ByVal Value As Cursor)
            picImage.Cursor = Value
        End Set
    End Property

    Public Property Image() As System.Drawing.Image
        Get
            Return Me.picImage.Image
        End Get
        Set(ByVal Value As System.Drawing.Image)
            ' This is a reference comparison, so assigning the same image object again skips the
            ' redraw.
            If Me.picImage.Image IsNot Value Then
                Me.picImage.Image = Value
                Me.Redraw()
            End If
        End Set
    End Property

    Public Property PictureBackColor() As Color
        Get
            Return picImage.BackColor
        End Get
        Set(ByVal Value As Color)
            picImage.BackColor = Value
        End Set
    End Property

    Public Property SizeMode() As AspectPictureBoxSizeMode
        Get
            Return mSizeMode
        End Get
        Set(ByVal Value As AspectPictureBoxSizeMode)

            ' Returning early keeps an unchanged assignment from redrawing or raising
            ' SizeModeChanged.
            If SizeMode = Value Then
                Exit Property
            End If

            mSizeMode = Value
            Redraw()
            RaiseEvent SizeModeChanged(Me, New EventArgs)
        End Set
    End Property

    Public ReadOnly Property Zoomable() As Boolean
        Get
            ' True when the image exceeds the control on either axis, measured against the
            ' control's own size rather than the inner box's.
            If Image.Height > Me.Height Or Image.Width > Me.Width Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
#End Region

End Class
