' Lets the user pick a colour: a bold label sits above a swatch and a Change button, and the
' button's colour dialog, on OK, sets SelectedColor, which paints the swatch and raises
' ColorChanged. UpdateSize lays the children out and works out the one size the control keeps. The
' SizeChanged handler puts that size back after any other resize, and m_ChangingSize stops it from
' reacting to its own reset. Scaling is done by hand: the children are scaled once, when a size is
' scaled, and the layout is then redone.
Namespace GALRARIX.Options
    ''' <summary>
    ''' A bold label over a colour swatch and a Change button that opens a colour dialog.
    ''' </summary>
    <System.ComponentModel.Designer(GetType(Roller_Derby_Scoreboard_Pro.NonResizeableDesigner))> _
    Public Class ColorSelect
        Inherits System.Windows.Forms.UserControl
        Implements GALRARIX.CommonInterfaces.ISkipChildControls

#Region "PROPERTIES AND FIELDS"
        Public Event ColorChanged(ByRef sender As ColorSelect, ByVal NewColor As Color)

        Private WithEvents lblName As New Label
        Private WithEvents pnlColor As New Panel
        Private WithEvents cmdChange As New Button
        Private m_oSelectedColor As Color = Color.Empty
        Private m_sColorLabel As String = "Color:"
        Private m_sChangeButtonText As String = "Change"
        Private m_ChangingSize As Boolean
        ''' <summary>
        ''' Recomputed by each UpdateSize; it is the size that SizeChanged restores.
        ''' </summary>
        Private m_oControlSize As Size = Me.Size
#End Region

#Region "CONSTRUCTOR AND INITIALIZER"
        Public Sub New()
            MyBase.New()
            lblName.AutoSize = True
            ' The label takes a bold copy of the control's font, and FontChanged repeats this so
            ' that the label follows later font changes.
            lblName.Font = New Font(Font, FontStyle.Bold)
            lblName.Text = m_sColorLabel
            pnlColor.BorderStyle = BorderStyle.FixedSingle
            pnlColor.Width = 23
            cmdChange.Width = 60
            cmdChange.Text = m_sChangeButtonText
            cmdChange.UseVisualStyleBackColor = True
            Controls.AddRange(New Control() {lblName, pnlColor, cmdChange})
            ' Laying out here sets m_oControlSize from the children's default sizes; without it
            ' the control keeps its first size until a font or label change.
            UpdateSize()
        End Sub

        Private Sub ColorSelect_FontChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FontChanged
            lblName.Font = New Font(Font, FontStyle.Bold)
            cmdChange.Font = Font
            UpdateSize()
        End Sub

        Private Sub ColorSelect_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
            ' A resize from outside, e.g. from a parent's layout, is undone by setting the size
            ' back to m_oControlSize.
            If m_ChangingSize = False Then
                UpdateControlSize()
            End If
        End Sub

        Private Sub cmdChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange.Click
            Using dlgColor As New ColorDialog
                ' The dialog opens on the current colour; Cancel leaves SelectedColor as it is and
                ' raises no event.
                dlgColor.Color = m_oSelectedColor
                If dlgColor.ShowDialog(Me) = DialogResult.OK Then
                    SelectedColor = dlgColor.Color
                End If
            End Using
        End Sub
#End Region

#Region "PUBLIC INTERFACE"
        ''' <summary>
        ''' Every set raises ColorChanged once, also when the colour is the same.
        ''' </summary>
        Public Property SelectedColor() As Color
            Get
                Return m_oSelectedColor
            End Get
            Set(ByVal value As Color)
                m_oSelectedColor = value
                pnlColor.BackColor = m_oSelectedColor
                RaiseEvent ColorChanged(Me, m_oSelectedColor)
            End Set
        End Property

        Public Property ColorLabel() As String
            Get
                Return m_sColorLabel
            End Get
            Set(ByVal value As String)
                m_sColorLabel = value
                lblName.Text = m_sColorLabel
                UpdateSize()
            End Set
        End Property

        Public Property ChangeButtonText() As String
            Get
                Return m_sChangeButtonText
            End Get
            Set(ByVal value As String)
                m_sChangeButtonText = value
                cmdChange.Text = m_sChangeButtonText
            End Set
        End Property
#End Region

#Region "PRIVATE INTERFACE"
        Private Sub UpdateControlSize()
            ' The flag is True only around the assignment, so the SizeChanged that this assignment
            ' raises returns without calling back in here.
            m_ChangingSize = True
            Me.Size = m_oControlSize
            m_ChangingSize = False
        End Sub

        ''' <summary>
        ''' The label on top; under it the swatch, as high as the button, and the button. The
        ''' control is as wide as the wider of the two rows.
        ''' </summary>
        Private Sub UpdateSize()
            lblName.Location = New Point(0, 0)
            ' The swatch is as high as the button so the two share a row. E.g. with the label's
            ' bottom at 13 and the button 23 high, the swatch sits at y 16, the button at x 26
            ' with its right edge at 86, and the control becomes the wider of the label and 86, by
            ' 39 high.
            pnlColor.SetBounds(0, lblName.Bottom + 3, pnlColor.Width, cmdChange.Height)
            cmdChange.Location = New Point(pnlColor.Right + 3, pnlColor.Top)
            m_oControlSize = New Size(Math.Max(lblName.Right, cmdChange.Right), cmdChange.Bottom)
            UpdateControlSize()
        End Sub
#End Region

        Protected Overrides Sub ScaleControl(ByVal factor As System.Drawing.SizeF, ByVal specified As System.Windows.Forms.BoundsSpecified)
            ' Mono scales a nested container twice, once for its location and once for its size: its parts scale once.
            If (specified And BoundsSpecified.Size) <> 0 Then
                For Each Child As Control In Controls
                    Child.Scale(factor)
                Next
            End If
            ' The base scales only the location; the size then comes from UpdateSize, worked out
            ' from the already scaled children.
            MyBase.ScaleControl(factor, specified And BoundsSpecified.Location)
            UpdateSize()
        End Sub

        Protected Overrides ReadOnly Property ScaleChildren() As Boolean
            Get
                ' False stops the base from scaling the children as well, since ScaleControl has
                ' already scaled them.
                Return False
            End Get
        End Property

    End Class
End Namespace
