' Stand-in for the maker's MD library (not to be had): MD.Handlers.TimeHandler, written from its callers.
Namespace MD.Handlers
    ''' <summary>
    ''' One game clock shown on every LEDTime added. The form's timer calls UpdateDisplay, which
    ''' reads the running time, writes it and raises TimeTicked. Setting Time raises TimeChanged,
    ''' a tick never does. On a focused display, digits type a new time and Enter ends the typing.
    ''' </summary>
    Public Class TimeHandler
        ' The Boolean and Integer that callers pass (False, 2) are taken as no hours and two parts, minutes:seconds, the only layout written.

        Public Enum TimeChangedReason
            ''' <summary>Time was set by code.</summary>
            SetByCode = 0
            ''' <summary>Digits were typed on a focused display.</summary>
            TypedOnDisplay = 1
        End Enum

        Public Event TimeChanged(ByVal NewTime As TimeSpan, ByVal Reason As TimeChangedReason)
        Public Event TimeTicked(ByVal NewTime As TimeSpan)
        Public Event RunningChanged(ByVal NewRunning As Boolean)

#Region "Fields"
        Private m_oKeeper As MD.Timing.TimeKeeper
        Private m_iDecimalsUnderMinute As Integer
        Private m_oDisplays As New List(Of MD.LED.LEDTime)
        ''' <summary>
        ''' The text last written to the displays.
        ''' </summary>
        Private m_sShown As String
        ''' <summary>
        ''' Digits typed since the display was focused or Enter was pressed: the last four, as mmss.
        ''' </summary>
        Private m_sTyped As String = ""
#End Region

#Region "Constructor"
        Public Sub New(ByVal Max As TimeSpan, ByVal ShowHours As Boolean, ByVal PartCount As Integer)
            m_oKeeper = New MD.Timing.TimeKeeper(Max)
            ShowTime()
        End Sub
#End Region

#Region "Public Interface"
        ''' <summary>
        ''' Kept within 0..Max.
        ''' </summary>
        Public Property Time() As TimeSpan
            Get
                Return m_oKeeper.Time
            End Get
            Set(ByVal value As TimeSpan)
                m_sTyped = ""
                SetTime(value, TimeChangedReason.SetByCode)
            End Set
        End Property

        Public Property Running() As Boolean
            Get
                Return m_oKeeper.Running
            End Get
            Set(ByVal value As Boolean)
                If value = m_oKeeper.Running Then Exit Property
                m_oKeeper.Running = value
                ShowTime()
                RaiseEvent RunningChanged(value)
            End Set
        End Property

        Public Property CountDirection() As MD.Timing.TimeKeeper.CountDirectionEnum
            Get
                Return m_oKeeper.CountDirection
            End Get
            Set(ByVal value As MD.Timing.TimeKeeper.CountDirectionEnum)
                m_oKeeper.CountDirection = value
                ShowTime()
            End Set
        End Property

        ''' <summary>
        ''' Digits of a second shown under a minute: with 1, 45.3 seconds show as "45.3".
        ''' </summary>
        Public Property DecimalsUnderMinute() As Integer
            Get
                Return m_iDecimalsUnderMinute
            End Get
            Set(ByVal value As Integer)
                m_iDecimalsUnderMinute = value
                ShowTime()
            End Set
        End Property

        Public Sub AddLEDTime(ByVal Display As MD.LED.LEDTime)
            m_oDisplays.Add(Display)
            Display.Text = m_sShown
            AddHandler Display.KeyDown, AddressOf Display_KeyDown
            AddHandler Display.Leave, AddressOf Display_Leave
        End Sub

        Public Sub RemoveLEDTime(ByVal Display As MD.LED.LEDTime)
            m_oDisplays.Remove(Display)
            RemoveHandler Display.KeyDown, AddressOf Display_KeyDown
            RemoveHandler Display.Leave, AddressOf Display_Leave
        End Sub

        ''' <summary>
        ''' Does nothing while stopped.
        ''' </summary>
        Public Sub UpdateDisplay()
            If Not m_oKeeper.Running Then Exit Sub
            Dim NewTime As TimeSpan = m_oKeeper.Time
            ShowTime(NewTime)
            RaiseEvent TimeTicked(NewTime)
        End Sub

        ''' <summary>
        ''' "30:00", "2:00", and under a minute with Decimals above 0 "45.3". RoundUp (used when
        ''' counting down) rounds up to the last digit shown, so "0:00" shows only at zero; otherwise
        ''' the time is cut down.
        ''' </summary>
        Friend Shared Function FormatTime(ByVal Time As TimeSpan, ByVal Decimals As Integer, ByVal RoundUp As Boolean) As String
            If Decimals > 0 Then
                Dim PerSecond As Long = CLng(10 ^ Decimals)
                Dim Parts As Long = CountUnits(Time, TimeSpan.TicksPerSecond \ PerSecond, RoundUp)
                If Parts < 60 * PerSecond Then
                    Return CStr(Parts \ PerSecond) & "." & CStr(Parts Mod PerSecond).PadLeft(Decimals, "0"c)
                End If
            End If
            Dim Seconds As Long = CountUnits(Time, TimeSpan.TicksPerSecond, RoundUp)
            Return CStr(Seconds \ 60) & ":" & CStr(Seconds Mod 60).PadLeft(2, "0"c)
        End Function
#End Region

#Region "Private"
        Private Shared Function CountUnits(ByVal Time As TimeSpan, ByVal UnitTicks As Long, ByVal RoundUp As Boolean) As Long
            Dim Units As Long = Time.Ticks \ UnitTicks
            If RoundUp AndAlso Time.Ticks Mod UnitTicks <> 0 Then Units += 1
            Return Units
        End Function

        Private Sub SetTime(ByVal NewTime As TimeSpan, ByVal Reason As TimeChangedReason)
            m_oKeeper.Time = NewTime
            ShowTime()
            RaiseEvent TimeChanged(m_oKeeper.Time, Reason)
        End Sub

        Private Sub ShowTime()
            ShowTime(m_oKeeper.Time)
        End Sub

        Private Sub ShowTime(ByVal NewTime As TimeSpan)
            Dim Text As String = FormatTime(NewTime, m_iDecimalsUnderMinute, _
                                            m_oKeeper.CountDirection = MD.Timing.TimeKeeper.CountDirectionEnum.Down)
            If Text = m_sShown Then Exit Sub
            m_sShown = Text
            For Each Display As MD.LED.LEDTime In m_oDisplays
                Display.Text = Text
            Next
        End Sub

        ''' <summary>
        ''' Typed digits fill the time from the right as m:ss and the oldest drops off after four:
        ''' typing 1, 3, 0 gives 0:01, 0:13, 1:30. Seconds above 59 carry into the minutes.
        ''' </summary>
        Private Sub Display_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            Dim Digit As Integer = NumberHandler.KeyDigit(e.KeyCode)
            If Digit >= 0 Then
                m_sTyped = Right(m_sTyped & CStr(Digit), 4)
                Dim Typed As Integer = CInt(m_sTyped)
                SetTime(New TimeSpan(0, Typed \ 100, Typed Mod 100), TimeChangedReason.TypedOnDisplay)
            ElseIf e.KeyCode = Keys.Return Then
                m_sTyped = ""
            End If
        End Sub

        Private Sub Display_Leave(ByVal sender As Object, ByVal e As EventArgs)
            m_sTyped = ""
        End Sub
#End Region

    End Class
End Namespace
