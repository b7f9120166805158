' Stand-in for the maker's MD library (not to be had): MD.Handlers.NumberHandler, written from its callers.
Namespace MD.Handlers
    ''' <summary>
    ''' Holds one number within Min..Max and shows it on every LEDNumber added. On a focused display,
    ''' digits type a new value, + and - step it, ClearKey sets it to Min and Enter ends the typing.
    ''' </summary>
    Public Class NumberHandler
        ' The optional Boolean (True for the jam number and time outs) is accepted and changes nothing: no caller relies on a difference.

#Region "Fields"
        Private m_lMin As Long
        Private m_lMax As Long
        Private m_sValue As String
        Private m_eClearKey As Keys = Keys.None
        Private m_oDisplays As New List(Of MD.LED.LEDNumber)
        ''' <summary>
        ''' Digits typed since the display was focused or Enter was pressed, at most as many as Max has.
        ''' </summary>
        Private m_sTyped As String = ""
#End Region

#Region "Constructor"
        Public Sub New(ByVal Min As Long, ByVal Max As Long, Optional ByVal Flag As Boolean = False)
            m_lMin = Min
            m_lMax = Max
            m_sValue = CStr(Min)
        End Sub
#End Region

#Region "Public Interface"
        ''' <summary>
        ''' Val reads the text, so an empty or non-numeric text counts as 0. The result is kept
        ''' within Min..Max: "-1" on 0..999 gives "0", "1000" gives "999".
        ''' </summary>
        Public Property Value() As String
            Get
                Return m_sValue
            End Get
            Set(ByVal value As String)
                m_sTyped = ""
                SetValue(value)
            End Set
        End Property

        Public Property ClearKey() As Keys
            Get
                Return m_eClearKey
            End Get
            Set(ByVal value As Keys)
                m_eClearKey = value
            End Set
        End Property

        Public Sub AddLEDNumber(ByVal Display As MD.LED.LEDNumber)
            m_oDisplays.Add(Display)
            Display.Text = m_sValue
            AddHandler Display.KeyDown, AddressOf Display_KeyDown
            AddHandler Display.Leave, AddressOf Display_Leave
        End Sub

        ''' <summary>
        ''' 0 to 9 for the digit keys of the main keyboard and the number pad, -1 for any other key.
        ''' </summary>
        Friend Shared Function KeyDigit(ByVal Key As Keys) As Integer
            If Key >= Keys.D0 AndAlso Key <= Keys.D9 Then Return Key - Keys.D0
            If Key >= Keys.NumPad0 AndAlso Key <= Keys.NumPad9 Then Return Key - Keys.NumPad0
            Return -1
        End Function
#End Region

#Region "Private"
        Private Sub SetValue(ByVal Text As String)
            Dim Number As Double = Fix(Val(Text))
            If Number < m_lMin Then Number = m_lMin
            If Number > m_lMax Then Number = m_lMax
            m_sValue = CStr(CLng(Number))
            For Each Display As MD.LED.LEDNumber In m_oDisplays
                Display.Text = m_sValue
            Next
        End Sub

        ''' <summary>
        ''' Typed digits fill the number from the right and the oldest digit drops off, so on 0..999
        ''' typing 1, 2, 3, 4 shows 1, 12, 123, 234.
        ''' </summary>
        Private Sub Display_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            Dim Digit As Integer = KeyDigit(e.KeyCode)
            If Digit >= 0 Then
                m_sTyped = Right(m_sTyped & CStr(Digit), Len(CStr(m_lMax)))
                SetValue(m_sTyped)
                Exit Sub
            End If

            Select Case e.KeyCode
                Case m_eClearKey
                    Value = CStr(m_lMin)
                Case Keys.Add, Keys.Oemplus
                    Value = CStr(Val(m_sValue) + 1)
                Case Keys.Subtract, Keys.OemMinus
                    Value = CStr(Val(m_sValue) - 1)
                Case Keys.Return
                    m_sTyped = ""
            End Select
        End Sub

        Private Sub Display_Leave(ByVal sender As Object, ByVal e As EventArgs)
            m_sTyped = ""
        End Sub
#End Region

    End Class
End Namespace
