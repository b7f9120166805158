Namespace GALRARIX.Options
    ''' <summary>
    ''' A bold label and boxes for hours, minutes and seconds, each up to its Max. The hours box is
    ''' shown only when MaxHours is above 0; without it the minutes box holds all whole minutes.
    ''' </summary>
    ' Time is what the boxes show: a set drops fractions of a second and keeps each part within its Max.
    <System.ComponentModel.Designer(GetType(Roller_Derby_Scoreboard_Pro.NonResizeableDesigner))> _
    Public Class TimeSelect
        Inherits System.Windows.Forms.UserControl
        Implements GALRARIX.CommonInterfaces.ISkipChildControls

#Region "PROPERTIES AND FIELDS"
        ''' <summary>
        ''' Raised once for each box change made by the user and once per set of Time. NewTime is
        ''' read back from the boxes, so it is the clamped time.
        ''' </summary>
        Public Event TimeChanged(ByRef sender As TimeSelect, ByVal NewTime As TimeSpan)

        Private WithEvents lblName As New Label
        Private WithEvents nudHours As New NumericUpDown
        Private WithEvents lblSeparatorHours As New Label
        Private WithEvents nudMinutes As New NumericUpDown
        Private WithEvents lblSeparatorMinutes As New Label
        Private WithEvents nudSeconds As New NumericUpDown
        Private m_sTimeLabel As String = "Time:"
        ''' <summary>
        ''' A value of 0 hides the hours box. This is also the hours box's Maximum, which holds its
        ''' value at 0 while it is hidden.
        ''' </summary>
        Private m_dMaxHours As Decimal = 0
        Private m_dMaxMinutes As Decimal = 99
        Private m_dMaxSeconds As Decimal = 59
        Private m_ChangingSize As Boolean
        ''' <summary>
        ''' True while the Time setter writes the three boxes. Their ValueChanged events then do not
        ''' each raise TimeChanged.
        ''' </summary>
        Private m_SkipEvent As Boolean
        ''' <summary>
        ''' Left offset of the first box. The label is drawn inside this column.
        ''' </summary>
        Private m_lLabelWidth As Long = 100
        Private m_lBoxWidthHours As Long = 40
        Private m_lBoxWidthMinutes As Long = 40
        Private m_lBoxWidthSeconds As Long = 40
        ''' <summary>
        ''' Starts as the UserControl's default size. UpdateSize in the constructor replaces it
        ''' before use.
        ''' </summary>
        Private m_oControlSize As Size = Me.Size
#End Region

#Region "CONSTRUCTOR AND INITIALIZER"
        Public Sub New()
            MyBase.New()
            lblName.AutoSize = True
            lblName.Font = New Font(Font, FontStyle.Bold)
            lblName.Text = m_sTimeLabel
            ' Both colons are 10 wide and centred. UpdateSize gives them the boxes' height.
            For Each Separator As Label In New Label() {lblSeparatorHours, lblSeparatorMinutes}
                Separator.Text = ":"
                Separator.Width = 10
                Separator.TextAlign = ContentAlignment.MiddleCenter
            Next
            For Each Box As NumericUpDown In New NumericUpDown() {nudHours, nudMinutes, nudSeconds}
                Box.ForeColor = SystemColors.WindowText
            Next
            ' A Maximum of 0 keeps the hidden hours box at 0, so the Time getter adds no hours.
            nudHours.Maximum = m_dMaxHours
            nudMinutes.Maximum = m_dMaxMinutes
            nudSeconds.Maximum = m_dMaxSeconds
            ' Controls earlier in the collection are drawn above later ones. lblName is added
            ' last, so it lies behind the boxes if it is wider than LabelWidth.
            Controls.AddRange(New Control() {nudHours, lblSeparatorHours, nudMinutes, lblSeparatorMinutes, nudSeconds, lblName})
            UpdateSize()
        End Sub

        Private Sub TimeSelect_FontChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FontChanged
            lblName.Font = New Font(Font, FontStyle.Bold)
            ' The colons take the font too; only the label is bold. UpdateSize reads the boxes'
            ' new height.
            For Each Box As Control In New Control() {nudHours, lblSeparatorHours, nudMinutes, lblSeparatorMinutes, nudSeconds}
                Box.Font = Font
            Next
            UpdateSize()
        End Sub

        ''' <summary>
        ''' A resize from outside is undone by setting the size back to m_oControlSize.
        ''' </summary>
        Private Sub TimeSelect_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
            If m_ChangingSize = False Then
                UpdateControlSize()
            End If
        End Sub

        ''' <summary>
        ''' Runs for user changes and for the Time property. m_SkipEvent decides whether the event
        ''' is raised.
        ''' </summary>
        Private Sub Box_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudHours.ValueChanged, nudMinutes.ValueChanged, nudSeconds.ValueChanged
            ' During a Time set m_SkipEvent is True and DoTimeChanged returns at once. Otherwise
            ' each box change raises one event.
            DoTimeChanged()
        End Sub
#End Region

#Region "PUBLIC INTERFACE"
        ''' <summary>
        ''' Every set raises TimeChanged once, also when the time is the same.
        ''' </summary>
        Public Property Time() As TimeSpan
            Get
                ' The Decimal box values become whole numbers. TimeSpan carries minutes above 59
                ' into hours, so with the hours box hidden, 75 minutes and 30 seconds read back as
                ' 1:15:30.
                Return New TimeSpan(nudHours.Value, nudMinutes.Value, nudSeconds.Value)
            End Get
            Set(ByVal value As TimeSpan)
                ' Suppresses the events of the three box writes below. One event is raised at the
                ' end instead.
                m_SkipEvent = True
                ' Time must not be negative. Its parts would fall below the boxes' Minimum of 0,
                ' and NumericUpDown rejects that with an exception.
                If m_dMaxHours > 0 Then
                    ' Int drops the fraction of the hours. With MaxHours 2, 3 h 15 m 40.7 s gives
                    ' 2 hours, 15 minutes and 40 seconds: the hours are clamped and the rest is
                    ' kept.
                    nudHours.Value = Math.Min(Int(value.TotalHours), m_dMaxHours)
                    nudMinutes.Value = Math.Min(value.Minutes, m_dMaxMinutes)
                Else
                    nudHours.Value = 0
                    ' Without an hours box, all whole minutes go in the minutes box. 1 h 15 m 30 s
                    ' gives 75 minutes, and anything past MaxMinutes, 99 by default, is cut to it.
                    nudMinutes.Value = Math.Min(Int(value.TotalMinutes), m_dMaxMinutes)
                End If
                ' value.Seconds is the seconds part only, with the fraction dropped.
                nudSeconds.Value = Math.Min(value.Seconds, m_dMaxSeconds)
                ' Cleared before DoTimeChanged, which would return early while the flag is True.
                m_SkipEvent = False
                DoTimeChanged()
            End Set
        End Property

        Public Property TimeLabel() As String
            Get
                Return m_sTimeLabel
            End Get
            Set(ByVal value As String)
                m_sTimeLabel = value
                lblName.Text = m_sTimeLabel
                UpdateSize()
            End Set
        End Property

        Public Property MaxHours() As Decimal
            Get
                Return m_dMaxHours
            End Get
            Set(ByVal value As Decimal)
                m_dMaxHours = value
                ' Lowering Maximum below the current value pulls the box down to it. That raises
                ' TimeChanged through ValueChanged.
                nudHours.Maximum = m_dMaxHours
                ' Crossing 0 shows or hides the hours box, so the row is laid out again.
                UpdateSize()
            End Set
        End Property

        Public Property MaxMinutes() As Decimal
            Get
                Return m_dMaxMinutes
            End Get
            Set(ByVal value As Decimal)
                m_dMaxMinutes = value
                ' No relayout is needed, since no width depends on it. A lower Maximum pulls a
                ' larger value down and raises TimeChanged.
                nudMinutes.Maximum = m_dMaxMinutes
            End Set
        End Property

        Public Property MaxSeconds() As Decimal
            Get
                Return m_dMaxSeconds
            End Get
            Set(ByVal value As Decimal)
                m_dMaxSeconds = value
                nudSeconds.Maximum = m_dMaxSeconds
            End Set
        End Property

        Public Property LabelWidth() As Long
            Get
                Return m_lLabelWidth
            End Get
            Set(ByVal value As Long)
                m_lLabelWidth = value
                ' Every box and colon starts after this column, so the whole row moves.
                UpdateSize()
            End Set
        End Property

        Public Property BoxWidthHours() As Long
            Get
                Return m_lBoxWidthHours
            End Get
            Set(ByVal value As Long)
                m_lBoxWidthHours = value
                ' Shows on screen only while the hours box is visible, but the value is kept and
                ' scaled either way.
                UpdateSize()
            End Set
        End Property

        Public Property BoxWidthMinutes() As Long
            Get
                Return m_lBoxWidthMinutes
            End Get
            Set(ByVal value As Long)
                m_lBoxWidthMinutes = value
                UpdateSize()
            End Set
        End Property

        Public Property BoxWidthSeconds() As Long
            Get
                Return m_lBoxWidthSeconds
            End Get
            Set(ByVal value As Long)
                m_lBoxWidthSeconds = value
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
        ''' Reads Time back from the boxes, so the event carries what is shown rather than what a
        ''' caller set.
        ''' </summary>
        Private Sub DoTimeChanged()
            If m_SkipEvent = True Then
                Exit Sub
            End If
            RaiseEvent TimeChanged(Me, Time)
        End Sub

        ''' <summary>
        ''' After a label column LabelWidth wide come the boxes, each its own width, with a colon
        ''' between them; the label is centred on the boxes' height.
        ''' </summary>
        Private Sub UpdateSize()
            ' Uses the same test as the Time setter, so the box shown matches how the time is
            ' split.
            Dim bHours As Boolean = m_dMaxHours > 0
            Dim lLeft As Long = m_lLabelWidth
            ' NumericUpDown's height follows its font, so all boxes and colons take the minutes
            ' box's height.
            Dim iHeight As Integer = nudMinutes.Height
            nudHours.Visible = bHours
            lblSeparatorHours.Visible = bHours
            If bHours Then
                nudHours.SetBounds(lLeft, 0, m_lBoxWidthHours, iHeight)
                lblSeparatorHours.SetBounds(nudHours.Right, 0, lblSeparatorHours.Width, iHeight)
                lLeft = lblSeparatorHours.Right
            End If
            nudMinutes.SetBounds(lLeft, 0, m_lBoxWidthMinutes, iHeight)
            lblSeparatorMinutes.SetBounds(nudMinutes.Right, 0, lblSeparatorMinutes.Width, iHeight)
            nudSeconds.SetBounds(lblSeparatorMinutes.Right, 0, m_lBoxWidthSeconds, iHeight)
            ' Whole-number division centres the label. A box height of 20 and a label height of 13
            ' give 3.
            lblName.Location = New Point(0, (iHeight - lblName.Height) \ 2)
            ' Example with the defaults (LabelWidth 100, boxes 40, colons 10) and no hours.
            ' Minutes span 100 to 140, the colon 140 to 150 and seconds 150 to 190, so the width
            ' is 190. With hours shown, the row ends at 240.
            m_oControlSize = New Size(nudSeconds.Right, iHeight)
            UpdateControlSize()
        End Sub
#End Region

        Protected Overrides Sub ScaleControl(ByVal factor As System.Drawing.SizeF, ByVal specified As System.Windows.Forms.BoundsSpecified)
            ' Mono scales a nested container twice, once for its location and once for its size: its parts scale once.
            If (specified And BoundsSpecified.Size) <> 0 Then
                For Each Child As Control In Controls
                    Child.Scale(factor)
                Next
                ' UpdateSize reapplies the widths from these fields, so each is scaled by hand. At
                ' 1.25, 40 becomes 50 and 100 becomes 125.
                m_lLabelWidth = m_lLabelWidth * factor.Width
                m_lBoxWidthHours = m_lBoxWidthHours * factor.Width
                m_lBoxWidthMinutes = m_lBoxWidthMinutes * factor.Width
                m_lBoxWidthSeconds = m_lBoxWidthSeconds * factor.Width
            End If
            ' Only the location bits go to the base class. UpdateSize then sets the size from the
            ' scaled parts.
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
