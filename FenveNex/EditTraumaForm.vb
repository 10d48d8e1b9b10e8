''' <summary>
''' Edits the Location, Dimensions and Notes fields of one image layer. The constructor fills the
''' labels from the index's legend notation and the layer's category, and fills the text boxes from
''' its fields. OK writes the boxes back into Layer's fields before raising EditOK, so handlers
''' reading Layer and Index see the edited values.
''' </summary>
Public Class EditTraumaForm
    Inherits System.Windows.Forms.Form

    Public Event EditOK(ByVal sender As Object, ByVal e As EventArgs)
    Public Layer As LayeredImage.Layer
    Public Index As Integer

    Public Sub New(ByVal index As Integer, ByVal layer As LayeredImage.Layer)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.Layer = layer
        Me.Index = index

        With Me.Layer
            lblLegend.Text = FenveNex.CodeLib.Integers.Format.LegendNotation(index)
            lblType.Text = .Category
            txtLocation.Text = .Fields("Location")
            txtDimensions.Text = .Fields("Dimensions")
            txtNotes.Text = .Fields("Notes")
        End With

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        With Layer
            .Fields("Location") = txtLocation.Text
            .Fields("Dimensions") = txtDimensions.Text
            .Fields("Notes") = txtNotes.Text
        End With

        RaiseEvent EditOK(Me, New EventArgs)

    End Sub

End Class
