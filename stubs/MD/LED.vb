' Stand-in for the maker's MD library (not to be had): the LED displays of MD.LED, written from their callers.
Namespace MD.LED

    ''' <summary>
    ''' What LEDNumber and LEDTime share: a focusable control that draws a row of cells (digits, blanks and
    ''' separators) in ForeColor on BackColor. The cells stretch to fill the client area within the paddings.
    ''' </summary>
    Public MustInherit Class LEDBase
        Inherits Control

#Region "PROPERTIES AND FIELDS"
        ''' <summary>
        ''' Segments a to g (top, top right, bottom right, bottom, bottom left, top left, middle) as bits 0 to 6,
        ''' lit for the digits 0 to 9.
        ''' </summary>
        Private Shared ReadOnly m_iSegmentMasks() As Integer = {63, 6, 91, 79, 102, 109, 125, 7, 127, 111}

        Private m_lDigitType As LEDTypeEnum = LEDTypeEnum.Segments
        Private m_iFontSize As Integer = 100
        Private m_iSpacing As Integer = 10
        Private m_iPaddingHoriz As Integer = 5
        Private m_iPaddingVertical As Integer = 5
        ''' <summary>
        ''' Used by LEDTime only; LEDNumber has no separators.
        ''' </summary>
        Protected m_iPaddingSeparator As Integer = 8
        Protected m_oSeparatorColor As Color = Color.White
        Protected m_ShowSeparators As Boolean = True
#End Region

#Region "CONSTRUCTOR"
        Public Sub New()
            MyBase.New()
            SetStyle(ControlStyles.Selectable Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or _
                     ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            TabStop = True
        End Sub
#End Region

#Region "PUBLIC INTERFACE"
        Public Property DigitType() As LEDTypeEnum
            Get
                Return m_lDigitType
            End Get
            Set(ByVal value As LEDTypeEnum)
                m_lDigitType = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' Kept for the designers only: the digits scale to the control's size.
        ''' </summary>
        Public Property FontSize() As Integer
            Get
                Return m_iFontSize
            End Get
            Set(ByVal value As Integer)
                m_iFontSize = value
            End Set
        End Property

        ''' <summary>
        ''' Pixels between two neighbouring digits.
        ''' </summary>
        Public Property Spacing() As Integer
            Get
                Return m_iSpacing
            End Get
            Set(ByVal value As Integer)
                m_iSpacing = value
                Invalidate()
            End Set
        End Property

        Public Property PaddingHoriz() As Integer
            Get
                Return m_iPaddingHoriz
            End Get
            Set(ByVal value As Integer)
                m_iPaddingHoriz = value
                Invalidate()
            End Set
        End Property

        Public Property PaddingVertical() As Integer
            Get
                Return m_iPaddingVertical
            End Get
            Set(ByVal value As Integer)
                m_iPaddingVertical = value
                Invalidate()
            End Set
        End Property
#End Region

#Region "PRIVATE INTERFACE"
        ''' <summary>
        ''' The cells to draw: a digit, a space (blank digit), ':' (colon) or '.' (decimal point).
        ''' </summary>
        Protected MustOverride Function Cells() As String

        Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        ''' <summary>
        ''' A click gives the display the focus, so its Enter and KeyDown follow.
        ''' </summary>
        Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
            Focus()
            MyBase.OnMouseDown(e)
        End Sub

        ''' <summary>
        ''' The arrows reach KeyDown (the forms' lead jammer keys) instead of moving the focus.
        ''' </summary>
        Protected Overrides Function IsInputKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Left, Keys.Right, Keys.Up, Keys.Down
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Private Shared Function IsSeparator(ByVal Cell As Char) As Boolean
            Return Cell = ":"c OrElse Cell = "."c
        End Function

        ''' <summary>
        ''' A separator takes PaddingSeparator on each side of a dot of a tenth of the digit height. The digits
        ''' share the rest of the width.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaint(e)
            Dim sCells As String = Cells()
            Dim oArea As Rectangle = ClientRectangle
            oArea.Inflate(-m_iPaddingHoriz, -m_iPaddingVertical)

            Dim iDigits As Integer = 0
            Dim iSeparators As Integer = 0
            Dim iGaps As Integer = 0
            For i As Integer = 0 To sCells.Length - 1
                If IsSeparator(sCells(i)) Then
                    iSeparators += 1
                Else
                    iDigits += 1
                    If i > 0 AndAlso Not IsSeparator(sCells(i - 1)) Then iGaps += 1
                End If
            Next
            Dim sDot As Single = oArea.Height / 10.0F
            Dim sSeparatorWidth As Single = 2 * m_iPaddingSeparator + sDot
            If iDigits = 0 OrElse oArea.Height <= 0 Then Exit Sub
            Dim sDigitWidth As Single = (oArea.Width - iGaps * m_iSpacing - iSeparators * sSeparatorWidth) / iDigits
            If sDigitWidth <= 0 Then Exit Sub

            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Using oDigitBrush As New SolidBrush(ForeColor), oSeparatorBrush As New SolidBrush(m_oSeparatorColor), _
                  oFont As New Font(FontFamily.GenericSansSerif, System.Math.Min(oArea.Height, sDigitWidth * 1.6F), FontStyle.Bold, GraphicsUnit.Pixel)
                Dim x As Single = oArea.Left
                For i As Integer = 0 To sCells.Length - 1
                    Dim c As Char = sCells(i)
                    If IsSeparator(c) Then
                        If m_ShowSeparators Then
                            DrawSeparator(g, oSeparatorBrush, c, x + m_iPaddingSeparator, oArea, sDot)
                        End If
                        x += sSeparatorWidth
                    Else
                        If i > 0 AndAlso Not IsSeparator(sCells(i - 1)) Then x += m_iSpacing
                        Dim oCell As New RectangleF(x, oArea.Top, sDigitWidth, oArea.Height)
                        If m_lDigitType = LEDTypeEnum.Segments Then
                            DrawSegmentDigit(g, oDigitBrush, c, oCell)
                        Else
                            DrawPlainDigit(g, oDigitBrush, oFont, c, oCell)
                        End If
                        x += sDigitWidth
                    End If
                Next
            End Using
        End Sub

        ''' <summary>
        ''' A colon is two dots at a third and two thirds of the height; a decimal point is one dot at the bottom.
        ''' </summary>
        Private Sub DrawSeparator(ByVal g As Graphics, ByVal oBrush As Brush, ByVal Separator As Char, ByVal x As Single, _
                                  ByVal oArea As Rectangle, ByVal sDot As Single)
            If Separator = ":"c Then
                g.FillRectangle(oBrush, x, oArea.Top + oArea.Height / 3.0F - sDot / 2, sDot, sDot)
                g.FillRectangle(oBrush, x, oArea.Top + oArea.Height * 2 / 3.0F - sDot / 2, sDot, sDot)
            Else
                g.FillRectangle(oBrush, x, oArea.Bottom - sDot, sDot, sDot)
            End If
        End Sub

        Private Sub DrawPlainDigit(ByVal g As Graphics, ByVal oBrush As Brush, ByVal oFont As Font, ByVal Digit As Char, ByVal oCell As RectangleF)
            Using oFormat As New StringFormat(StringFormatFlags.NoClip)
                oFormat.Alignment = StringAlignment.Center
                oFormat.LineAlignment = StringAlignment.Center
                g.DrawString(Digit, oFont, oBrush, oCell, oFormat)
            End Using
        End Sub

        ''' <summary>
        ''' Each lit segment is a six-cornered polygon between two corners of the digit; anything but 0 to 9 is
        ''' blank.
        ''' </summary>
        Private Sub DrawSegmentDigit(ByVal g As Graphics, ByVal oBrush As Brush, ByVal Digit As Char, ByVal oCell As RectangleF)
            If Digit < "0"c OrElse Digit > "9"c Then Exit Sub
            Dim iMask As Integer = m_iSegmentMasks(AscW(Digit) - AscW("0"c))
            Dim t As Single = System.Math.Min(oCell.Width / 4, oCell.Height / 8)
            Dim xl As Single = oCell.Left + t / 2
            Dim xr As Single = oCell.Right - t / 2
            Dim yt As Single = oCell.Top + t / 2
            Dim ym As Single = oCell.Top + oCell.Height / 2
            Dim yb As Single = oCell.Bottom - t / 2
            Dim oEnds()() As Single = { _
                New Single() {xl, yt, xr, yt}, New Single() {xr, yt, xr, ym}, New Single() {xr, ym, xr, yb}, _
                New Single() {xl, yb, xr, yb}, New Single() {xl, ym, xl, yb}, New Single() {xl, yt, xl, ym}, _
                New Single() {xl, ym, xr, ym}}
            For i As Integer = 0 To 6
                If (iMask And (1 << i)) <> 0 Then
                    DrawSegment(g, oBrush, oEnds(i)(0), oEnds(i)(1), oEnds(i)(2), oEnds(i)(3), t)
                End If
            Next
        End Sub

        ''' <summary>
        ''' A horizontal (y1 = y2) or vertical segment of thickness t, pointed at both ends and kept a little
        ''' short of them so neighbouring segments don't touch.
        ''' </summary>
        Private Sub DrawSegment(ByVal g As Graphics, ByVal oBrush As Brush, ByVal x1 As Single, ByVal y1 As Single, _
                                ByVal x2 As Single, ByVal y2 As Single, ByVal t As Single)
            Dim h As Single = t / 2
            Dim gap As Single = t / 6
            Dim oPoints() As PointF
            If y1 = y2 Then
                oPoints = New PointF() {New PointF(x1 + gap, y1), New PointF(x1 + gap + h, y1 - h), New PointF(x2 - gap - h, y1 - h), _
                                        New PointF(x2 - gap, y1), New PointF(x2 - gap - h, y1 + h), New PointF(x1 + gap + h, y1 + h)}
            Else
                oPoints = New PointF() {New PointF(x1, y1 + gap), New PointF(x1 + h, y1 + gap + h), New PointF(x1 + h, y2 - gap - h), _
                                        New PointF(x1, y2 - gap), New PointF(x1 - h, y2 - gap - h), New PointF(x1 - h, y1 + gap + h)}
            End If
            g.FillPolygon(oBrush, oPoints)
        End Sub
#End Region

    End Class

    ''' <summary>
    ''' A number display: Text right-aligned in as many digits as MaxValue has (999: three).
    ''' </summary>
    Public Class LEDNumber
        Inherits LEDBase

        Private m_lMaxValue As Long = 999

        Public Property MaxValue() As Long
            Get
                Return m_lMaxValue
            End Get
            Set(ByVal value As Long)
                m_lMaxValue = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Function Cells() As String
            Return Text.PadLeft(CStr(m_lMaxValue).Length)
        End Function
    End Class

    ''' <summary>
    ''' A time display: Text is split at ':' and '.', each part right-aligned in as many digits as its entry in
    ''' Parts has ({9, 99}: one and two); a part past the end of Parts keeps its own length.
    ''' </summary>
    Public Class LEDTime
        Inherits LEDBase

        ''' <summary>
        ''' Interpreted: Text is read as parts and separators, as the class summary says.
        ''' </summary>
        Public Enum TextModeEnum
            Interpreted = 0
        End Enum

        Private m_lParts() As Long = {99, 99}
        Private m_lTextMode As TextModeEnum = TextModeEnum.Interpreted

        Public Property Parts() As Long()
            Get
                Return m_lParts
            End Get
            Set(ByVal value As Long())
                m_lParts = value
                Invalidate()
            End Set
        End Property

        Public Property TextMode() As TextModeEnum
            Get
                Return m_lTextMode
            End Get
            Set(ByVal value As TextModeEnum)
                m_lTextMode = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' Pixels on each side of a separator's dot.
        ''' </summary>
        Public Property PaddingSeparator() As Integer
            Get
                Return m_iPaddingSeparator
            End Get
            Set(ByVal value As Integer)
                m_iPaddingSeparator = value
                Invalidate()
            End Set
        End Property

        Public Property SeparatorColor() As Color
            Get
                Return m_oSeparatorColor
            End Get
            Set(ByVal value As Color)
                m_oSeparatorColor = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' False leaves the separators' places blank.
        ''' </summary>
        Public Property ShowSeparators() As Boolean
            Get
                Return m_ShowSeparators
            End Get
            Set(ByVal value As Boolean)
                m_ShowSeparators = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Function Cells() As String
            Dim oCells As New System.Text.StringBuilder
            Dim sPart As String = ""
            Dim iPart As Integer = 0
            For Each c As Char In Text & ":"
                If c = ":"c OrElse c = "."c Then
                    If iPart < m_lParts.Length Then sPart = sPart.PadLeft(CStr(m_lParts(iPart)).Length)
                    oCells.Append(sPart).Append(c)
                    sPart = ""
                    iPart += 1
                Else
                    sPart &= c
                End If
            Next
            ' The ':' added to the text above closes the last part; it is not drawn.
            Return oCells.ToString(0, oCells.Length - 1)
        End Function
    End Class

End Namespace
