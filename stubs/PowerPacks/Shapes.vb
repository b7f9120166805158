' Stand-in for Microsoft Visual Basic Power Packs (not to be had): its shapes, written from their callers.
Namespace Microsoft.VisualBasic.PowerPacks

    ''' <summary>
    ''' How the inside of an OvalShape is painted.
    ''' </summary>
    Public Enum FillStyle
        ''' <summary>Only the border is drawn.</summary>
        Transparent = 0
        ''' <summary>The inside is filled with FillColor.</summary>
        Solid = 1
    End Enum

    ''' <summary>
    ''' A control that draws its Shapes and hands its Click, Enter and PreviewKeyDown on to them.
    ''' </summary>
    Public Class ShapeContainer
        Inherits Control
        ' Its BackColor is Transparent and the designers add it last, so it lies behind its siblings (labels, LEDs) and shows the parent's background where no shape is; a click on it takes the focus.

#Region "Fields"
        Private m_oShapes As ShapeCollection
#End Region

#Region "Constructor"
        Public Sub New()
            MyBase.New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw Or _
                     ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
            BackColor = Color.Transparent
            m_oShapes = New ShapeCollection(Me)
        End Sub
#End Region

#Region "Properties"
        ''' <summary>
        ''' The shapes in front-to-back order: Shapes(0) is drawn last and is the first to take a click.
        ''' </summary>
        Public ReadOnly Property Shapes() As ShapeCollection
            Get
                Return m_oShapes
            End Get
        End Property
#End Region

#Region "Drawing and events"
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            For i As Integer = m_oShapes.Count - 1 To 0 Step -1
                m_oShapes(i).Draw(e.Graphics)
            Next
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Focus()
            MyBase.OnMouseDown(e)
        End Sub

        ''' <summary>
        ''' The click goes to the front-most shape under the mouse, if any.
        ''' </summary>
        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            For Each oShape As Shape In m_oShapes
                If oShape.Contains(e.Location) Then
                    oShape.DoClick(e)
                    Exit For
                End If
            Next
        End Sub

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            For Each oShape As Shape In m_oShapes
                oShape.DoEnter(e)
            Next
        End Sub

        Protected Overrides Sub OnPreviewKeyDown(ByVal e As PreviewKeyDownEventArgs)
            MyBase.OnPreviewKeyDown(e)
            For Each oShape As Shape In m_oShapes
                oShape.DoPreviewKeyDown(e)
            Next
        End Sub
#End Region

    End Class

    ''' <summary>
    ''' The shapes of one ShapeContainer. A shape added here is drawn by that container.
    ''' </summary>
    Public Class ShapeCollection
        Inherits System.Collections.ObjectModel.Collection(Of Shape)

        Private m_oOwner As ShapeContainer

        Friend Sub New(ByVal Owner As ShapeContainer)
            m_oOwner = Owner
        End Sub

        Public Sub AddRange(ByVal Shapes() As Shape)
            For Each oShape As Shape In Shapes
                Add(oShape)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Shape)
            MyBase.InsertItem(index, item)
            item.Parent = m_oOwner
            m_oOwner.Invalidate()
        End Sub
    End Class

    ''' <summary>
    ''' A figure drawn by a ShapeContainer inside the rectangle of Location and Size (container
    ''' coordinates). It is not a control: the container draws it and raises its events.
    ''' </summary>
    Public MustInherit Class Shape
        ' SelectionColor is only kept: a shape is never focused on its own (the container is), so no selection is drawn.

        Public Event Click As EventHandler
        Public Event Enter As EventHandler
        Public Event PreviewKeyDown As PreviewKeyDownEventHandler

#Region "Fields"
        Private m_sName As String = ""
        Private m_oLocation As Point
        Private m_oSize As New Size(75, 23)
        Private m_oSelectionColor As Color = SystemColors.Highlight
        Private m_oBorderColor As Color = SystemColors.WindowText
        Private m_oParent As ShapeContainer
#End Region

#Region "Properties"
        Public Property Name() As String
            Get
                Return m_sName
            End Get
            Set(ByVal value As String)
                m_sName = value
            End Set
        End Property

        Public Property Location() As Point
            Get
                Return m_oLocation
            End Get
            Set(ByVal value As Point)
                m_oLocation = value
                Invalidate()
            End Set
        End Property

        Public Property Size() As Size
            Get
                Return m_oSize
            End Get
            Set(ByVal value As Size)
                m_oSize = value
                Invalidate()
            End Set
        End Property

        Public Property SelectionColor() As Color
            Get
                Return m_oSelectionColor
            End Get
            Set(ByVal value As Color)
                m_oSelectionColor = value
            End Set
        End Property

        Public Property BorderColor() As Color
            Get
                Return m_oBorderColor
            End Get
            Set(ByVal value As Color)
                m_oBorderColor = value
                Invalidate()
            End Set
        End Property

        Friend Property Parent() As ShapeContainer
            Get
                Return m_oParent
            End Get
            Set(ByVal value As ShapeContainer)
                m_oParent = value
            End Set
        End Property

        ''' <summary>
        ''' Location and Size together, for drawing and for scaling a shape with its form.
        ''' </summary>
        Friend Property Bounds() As Rectangle
            Get
                Return New Rectangle(m_oLocation, m_oSize)
            End Get
            Set(ByVal value As Rectangle)
                m_oLocation = value.Location
                m_oSize = value.Size
                Invalidate()
            End Set
        End Property
#End Region

#Region "For the container"
        ''' <summary>
        ''' The shape's outline in container coordinates; its inside is where it takes clicks.
        ''' </summary>
        Protected MustOverride Function Outline() As Drawing2D.GraphicsPath

        Friend MustOverride Sub Draw(ByVal g As Graphics)

        Friend Function Contains(ByVal Point As Point) As Boolean
            Using oPath As Drawing2D.GraphicsPath = Outline()
                Return oPath.IsVisible(Point)
            End Using
        End Function

        ''' <summary>
        ''' Every change that shows makes the container draw again.
        ''' </summary>
        Protected Sub Invalidate()
            If m_oParent IsNot Nothing Then m_oParent.Invalidate()
        End Sub

        Friend Sub DoClick(ByVal e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub

        Friend Sub DoEnter(ByVal e As EventArgs)
            RaiseEvent Enter(Me, e)
        End Sub

        Friend Sub DoPreviewKeyDown(ByVal e As PreviewKeyDownEventArgs)
            RaiseEvent PreviewKeyDown(Me, e)
        End Sub
#End Region

    End Class

    ''' <summary>
    ''' A rectangle outline with rounded corners of CornerRadius (0: square corners).
    ''' </summary>
    Public Class RectangleShape
        Inherits Shape
        ' The border lies inside Location/Size, so a wide border does not reach past them.

#Region "Fields"
        Private m_lBorderWidth As Integer = 1
        Private m_lCornerRadius As Integer
#End Region

#Region "Properties"
        Public Property BorderWidth() As Integer
            Get
                Return m_lBorderWidth
            End Get
            Set(ByVal value As Integer)
                m_lBorderWidth = value
                Invalidate()
            End Set
        End Property

        Public Property CornerRadius() As Integer
            Get
                Return m_lCornerRadius
            End Get
            Set(ByVal value As Integer)
                m_lCornerRadius = value
                Invalidate()
            End Set
        End Property
#End Region

#Region "Drawing"
        Protected Overrides Function Outline() As Drawing2D.GraphicsPath
            Return RoundedRectangle(Bounds, m_lCornerRadius)
        End Function

        Friend Overrides Sub Draw(ByVal g As Graphics)
            ' The pen is centred on the path, so the path runs half a border width inside the bounds.
            Dim oInner As RectangleF = Bounds
            oInner.Inflate(-m_lBorderWidth / 2.0F, -m_lBorderWidth / 2.0F)
            Using oPen As New Pen(BorderColor, m_lBorderWidth), oPath As Drawing2D.GraphicsPath = RoundedRectangle(oInner, m_lCornerRadius)
                g.DrawPath(oPen, oPath)
            End Using
        End Sub

        Private Shared Function RoundedRectangle(ByVal Area As RectangleF, ByVal Radius As Integer) As Drawing2D.GraphicsPath
            Dim oPath As New Drawing2D.GraphicsPath
            Dim sDiameter As Single = Math.Min(2 * Radius, Math.Min(Area.Width, Area.Height))
            If sDiameter <= 0 Then
                oPath.AddRectangle(Area)
            Else
                oPath.AddArc(Area.Left, Area.Top, sDiameter, sDiameter, 180, 90)
                oPath.AddArc(Area.Right - sDiameter, Area.Top, sDiameter, sDiameter, 270, 90)
                oPath.AddArc(Area.Right - sDiameter, Area.Bottom - sDiameter, sDiameter, sDiameter, 0, 90)
                oPath.AddArc(Area.Left, Area.Bottom - sDiameter, sDiameter, sDiameter, 90, 90)
                oPath.CloseFigure()
            End If
            Return oPath
        End Function
#End Region

    End Class

    ''' <summary>
    ''' An ellipse filling Location/Size: filled with FillColor when FillStyle is Solid, outlined in BorderColor.
    ''' </summary>
    Public Class OvalShape
        Inherits Shape

#Region "Fields"
        Private m_oFillColor As Color = Color.Transparent
        Private m_eFillStyle As FillStyle = PowerPacks.FillStyle.Transparent
#End Region

#Region "Properties"
        Public Property FillColor() As Color
            Get
                Return m_oFillColor
            End Get
            Set(ByVal value As Color)
                m_oFillColor = value
                Invalidate()
            End Set
        End Property

        Public Property FillStyle() As FillStyle
            Get
                Return m_eFillStyle
            End Get
            Set(ByVal value As FillStyle)
                m_eFillStyle = value
                Invalidate()
            End Set
        End Property
#End Region

#Region "Drawing"
        Protected Overrides Function Outline() As Drawing2D.GraphicsPath
            Dim oPath As New Drawing2D.GraphicsPath
            oPath.AddEllipse(Bounds)
            Return oPath
        End Function

        Friend Overrides Sub Draw(ByVal g As Graphics)
            ' One pixel less wide and high, so the one-pixel border stays inside the bounds.
            Dim oArea As New Rectangle(Location, Size - New Size(1, 1))
            If m_eFillStyle = PowerPacks.FillStyle.Solid Then
                Using oBrush As New SolidBrush(m_oFillColor)
                    g.FillEllipse(oBrush, oArea)
                End Using
            End If
            Using oPen As New Pen(BorderColor)
                g.DrawEllipse(oPen, oArea)
            End Using
        End Sub
#End Region

    End Class

End Namespace
