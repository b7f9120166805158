Namespace GALRARIX.Options
    ''' <summary>
    ''' A bold label over a preview of a picture file, with Change (a file dialog) and Clear
    ''' buttons beside the preview. Picture is the file's path, "" for none.
    ''' </summary>
    <System.ComponentModel.Designer(GetType(Roller_Derby_Scoreboard_Pro.NonResizeableDesigner))> _
    Public Class PictureSelect
        Inherits System.Windows.Forms.UserControl
        Implements GALRARIX.CommonInterfaces.ISkipChildControls

#Region "PROPERTIES AND FIELDS"
        ''' <summary>
        ''' Raised by each set of Picture: Clear, a Change whose dialog returns OK, or code.
        ''' NewPicture is the stored path, and it is "" after Clear.
        ''' </summary>
        Public Event PictureChanged(ByRef sender As PictureSelect, ByVal NewPicture As String)

        Private WithEvents lblName As New Label
        Private WithEvents picPicture As New PictureBox
        Private WithEvents cmdChange As New Button
        Private WithEvents cmdClear As New Button
        Private m_sPicture As String = ""
        Private m_sPictureLabel As String = "Picture:"
        ''' <summary>
        ''' Size of the preview box. UpdateSize lays the buttons out from it, and ScaleControl
        ''' multiplies it by the scale factor.
        ''' </summary>
        Private m_oPictureSize As Size = New Size(120, 120)
        Private m_sChangeButtonText As String = "Change"
        Private m_sClearButtonText As String = "Clear"
        ''' <summary>
        ''' True only while UpdateControlSize assigns Me.Size. The SizeChanged that this assignment
        ''' raises therefore does not start the same resize again.
        ''' </summary>
        Private m_ChangingSize As Boolean
        ''' <summary>
        ''' Starts as the UserControl's default size. UpdateSize in the constructor replaces it
        ''' before it is used.
        ''' </summary>
        Private m_oControlSize As Size = Me.Size
#End Region

#Region "CONSTRUCTOR AND INITIALIZER"
        Public Sub New()
            MyBase.New()
            lblName.AutoSize = True
            ' Built from the control's own Font so the label follows the font the control
            ' inherits. FontChanged rebuilds it the same way.
            lblName.Font = New Font(Font, FontStyle.Bold)
            lblName.Text = m_sPictureLabel
            picPicture.BorderStyle = BorderStyle.FixedSingle
            picPicture.SizeMode = PictureBoxSizeMode.Zoom
            cmdChange.Text = m_sChangeButtonText
            cmdClear.Text = m_sClearButtonText
            For Each Button As Button In New Button() {cmdChange, cmdClear}
                ' Both buttons are 57 wide. Their height stays the Button default, and that height
                ' decides how far down Clear sits.
                Button.Width = 57
                Button.UseVisualStyleBackColor = True
            Next
            Controls.AddRange(New Control() {lblName, picPicture, cmdChange, cmdClear})
            ' Lays the parts out and fixes the control's size once every child is in Controls.
            UpdateSize()
        End Sub

        Private Sub PictureSelect_FontChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FontChanged
            lblName.Font = New Font(Font, FontStyle.Bold)
            cmdChange.Font = Font
            cmdClear.Font = Font
            ' A new font changes the label's height and width, so positions and the control's size
            ' are worked out again.
            UpdateSize()
        End Sub

        ''' <summary>
        ''' A size given from outside is put back to the one UpdateSize computed, so the control
        ''' keeps its computed size.
        ''' </summary>
        Private Sub PictureSelect_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
            If m_ChangingSize = False Then
                UpdateControlSize()
            End If
        End Sub

        Private Sub cmdChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange.Click
            Using dlgOpen As New OpenFileDialog
                ' There are two filter entries. The first, Pictures, is the one selected when the
                ' dialog opens.
                dlgOpen.Filter = "Pictures|*.bmp;*.gif;*.jpg;*.jpeg;*.png|All files|*.*"
                ' On Cancel nothing is set, so Picture keeps its path and no event is raised.
                If dlgOpen.ShowDialog(Me) = DialogResult.OK Then
                    Picture = dlgOpen.FileName
                End If
            End Using
        End Sub

        Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
            ' Goes through the Picture setter, so the preview empties and PictureChanged is raised
            ' with "".
            Picture = ""
        End Sub
#End Region

#Region "PUBLIC INTERFACE"
        ''' <summary>
        ''' Every set raises PictureChanged once, also when the path is the same.
        ''' </summary>
        Public Property Picture() As String
            Get
                Return m_sPicture
            End Get
            Set(ByVal value As String)
                m_sPicture = value
                ' The PictureBox loads the preview from this path itself. Only the path is stored
                ' here.
                picPicture.ImageLocation = m_sPicture
                RaiseEvent PictureChanged(Me, m_sPicture)
            End Set
        End Property

        Public Property PictureLabel() As String
            Get
                Return m_sPictureLabel
            End Get
            Set(ByVal value As String)
                m_sPictureLabel = value
                lblName.Text = m_sPictureLabel
                ' A longer or shorter label changes the width the control needs, so the layout is
                ' redone.
                UpdateSize()
            End Set
        End Property

        Public Property PictureSize() As Size
            Get
                Return m_oPictureSize
            End Get
            Set(ByVal value As Size)
                m_oPictureSize = value
                ' The preview's size sets where the buttons go and how big the control is.
                UpdateSize()
            End Set
        End Property

        Public Property ChangeButtonText() As String
            Get
                Return m_sChangeButtonText
            End Get
            Set(ByVal value As String)
                m_sChangeButtonText = value
                ' Only the text changes. The button stays 57 wide and no relayout runs.
                cmdChange.Text = m_sChangeButtonText
            End Set
        End Property

        Public Property ClearButtonText() As String
            Get
                Return m_sClearButtonText
            End Get
            Set(ByVal value As String)
                m_sClearButtonText = value
                cmdClear.Text = m_sClearButtonText
            End Set
        End Property
#End Region

#Region "PRIVATE INTERFACE"
        ''' <summary>
        ''' Sets the size while m_ChangingSize is raised, so the resulting SizeChanged is ignored
        ''' instead of calling back here.
        ''' </summary>
        Private Sub UpdateControlSize()
            m_ChangingSize = True
            Me.Size = m_oControlSize
            m_ChangingSize = False
        End Sub

        ''' <summary>
        ''' The label on top, the preview PictureSize big under it, and the two buttons stacked at
        ''' the preview's right.
        ''' </summary>
        Private Sub UpdateSize()
            lblName.Location = New Point(0, 0)
            ' Leaves three pixels between the label and the preview.
            picPicture.SetBounds(0, lblName.Bottom + 3, m_oPictureSize.Width, m_oPictureSize.Height)
            cmdChange.Location = New Point(picPicture.Right + 6, picPicture.Top)
            cmdClear.Location = New Point(cmdChange.Left, cmdChange.Bottom + 6)
            ' Example with a label 13 high that is narrower than the buttons' right edge. The
            ' preview is at (0,16), 120 by 120, ending at 136. Change is at (126,16) and ends at
            ' 183. Clear is at (126,45) and ends at 68. The size is (max(label right, 183),
            ' max(136, 68)) = (183,136).
            m_oControlSize = New Size(Math.Max(lblName.Right, cmdChange.Right), Math.Max(picPicture.Bottom, cmdClear.Bottom))
            UpdateControlSize()
        End Sub
#End Region

        Protected Overrides Sub ScaleControl(ByVal factor As System.Drawing.SizeF, ByVal specified As System.Windows.Forms.BoundsSpecified)
            ' Mono scales a nested container twice, once for its location and once for its size: its parts scale once.
            If (specified And BoundsSpecified.Size) <> 0 Then
                For Each Child As Control In Controls
                    Child.Scale(factor)
                Next
                ' UpdateSize sets the preview from this field, so the field must be scaled by
                ' hand. With factor 1.25, 120 by 120 becomes 150 by 150, converted back to whole
                ' pixels.
                m_oPictureSize = New Size(m_oPictureSize.Width * factor.Width, m_oPictureSize.Height * factor.Height)
            End If
            ' Only the location bits go to the base class. UpdateSize sets the size from the
            ' scaled parts right after.
            MyBase.ScaleControl(factor, specified And BoundsSpecified.Location)
            ' Recomputes positions and size from the scaled children and the scaled preview size.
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
