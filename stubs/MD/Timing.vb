' Stand-in for the maker's MD library (not to be had): MD.Timing, written from its callers.
Namespace MD.Timing
    ''' <summary>
    ''' One clock read from a Stopwatch, so its time does not depend on how often it is read.
    ''' </summary>
    Public Class TimeKeeper
        ' The time never leaves 0..Max: counting down stops at zero, counting up at Max, while Running stays as it was.

        ''' <summary>
        ''' ClockDirectionSelect uses the value as its list index: Down first, then Up.
        ''' </summary>
        Public Enum CountDirectionEnum
            Down = 0
            Up = 1
        End Enum

#Region "Fields"
        ''' <summary>
        ''' The time when the Stopwatch was last started or reset.
        ''' </summary>
        Private m_tsStart As TimeSpan
        Private m_tsMax As TimeSpan
        Private m_eCountDirection As CountDirectionEnum = CountDirectionEnum.Down
        Private m_oWatch As New Stopwatch
#End Region

#Region "Constructor"
        Friend Sub New(ByVal Max As TimeSpan)
            m_tsMax = Max
        End Sub
#End Region

#Region "Properties"
        Friend Property Time() As TimeSpan
            Get
                Dim Current As TimeSpan
                If m_eCountDirection = CountDirectionEnum.Down Then
                    Current = m_tsStart - m_oWatch.Elapsed
                Else
                    Current = m_tsStart + m_oWatch.Elapsed
                End If
                Return Limit(Current)
            End Get
            Set(ByVal value As TimeSpan)
                m_tsStart = Limit(value)
                If m_oWatch.IsRunning Then m_oWatch.Restart()
            End Set
        End Property

        Friend Property Running() As Boolean
            Get
                Return m_oWatch.IsRunning
            End Get
            Set(ByVal value As Boolean)
                If value = m_oWatch.IsRunning Then Exit Property
                m_tsStart = Time
                If value Then
                    m_oWatch.Restart()
                Else
                    m_oWatch.Reset()
                End If
            End Set
        End Property

        Friend Property CountDirection() As CountDirectionEnum
            Get
                Return m_eCountDirection
            End Get
            Set(ByVal value As CountDirectionEnum)
                ' The time so far is kept, so a running clock turns round where it is.
                Time = Time
                m_eCountDirection = value
            End Set
        End Property
#End Region

#Region "Private"
        Private Function Limit(ByVal Value As TimeSpan) As TimeSpan
            If Value < TimeSpan.Zero Then Return TimeSpan.Zero
            If Value > m_tsMax Then Return m_tsMax
            Return Value
        End Function
#End Region

    End Class
End Namespace
