' Composite control that pairs a bold label with a drop-down for choosing whether a clock counts
' down or up. The chosen direction is stored in m_lClockDirectionSetting. UpdateSetting copies the
' list's index into that field, and UpdateSelected copies the field back into the list.
' ClockDirectionChanged is raised when the user picks a value or when ClockDirectionSetting is
' set. UpdateSize lays the control out from LabelWidth and BoxWidth, and any resize from outside
' is snapped back to that size.
Namespace GALRARIX.Options
    <System.ComponentModel.Designer(GetType(Roller_Derby_Scoreboard_Pro.NonResizeableDesigner))> _
    Partial Friend Class ClockDirectionSelect
        Implements GALRARIX.CommonInterfaces.ISkipChildControls

#Region "PROPERTIES AND FIELDS"
        ''' <summary>
        ''' Raised when the user picks a direction or when the property is set, but not while
        ''' m_SkipEvent is True.
        ''' </summary>
        Public Event ClockDirectionChanged(ByRef sender As ClockDirectionSelect, ByVal NewSetting As Timing.TimeKeeper.CountDirectionEnum)

        Private m_lClockDirectionSetting As Timing.TimeKeeper.CountDirectionEnum = Timing.TimeKeeper.CountDirectionEnum.Down
        Private m_sClockDirectionLabel As String = "Clock direction:"
        Private m_ChangingSize As Boolean
        ''' <summary>
        ''' True while code itself moves the list selection, so the SelectedIndexChanged that this
        ''' causes raises no event.
        ''' </summary>
        Private m_SkipEvent As Boolean
        Private m_lLabelWidth As Long = 100
        Private m_lBoxWidth As Long = 70
        ''' <summary>
        ''' The size the control is held at; UpdateSize recomputes it, and SizeChanged reapplies it
        ''' after any outside resize.
        ''' </summary>
        Private m_oControlSize As Size = Me.Size
#End Region
#Region "CONSTRUCTOR AND INITIALIZER"
        Public Sub New()
            MyBase.New()
            InitializeComponent()

            lblName.Text = m_sClockDirectionLabel

            ' Setting the index fires SelectedIndexChanged, and the flag keeps construction from
            ' raising ClockDirectionChanged.
            m_SkipEvent = True
            UpdateSelected()
            m_SkipEvent = False
            UpdateSize()
        End Sub

        Private Sub ClockDirectionSelect_FontChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FontChanged
            lblName.Font = New Font(Font, FontStyle.Bold)
            cboSetting.Font = Font
            UpdateSize()
        End Sub

        Private Sub ClockDirectionSelect_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
            If m_ChangingSize = False Then
                UpdateControlSize()
            End If
        End Sub

        Private Sub cboSetting_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSetting.SelectedIndexChanged
            UpdateSetting()
            DoClockDirectionChanged(m_lClockDirectionSetting)
        End Sub
#End Region

#Region "PUBLIC INTERFACE"

        Public Property ClockDirectionSetting() As Timing.TimeKeeper.CountDirectionEnum
            Get
                Return m_lClockDirectionSetting
            End Get
            Set(ByVal value As Timing.TimeKeeper.CountDirectionEnum)
                ClockDirectionSettingChanged(value)
            End Set
        End Property

        Public Property ClockDirectionLabel() As String
            Get
                Return m_sClockDirectionLabel
            End Get
            Set(ByVal value As String)
                m_sClockDirectionLabel = value
                lblName.Text = m_sClockDirectionLabel
            End Set
        End Property
        Public Property LabelWidth() As Long
            Get
                Return (m_lLabelWidth)
            End Get
            Set(ByVal value As Long)
                m_lLabelWidth = value
                UpdateSize()
            End Set
        End Property

        Public Property BoxWidth() As Long
            Get
                Return (m_lBoxWidth)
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
        ''' The list sits after a label column LabelWidth wide and is BoxWidth wide; the label is
        ''' centred on the list's height. The control is exactly as big as the two.
        ''' </summary>
        Private Sub UpdateSize()
            ' With the defaults 100 and 70, the list starts at x 100 and the control is 170 wide.
            ' A list 21 high and a label 13 high put the label at y (21-13)\2 = 4.
            cboSetting.SetBounds(m_lLabelWidth, 0, m_lBoxWidth, cboSetting.Height)
            lblName.Location = New Point(0, (cboSetting.Height - lblName.Height) \ 2)
            m_oControlSize = New Size(m_lLabelWidth + m_lBoxWidth, cboSetting.Height)
            UpdateControlSize()
        End Sub

        Private Sub ClockDirectionSettingChanged(ByVal NewClockDirection As Timing.TimeKeeper.CountDirectionEnum)
            m_lClockDirectionSetting = NewClockDirection

            ' The list's own change event is muted here and the event is raised once below, so
            ' every set raises ClockDirectionChanged even when the index did not move.
            m_SkipEvent = True
            UpdateSelected()
            m_SkipEvent = False

            DoClockDirectionChanged(NewClockDirection)
        End Sub

        Private Sub DoClockDirectionChanged(ByVal NewClockDirection As Timing.TimeKeeper.CountDirectionEnum)
            If m_SkipEvent = True Then
                Exit Sub
            End If
            RaiseEvent ClockDirectionChanged(Me, NewClockDirection)
        End Sub

        Private Sub UpdateSelected()
            ' The enum value is used directly as the list index, the reverse of UpdateSetting's
            ' mapping of 0 to Down and 1 to Up.
            cboSetting.SelectedIndex = m_lClockDirectionSetting
        End Sub

        Private Sub UpdateSetting()
            ' Any other index, such as -1 for no selection, leaves the stored direction unchanged.
            Select Case cboSetting.SelectedIndex
                Case 0
                    m_lClockDirectionSetting = Timing.TimeKeeper.CountDirectionEnum.Down
                Case 1
                    m_lClockDirectionSetting = Timing.TimeKeeper.CountDirectionEnum.Up
            End Select
        End Sub
#End Region


        ''' <summary>
        ''' Scales each child once and widens both columns by the horizontal factor, so 100 at 1.25
        ''' becomes 125. Only the Location flag is passed to the base, so the base moves the control
        ''' and UpdateSize sets its size.
        ''' </summary>
        Protected Overrides Sub ScaleControl(ByVal factor As System.Drawing.SizeF, ByVal specified As System.Windows.Forms.BoundsSpecified)
            lblName.Scale(factor)

            cboSetting.Scale(factor)


            m_lBoxWidth = m_lBoxWidth * factor.Width
            m_lLabelWidth = m_lLabelWidth * factor.Width

            MyBase.ScaleControl(factor, specified And BoundsSpecified.Location)

            UpdateSize()
        End Sub

        ''' <summary>
        ''' False stops the base class from scaling the children again on top of ScaleControl.
        ''' </summary>
        Protected Overrides ReadOnly Property ScaleChildren() As Boolean
            Get
                Return (False)
            End Get
        End Property

    End Class
End Namespace
