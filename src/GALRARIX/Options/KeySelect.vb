Namespace GALRARIX.Options
    ''' <summary>
    ''' A bold label and a box showing a key's name. Pressing a key while the box has focus makes it
    ''' the key; the box takes BackColorActive while it has focus.
    ''' </summary>
    ' KeyName names the action the key is for; callers set it and the control only keeps it.
    <System.ComponentModel.Designer(GetType(Roller_Derby_Scoreboard_Pro.NonResizeableDesigner))> _
    Public Class KeySelect
        Inherits System.Windows.Forms.UserControl
        Implements GALRARIX.CommonInterfaces.ISkipChildControls

#Region "PROPERTIES AND FIELDS"
        Public Event KeyChanged(ByRef sender As KeySelect, ByVal NewKey As Keys)

        Private WithEvents lblName As New Label
        Private WithEvents txtKey As New TextBox
        Private m_eKeyCode As Keys = Keys.None
        Private m_sKeyLabel As String = "Key:"
        Private m_sKeyName As String = ""
        Private m_oBackColorActive As Color = Color.Yellow
        Private m_ChangingSize As Boolean
        Private m_lLabelWidth As Long = 100
        Private m_lBoxWidth As Long = 70
        Private m_oControlSize As Size = Me.Size
#End Region

#Region "CONSTRUCTOR AND INITIALIZER"
        Public Sub New()
            MyBase.New()
            lblName.AutoSize = True
            lblName.Font = New Font(Font, FontStyle.Bold)
            lblName.Text = m_sKeyLabel
            ' Read-only, so typing never edits the text; the colours are set so the box does not
            ' turn grey or take the control's ForeColor.
            txtKey.ReadOnly = True
            txtKey.BackColor = SystemColors.Window
            txtKey.ForeColor = SystemColors.WindowText
            txtKey.Text = m_eKeyCode.ToString
            Controls.Add(txtKey)
            Controls.Add(lblName)
            UpdateSize()
        End Sub

        Private Sub KeySelect_FontChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FontChanged
            lblName.Font = New Font(Font, FontStyle.Bold)
            txtKey.Font = Font
            UpdateSize()
        End Sub

        Private Sub KeySelect_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
            If m_ChangingSize = False Then
                UpdateControlSize()
            End If
        End Sub

        ''' <summary>
        ''' The key itself is taken, without its modifiers, and is not typed into the box.
        ''' </summary>
        Private Sub txtKey_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKey.KeyDown
            e.SuppressKeyPress = True
            KeyCode = e.KeyCode
        End Sub

        Private Sub txtKey_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKey.Enter
            txtKey.BackColor = m_oBackColorActive
        End Sub

        Private Sub txtKey_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKey.Leave
            txtKey.BackColor = SystemColors.Window
        End Sub
#End Region

#Region "PUBLIC INTERFACE"
        ''' <summary>
        ''' Every set raises KeyChanged once, also when the key is the same.
        ''' </summary>
        Public Property KeyCode() As Keys
            Get
                Return m_eKeyCode
            End Get
            Set(ByVal value As Keys)
                m_eKeyCode = value
                txtKey.Text = m_eKeyCode.ToString
                RaiseEvent KeyChanged(Me, m_eKeyCode)
            End Set
        End Property

        Public Property KeyLabel() As String
            Get
                Return m_sKeyLabel
            End Get
            Set(ByVal value As String)
                m_sKeyLabel = value
                lblName.Text = m_sKeyLabel
                UpdateSize()
            End Set
        End Property

        Public Property KeyName() As String
            Get
                Return m_sKeyName
            End Get
            Set(ByVal value As String)
                m_sKeyName = value
            End Set
        End Property

        Public Property BackColorActive() As Color
            Get
                Return m_oBackColorActive
            End Get
            Set(ByVal value As Color)
                m_oBackColorActive = value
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
            txtKey.SetBounds(m_lLabelWidth, 0, m_lBoxWidth, txtKey.Height)
            lblName.Location = New Point(0, (txtKey.Height - lblName.Height) \ 2)
            m_oControlSize = New Size(m_lLabelWidth + m_lBoxWidth, txtKey.Height)
            UpdateControlSize()
        End Sub
#End Region

        Protected Overrides Sub ScaleControl(ByVal factor As System.Drawing.SizeF, ByVal specified As System.Windows.Forms.BoundsSpecified)
            ' Mono scales a nested container twice, once for its location and once for its size: its parts scale once.
            If (specified And BoundsSpecified.Size) <> 0 Then
                lblName.Scale(factor)
                txtKey.Scale(factor)
                m_lBoxWidth = m_lBoxWidth * factor.Width
                m_lLabelWidth = m_lLabelWidth * factor.Width
            End If
            MyBase.ScaleControl(factor, specified And BoundsSpecified.Location)
            UpdateSize()
        End Sub

        ''' <summary>
        ''' Children are scaled by hand in ScaleControl and must not be scaled a second time.
        ''' </summary>
        Protected Overrides ReadOnly Property ScaleChildren() As Boolean
            Get
                Return False
            End Get
        End Property

    End Class
End Namespace
