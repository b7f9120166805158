Namespace GALRARIX.Options
    ''' <summary>
    ''' A bold label over a list of the digit types, with a sample digit DigitSize high beside the
    ''' list, drawn in the chosen type.
    ''' </summary>
    ' DigitSize is read as the sample digit's height; the sample is two thirds as wide.
    <System.ComponentModel.Designer(GetType(Roller_Derby_Scoreboard_Pro.NonResizeableDesigner))> _
    Public Class DigitTypeSelect
        Inherits System.Windows.Forms.UserControl
        Implements GALRARIX.CommonInterfaces.ISkipChildControls

#Region "PROPERTIES AND FIELDS"
        Public Event DigitTypeChanged(ByRef sender As DigitTypeSelect, ByVal NewSetting As MD.LED.LEDTypeEnum)

        Private WithEvents lblName As New Label
        ''' <summary>
        ''' Segments is listed first, at index 0, and Plain second, as the enum numbers them.
        ''' </summary>
        Private WithEvents cboSetting As New ComboBox
        Private WithEvents lednSample As New MD.LED.LEDNumber
        Private m_lDigitTypeSetting As MD.LED.LEDTypeEnum = MD.LED.LEDTypeEnum.Segments
        Private m_sDigitTypeLabel As String = "Digit type:"
        Private m_ChangingSize As Boolean
        Private m_SkipEvent As Boolean
        Private m_lBoxWidth As Long = 100
        Private m_lDigitSize As Long = 45
        Private m_oControlSize As Size = Me.Size
#End Region

#Region "CONSTRUCTOR AND INITIALIZER"
        Public Sub New()
            MyBase.New()
            lblName.AutoSize = True
            lblName.Font = New Font(Font, FontStyle.Bold)
            lblName.Text = m_sDigitTypeLabel
            cboSetting.DropDownStyle = ComboBoxStyle.DropDownList
            cboSetting.Items.AddRange(New Object() {"Segments", "Plain"})
            lednSample.MaxValue = 9
            lednSample.Text = "8"
            lednSample.ForeColor = Color.Red
            lednSample.BackColor = Color.Black
            lednSample.TabStop = False
            Controls.AddRange(New Control() {lblName, cboSetting, lednSample})

            ' Setting SelectedIndex fires SelectedIndexChanged. The flag keeps that from raising
            ' DigitTypeChanged during construction.
            m_SkipEvent = True
            UpdateSelected()
            m_SkipEvent = False
            UpdateSize()
        End Sub

        Private Sub DigitTypeSelect_FontChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FontChanged
            lblName.Font = New Font(Font, FontStyle.Bold)
            cboSetting.Font = Font
            UpdateSize()
        End Sub

        Private Sub DigitTypeSelect_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
            If m_ChangingSize = False Then
                UpdateControlSize()
            End If
        End Sub

        ''' <summary>
        ''' Runs for user picks and for UpdateSelected. m_SkipEvent decides whether the event is
        ''' raised.
        ''' </summary>
        Private Sub cboSetting_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSetting.SelectedIndexChanged
            If cboSetting.SelectedIndex >= 0 Then
                m_lDigitTypeSetting = cboSetting.SelectedIndex
            End If
            lednSample.DigitType = m_lDigitTypeSetting
            DoDigitTypeChanged()
        End Sub
#End Region

#Region "PUBLIC INTERFACE"
        ''' <summary>
        ''' Every set raises DigitTypeChanged once, also when the type is the same.
        ''' </summary>
        Public Property DigitTypeSetting() As MD.LED.LEDTypeEnum
            Get
                Return m_lDigitTypeSetting
            End Get
            Set(ByVal value As MD.LED.LEDTypeEnum)
                m_lDigitTypeSetting = value
                m_SkipEvent = True
                UpdateSelected()
                m_SkipEvent = False
                DoDigitTypeChanged()
            End Set
        End Property

        Public Property DigitTypeLabel() As String
            Get
                Return m_sDigitTypeLabel
            End Get
            Set(ByVal value As String)
                m_sDigitTypeLabel = value
                lblName.Text = m_sDigitTypeLabel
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

        Public Property DigitSize() As Long
            Get
                Return m_lDigitSize
            End Get
            Set(ByVal value As Long)
                m_lDigitSize = value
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

        Private Sub DoDigitTypeChanged()
            If m_SkipEvent = True Then
                Exit Sub
            End If
            RaiseEvent DigitTypeChanged(Me, m_lDigitTypeSetting)
        End Sub

        Private Sub UpdateSelected()
            cboSetting.SelectedIndex = m_lDigitTypeSetting
        End Sub

        ''' <summary>
        ''' The label on top, the list BoxWidth wide under it, and the sample at the right of both.
        ''' </summary>
        Private Sub UpdateSize()
            lblName.Location = New Point(0, 0)
            cboSetting.SetBounds(0, lblName.Bottom + 3, m_lBoxWidth, cboSetting.Height)
            lednSample.SetBounds(Math.Max(lblName.Right, cboSetting.Right) + 6, 0, m_lDigitSize * 2 \ 3, m_lDigitSize)
            m_oControlSize = New Size(lednSample.Right, Math.Max(cboSetting.Bottom, lednSample.Bottom))
            UpdateControlSize()
        End Sub
#End Region

        Protected Overrides Sub ScaleControl(ByVal factor As System.Drawing.SizeF, ByVal specified As System.Windows.Forms.BoundsSpecified)
            ' Mono scales a nested container twice, once for its location and once for its size: its parts scale once.
            If (specified And BoundsSpecified.Size) <> 0 Then
                lblName.Scale(factor)
                cboSetting.Scale(factor)
                m_lBoxWidth = m_lBoxWidth * factor.Width
                m_lDigitSize = m_lDigitSize * factor.Height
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
