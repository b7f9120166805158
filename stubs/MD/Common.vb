' Stand-in for the maker's MD library (not to be had): MD.Common, the forms' helpers, written from their callers.
Namespace MD.Common

    ''' <summary>
    ''' A frame of BackColor, Thickness x ThicknessProportion pixels wide (at least one), around the selected
    ''' element. The Boolean of SelectedElement says what Nothing means: True drops the element, False (the
    ''' default) draws the frame again around the current one.
    ''' </summary>
    Public Class Highlight
        Inherits Control

#Region "PROPERTIES AND FIELDS"
        Private m_oElement As Control
        Private m_lThickness As Long
        Private m_sThicknessProportion As Single = 1
        Private m_HideHighlight As Boolean
        ''' <summary>
        ''' The left, right and bottom edges of the frame, beside this control, which is the top edge. Mono
        ''' does not cut a control's window to its Region, so the frame is four strips, not one control with
        ''' a hole.
        ''' </summary>
        Private m_oEdges() As HighlightEdge
#End Region

#Region "CONSTRUCTOR"
        ''' <summary>
        ''' Hidden until an element is selected.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            SetStyle(ControlStyles.Selectable, False)
            TabStop = False
            Visible = False
        End Sub
#End Region

#Region "PUBLIC INTERFACE"
        Public Property Thickness() As Long
            Get
                Return m_lThickness
            End Get
            Set(ByVal value As Long)
                m_lThickness = value
            End Set
        End Property

        Public Property ThicknessProportion() As Single
            Get
                Return m_sThicknessProportion
            End Get
            Set(ByVal value As Single)
                m_sThicknessProportion = value
            End Set
        End Property

        ''' <summary>
        ''' True keeps the frame hidden; the element is still followed, and shows once this is False again.
        ''' </summary>
        Public Property HideHighlight() As Boolean
            Get
                Return m_HideHighlight
            End Get
            Set(ByVal value As Boolean)
                m_HideHighlight = value
            End Set
        End Property

        Public Sub SelectedElement(ByVal Element As Control, Optional ByVal NothingDrops As Boolean = False)
            If Element IsNot Nothing OrElse NothingDrops Then
                m_oElement = Element
            End If
            UpdateFrame()
        End Sub

        Public Sub SelectNothing()
            SelectedElement(Nothing, True)
        End Sub
#End Region

#Region "PRIVATE INTERFACE"
        ''' <summary>
        ''' The element may sit inside panels: its place is summed up to the control that holds the highlight.
        ''' The four edges are laid around the element's bounds, outside them.
        ''' </summary>
        Private Sub UpdateFrame()
            Dim Show As Boolean = m_oElement IsNot Nothing AndAlso Not m_HideHighlight
            If Show AndAlso m_oEdges Is Nothing Then
                m_oEdges = New HighlightEdge() {New HighlightEdge, New HighlightEdge, New HighlightEdge}
                Parent.Controls.AddRange(m_oEdges)
            End If
            Visible = Show
            If m_oEdges IsNot Nothing Then
                For Each oEdge As HighlightEdge In m_oEdges
                    oEdge.Visible = Show
                Next
            End If
            If Not Show Then Exit Sub

            Dim t As Integer = System.Math.Max(1, CInt(m_lThickness * m_sThicknessProportion))
            Dim oPlace As Point = Point.Empty
            Dim c As Control = m_oElement
            Do While c IsNot Nothing AndAlso c IsNot Parent
                oPlace.Offset(c.Left, c.Top)
                c = c.Parent
            Loop
            Dim r As New Rectangle(oPlace.X - t, oPlace.Y - t, m_oElement.Width + 2 * t, m_oElement.Height + 2 * t)
            Bounds = New Rectangle(r.Left, r.Top, r.Width, t)
            m_oEdges(0).Bounds = New Rectangle(r.Left, r.Top, t, r.Height)
            m_oEdges(1).Bounds = New Rectangle(r.Right - t, r.Top, t, r.Height)
            m_oEdges(2).Bounds = New Rectangle(r.Left, r.Bottom - t, r.Width, t)
            BringToFront()
            For Each oEdge As HighlightEdge In m_oEdges
                oEdge.BackColor = BackColor
                oEdge.BringToFront()
            Next
        End Sub
#End Region

    End Class

    ''' <summary>
    ''' One strip of a Highlight's frame: a plain area of its BackColor that takes no focus.
    ''' </summary>
    Friend Class HighlightEdge
        Inherits Control

        Public Sub New()
            MyBase.New()
            SetStyle(ControlStyles.Selectable, False)
            TabStop = False
        End Sub
    End Class

    ''' <summary>
    ''' A panel holding PanelStackPanels of which only CurrentPanel shows, filling the stack.
    ''' </summary>
    Public Class PanelStack
        Inherits Panel

        Private m_oPanels() As PanelStackPanel = {}
        Private m_oCurrentPanel As PanelStackPanel

        Public Property Panels() As PanelStackPanel()
            Get
                Return m_oPanels
            End Get
            Set(ByVal value As PanelStackPanel())
                m_oPanels = value
                ShowCurrentPanel()
            End Set
        End Property

        Public Property CurrentPanel() As PanelStackPanel
            Get
                Return m_oCurrentPanel
            End Get
            Set(ByVal value As PanelStackPanel)
                m_oCurrentPanel = value
                ShowCurrentPanel()
            End Set
        End Property

        ''' <summary>
        ''' The designers set CurrentPanel before Panels, so both setters come here.
        ''' </summary>
        Private Sub ShowCurrentPanel()
            m_oCurrentPanel.Dock = DockStyle.Fill
            For Each oPanel As PanelStackPanel In m_oPanels
                oPanel.Visible = oPanel Is m_oCurrentPanel
            Next
        End Sub
    End Class

    ''' <summary>
    ''' One page of a PanelStack.
    ''' </summary>
    Public Class PanelStackPanel
        Inherits Panel
    End Class

    ''' <summary>
    ''' Plays the WAV file at SoundLocation. A missing or unreadable file, or a machine without a sound device,
    ''' plays nothing rather than stopping the program.
    ''' </summary>
    Public Class PlaySound
        Private m_oPlayer As New System.Media.SoundPlayer
        Private m_IsLooping As Boolean

        Public Property SoundLocation() As String
            Get
                Return m_oPlayer.SoundLocation
            End Get
            Set(ByVal value As String)
                m_oPlayer.SoundLocation = value
            End Set
        End Property

        ''' <summary>
        ''' True from PlayLooping until StopPlaying or PlayOnce, whether or not a sound could be played (Mono
        ''' loads the file in the background and reports no error).
        ''' </summary>
        Public ReadOnly Property IsLooping() As Boolean
            Get
                Return m_IsLooping
            End Get
        End Property

        Public Sub PlayOnce()
            Play(False)
        End Sub

        Public Sub PlayLooping()
            Play(True)
        End Sub

        Public Sub StopPlaying()
            m_oPlayer.Stop()
            m_IsLooping = False
        End Sub

        Private Sub Play(ByVal Looping As Boolean)
            m_IsLooping = Looping
            Try
                m_oPlayer.Load()
                If Looping Then
                    m_oPlayer.PlayLooping()
                Else
                    m_oPlayer.Play()
                End If
            Catch ex As Exception
                Debug.WriteLine("PlaySound: " & ex.Message)
            End Try
        End Sub
    End Class

    ''' <summary>
    ''' Cover suspends the form's layout while its controls are moved; Uncover resumes it and lays the form
    ''' out once.
    ''' </summary>
    Public Class RedrawCover
        Private m_oForm As Form

        Public Sub New(ByVal TheForm As Form)
            m_oForm = TheForm
        End Sub

        Public Sub Cover()
            m_oForm.SuspendLayout()
        End Sub

        Public Sub Uncover()
            m_oForm.ResumeLayout(True)
        End Sub
    End Class

    ''' <summary>
    ''' Scales a form's controls with its client size, from the bounds and font sizes RecordProps noted. The
    ''' optional sizes of New and StretchProps are Nothing from every caller: the form's client size at that
    ''' moment is used.
    ''' </summary>
    Public Class Stretch

#Region "PROPERTIES AND FIELDS"
        Private Class ControlProps
            Public Control As Control
            Public Bounds As Rectangle
            Public FontSize As Single
        End Class

        Private Class ShapeProps
            Public Shape As Microsoft.VisualBasic.PowerPacks.Shape
            Public Bounds As Rectangle
        End Class

        Private m_oForm As Form
        Private m_oBaseSize As Size
        ''' <summary>
        ''' The client size last scaled to: ISkipChildControls controls are scaled by the step from it.
        ''' </summary>
        Private m_oLastSize As Size
        ''' <summary>
        ''' Parents come before their children, so a font set on a parent is passed on before the child is
        ''' looked at.
        ''' </summary>
        Private m_oControls As New List(Of ControlProps)
        Private m_oShapes As New List(Of ShapeProps)
#End Region

#Region "PUBLIC INTERFACE"
        Public Sub New(ByVal TheForm As Form, Optional ByVal BaseSize As Size = Nothing)
            m_oForm = TheForm
        End Sub

        Public Sub RecordProps()
            m_oBaseSize = m_oForm.ClientSize
            m_oLastSize = m_oBaseSize
            m_oControls.Clear()
            m_oShapes.Clear()
            RecordChildren(m_oForm)
        End Sub

        ''' <summary>
        ''' A control that implements ISkipChildControls gets the step's factor through its own Scale (it scales
        ''' its children itself) and its noted location; every other control gets its noted bounds scaled.
        ''' </summary>
        Public Sub StretchProps(Optional ByVal ToSize As Size = Nothing)
            Dim oSize As Size = m_oForm.ClientSize
            ' A minimised window has no client area to scale to.
            If oSize.Width = 0 OrElse oSize.Height = 0 Then Exit Sub
            Dim sX As Single = oSize.Width / m_oBaseSize.Width
            Dim sY As Single = oSize.Height / m_oBaseSize.Height
            Dim sFont As Single = System.Math.Min(sX, sY)
            Dim oStep As New SizeF(oSize.Width / m_oLastSize.Width, oSize.Height / m_oLastSize.Height)

            For Each p As ControlProps In m_oControls
                Dim c As Control = p.Control
                Dim sFontSize As Single = p.FontSize * sFont
                If c.Font.Size <> sFontSize Then
                    c.Font = New Font(c.Font.FontFamily, sFontSize, c.Font.Style, c.Font.Unit)
                End If
                Dim oBounds As Rectangle = ScaleRectangle(p.Bounds, sX, sY)
                If TypeOf c Is GALRARIX.CommonInterfaces.ISkipChildControls Then
                    c.Scale(oStep)
                    c.Location = oBounds.Location
                Else
                    c.Bounds = oBounds
                End If
            Next
            For Each p As ShapeProps In m_oShapes
                p.Shape.Bounds = ScaleRectangle(p.Bounds, sX, sY)
            Next
            m_oLastSize = oSize
        End Sub
#End Region

#Region "PRIVATE INTERFACE"
        ''' <summary>
        ''' The highlight and its edges are left out: they place themselves around their element.
        ''' </summary>
        Private Sub RecordChildren(ByVal Parent As Control)
            For Each c As Control In Parent.Controls
                If TypeOf c Is Highlight OrElse TypeOf c Is HighlightEdge Then Continue For
                m_oControls.Add(New ControlProps With {.Control = c, .Bounds = c.Bounds, .FontSize = c.Font.Size})
                If TypeOf c Is Microsoft.VisualBasic.PowerPacks.ShapeContainer Then
                    For Each s As Microsoft.VisualBasic.PowerPacks.Shape In CType(c, Microsoft.VisualBasic.PowerPacks.ShapeContainer).Shapes
                        m_oShapes.Add(New ShapeProps With {.Shape = s, .Bounds = s.Bounds})
                    Next
                End If
                If Not TypeOf c Is GALRARIX.CommonInterfaces.ISkipChildControls Then
                    RecordChildren(c)
                End If
            Next
        End Sub

        Friend Shared Function ScaleRectangle(ByVal r As Rectangle, ByVal sX As Single, ByVal sY As Single) As Rectangle
            Return New Rectangle(CInt(r.X * sX), CInt(r.Y * sY), CInt(r.Width * sX), CInt(r.Height * sY))
        End Function
#End Region

    End Class

    ''' <summary>
    ''' Saves and loads a window's normal bounds, maximised and full-screen state with SaveSetting/GetSetting
    ''' under AppName, WindowName. Full screen is the window without border, maximised.
    ''' </summary>
    Public Class WindowState

#Region "PROPERTIES AND FIELDS"
        Private m_sAppName As String
        Private m_sWindowName As String
        Private m_oForm As Form
        Private m_FullScreen As Boolean
        ''' <summary>
        ''' The border and state the window had before it went full screen, given back when it leaves.
        ''' </summary>
        Private m_oOldBorderStyle As FormBorderStyle
        Private m_oOldWindowState As FormWindowState
#End Region

#Region "PUBLIC INTERFACE"
        Public Sub New(ByVal AppName As String, ByVal WindowName As String, ByVal TheForm As Form)
            m_sAppName = AppName
            m_sWindowName = WindowName
            m_oForm = TheForm
        End Sub

        ''' <summary>
        ''' Maximised or full screen, the bounds saved are the normal ones the window comes back to.
        ''' </summary>
        Public Sub Save()
            Dim oBounds As Rectangle = m_oForm.Bounds
            If m_oForm.WindowState <> FormWindowState.Normal Then oBounds = m_oForm.RestoreBounds
            Dim oState As FormWindowState = If(m_FullScreen, m_oOldWindowState, m_oForm.WindowState)
            SaveSetting(m_sAppName, m_sWindowName, "Left", CStr(oBounds.Left))
            SaveSetting(m_sAppName, m_sWindowName, "Top", CStr(oBounds.Top))
            SaveSetting(m_sAppName, m_sWindowName, "Width", CStr(oBounds.Width))
            SaveSetting(m_sAppName, m_sWindowName, "Height", CStr(oBounds.Height))
            SaveSetting(m_sAppName, m_sWindowName, "Maximized", CStr(oState = FormWindowState.Maximized))
            SaveSetting(m_sAppName, m_sWindowName, "FullScreen", CStr(m_FullScreen))
        End Sub

        ''' <summary>
        ''' False when nothing was saved for this window; the window is then left as it is.
        ''' </summary>
        Public Function Load() As Boolean
            Dim sWidth As String = GetSetting(m_sAppName, m_sWindowName, "Width", "")
            If sWidth = "" Then Return False
            m_oForm.Bounds = New Rectangle(CInt(GetSetting(m_sAppName, m_sWindowName, "Left", "0")), _
                                           CInt(GetSetting(m_sAppName, m_sWindowName, "Top", "0")), CInt(sWidth), _
                                           CInt(GetSetting(m_sAppName, m_sWindowName, "Height", sWidth)))
            If CBool(GetSetting(m_sAppName, m_sWindowName, "Maximized", "False")) Then
                m_oForm.WindowState = FormWindowState.Maximized
            End If
            If CBool(GetSetting(m_sAppName, m_sWindowName, "FullScreen", "False")) <> m_FullScreen Then
                FlipFullScreen()
            End If
            Return True
        End Function

        Public Sub FlipFullScreen()
            If m_FullScreen Then
                m_oForm.FormBorderStyle = m_oOldBorderStyle
                m_oForm.WindowState = m_oOldWindowState
            Else
                m_oOldBorderStyle = m_oForm.FormBorderStyle
                m_oOldWindowState = m_oForm.WindowState
                m_oForm.FormBorderStyle = FormBorderStyle.None
                ' Maximised again once the border is gone, the window covers the whole screen.
                m_oForm.WindowState = FormWindowState.Normal
                m_oForm.WindowState = FormWindowState.Maximized
            End If
            m_FullScreen = Not m_FullScreen
        End Sub
#End Region

    End Class

    ''' <summary>
    ''' Walkers over a form's controls. They leave the children of an ISkipChildControls control to it.
    ''' </summary>
    Public Class CommonFunctions

        ''' <summary>
        ''' Sets PropertyName to Value on every control under Root that is of ControlType (or derives from it).
        ''' </summary>
        Public Shared Sub SetProperty(ByVal Root As Control, ByVal ControlType As Type, ByVal PropertyName As String, ByVal Value As Object)
            For Each c As Control In Root.Controls
                If ControlType.IsInstanceOfType(c) Then
                    CallByName(c, PropertyName, CallType.Let, Value)
                End If
                If Not TypeOf c Is GALRARIX.CommonInterfaces.ISkipChildControls Then
                    SetProperty(c, ControlType, PropertyName, Value)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Sets DigitType on every LEDNumber and LEDTime under Root.
        ''' </summary>
        Public Shared Sub SetDigitType(ByVal Root As Control, ByVal DigitType As MD.LED.LEDTypeEnum)
            SetProperty(Root, GetType(MD.LED.LEDBase), "DigitType", DigitType)
        End Sub

        ''' <summary>
        ''' Scales each shape's location and size by Factor when Specified scales the size (shapes are no controls,
        ''' so WinForms' own scaling passes them by; a shape lies inside the scaled area, so its location scales
        ''' with the size even where a top-level form's own location is left, as Mono passes Size alone).
        ''' </summary>
        Public Shared Sub ScaleShapes(ByVal Container As Microsoft.VisualBasic.PowerPacks.ShapeContainer, ByVal Factor As SizeF, ByVal Specified As BoundsSpecified)
            If (Specified And BoundsSpecified.Size) = 0 Then Exit Sub
            For Each s As Microsoft.VisualBasic.PowerPacks.Shape In Container.Shapes
                s.Bounds = Stretch.ScaleRectangle(s.Bounds, Factor.Width, Factor.Height)
            Next
        End Sub

    End Class

End Namespace
