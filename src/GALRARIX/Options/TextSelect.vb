' A user control that lays a bold label and a text box side by side at set widths and holds its
' own size to their sum. UpdateSize places both parts from LabelWidth and BoxWidth and records the
' resulting size. UpdateControlSize then applies that size while a flag is up, so the SizeChanged
' handler, which undoes any outside resize, does not run again. ScaleControl scales the parts and
' widths itself, because ScaleChildren is off. Text and TextChanged pass straight through to the
' box.
Namespace GALRARIX.Options
    ''' <summary>
    ''' A bold label and a text box. Text is the box's text, and TextChanged is raised whenever the
    ''' box's text changes.
    ''' </summary>
    <System.ComponentModel.Designer(GetType(Roller_Derby_Scoreboard_Pro.NonResizeableDesigner))> _
    Public Class TextSelect
        Inherits System.Windows.Forms.UserControl
        Implements GALRARIX.CommonInterfaces.ISkipChildControls

#Region "PROPERTIES AND FIELDS"
        Private WithEvents lblName As New Label
        Private WithEvents txtText As New TextBox
        Private m_sTextLabel As String = "Text:"
        ''' <summary>
        ''' True only while UpdateControlSize sets Size, so TextSelect_SizeChanged ignores the
        ''' change it causes.
        ''' </summary>
        Private m_ChangingSize As Boolean
        Private m_lLabelWidth As Long = 100
        Private m_lBoxWidth As Long = 100
        ''' <summary>
        ''' The size the control is held to; the constructor's call to UpdateSize replaces this
        ''' first value.
        ''' </summary>
        Private m_oControlSize As Size = Me.Size
#End Region

#Region "CONSTRUCTOR AND INITIALIZER"
        Public Sub New()
            MyBase.New()
            lblName.AutoSize = True
            lblName.Font = New Font(Font, FontStyle.Bold)
            lblName.Text = m_sTextLabel
            txtText.ForeColor = SystemColors.WindowText
            Controls.Add(txtText)
            Controls.Add(lblName)
            ' Runs after both parts are added, so the size comes from the box's default height.
            UpdateSize()
        End Sub

        Private Sub TextSelect_FontChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FontChanged
            lblName.Font = New Font(Font, FontStyle.Bold)
            txtText.Font = Font
            ' A new font changes the box's height, so the label's centring and the control's
            ' height must be worked out again.
            UpdateSize()
        End Sub

        Private Sub TextSelect_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
            If m_ChangingSize = False Then
                ' A resize from outside, such as from the designer or docking, is undone by
                ' restoring the recorded size.
                UpdateControlSize()
            End If
        End Sub

        Private Sub txtText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtText.TextChanged
            ' Passes the box's change on as the control's own TextChanged, which Text's callers
            ' listen to.
            OnTextChanged(EventArgs.Empty)
        End Sub
#End Region

#Region "PUBLIC INTERFACE"
        ''' <summary>
        ''' Kept in the box only, so TextChanged is the box's own: raised when its text changes.
        ''' </summary>
        <System.ComponentModel.Browsable(True)> _
        Public Overrides Property Text() As String
            Get
                Return txtText.Text
            End Get
            Set(ByVal value As String)
                txtText.Text = value
            End Set
        End Property

        Public Property TextLabel() As String
            Get
                Return m_sTextLabel
            End Get
            Set(ByVal value As String)
                m_sTextLabel = value
                lblName.Text = m_sTextLabel
                UpdateSize()
            End Set
        End Property

        Public Property MaxLength() As Integer
            Get
                Return txtText.MaxLength
            End Get
            Set(ByVal value As Integer)
                txtText.MaxLength = value
            End Set
        End Property

        Public Property LabelWidth() As Long
            Get
                Return m_lLabelWidth
            End Get
            Set(ByVal value As Long)
                m_lLabelWidth = value
                UpdateSize()
            End Set
        End Property

        Public Property BoxWidth() As Long
            Get
                Return m_lBoxWidth
            End Get
            Set(ByVal value As Long)
                m_lBoxWidth = value
                UpdateSize()
            End Set
        End Property
#End Region

#Region "PRIVATE INTERFACE"
        Private Sub UpdateControlSize()
            m_ChangingSize = True
            Me.Size = m_oControlSize
            m_ChangingSize = False
        End Sub

        ''' <summary>
        ''' The box sits after a label column LabelWidth wide and is BoxWidth wide; the label is
        ''' centred on the box's height.
        ''' </summary>
        Private Sub UpdateSize()
            ' The box keeps its own height, which its font sets; only its place and width come
            ' from the two widths.
            txtText.SetBounds(m_lLabelWidth, 0, m_lBoxWidth, txtText.Height)
            ' Integer division centres the label: a box 20 high and a label 13 high put the
            ' label's top at 3.
            lblName.Location = New Point(0, (txtText.Height - lblName.Height) \ 2)
            ' With both widths at 100, the control becomes 200 wide and exactly as tall as the
            ' box.
            m_oControlSize = New Size(m_lLabelWidth + m_lBoxWidth, txtText.Height)
            UpdateControlSize()
        End Sub
#End Region

        Protected Overrides Sub ScaleControl(ByVal factor As System.Drawing.SizeF, ByVal specified As System.Windows.Forms.BoundsSpecified)
            ' Mono scales a nested container twice, once for its location and once for its size: its parts scale once.
            If (specified And BoundsSpecified.Size) <> 0 Then
                lblName.Scale(factor)
                txtText.Scale(factor)
                ' The widths follow only the horizontal factor: a width of 100 at factor 1.25
                ' becomes 125.
                m_lBoxWidth = m_lBoxWidth * factor.Width
                m_lLabelWidth = m_lLabelWidth * factor.Width
            End If
            ' Only the location part reaches the base, so the base never resizes this control;
            ' UpdateSize below sets the size from the scaled widths.
            MyBase.ScaleControl(factor, specified And BoundsSpecified.Location)
            UpdateSize()
        End Sub

        Protected Overrides ReadOnly Property ScaleChildren() As Boolean
            Get
                ' False keeps WinForms from scaling the label and box a second time after
                ' ScaleControl has scaled them.
                Return False
            End Get
        End Property

    End Class
End Namespace
