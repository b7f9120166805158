Namespace GALRARIX.Options
    ''' <summary>
    ''' A bold label over the name of a sound file, with Change (a file dialog), Clear and Default
    ''' buttons beside it. Sound is the file's path, "" for none; Default is left to the caller.
    ''' </summary>
    <System.ComponentModel.Designer(GetType(Roller_Derby_Scoreboard_Pro.NonResizeableDesigner))> _
    Public Class SoundSelect
        Inherits System.Windows.Forms.UserControl
        Implements GALRARIX.CommonInterfaces.ISkipChildControls

#Region "PROPERTIES AND FIELDS"
        ''' <summary>
        ''' Raised by each set of Sound: Change with OK, Clear, or code. NewSound is the full path,
        ''' not the name shown in the box.
        ''' </summary>
        Public Event SoundChanged(ByRef sender As SoundSelect, ByVal NewSound As String)
        ''' <summary>
        ''' Raised by the Default button only. No property changes with it.
        ''' </summary>
        Public Event DefaultClicked(ByRef sender As SoundSelect)

        Private WithEvents lblName As New Label
        Private WithEvents lblFile As New Label
        Private WithEvents cmdChange As New Button
        Private WithEvents cmdClear As New Button
        Private WithEvents cmdDefault As New Button
        Private m_sSound As String = ""
        Private m_sSoundLabel As String = "Sound:"
        ''' <summary>
        ''' Width of the file-name box in pixels. ScaleControl scales it and converts it back to a
        ''' whole number.
        ''' </summary>
        Private m_lFileNameWidth As Long = 100
        Private m_sChangeButtonText As String = "Change"
        Private m_sClearButtonText As String = "Clear"
        Private m_sDefaultButtonText As String = "Default"
        ''' <summary>
        ''' Set only while UpdateControlSize assigns Me.Size. The SizeChanged this causes is then
        ''' not handled as an outside resize.
        ''' </summary>
        Private m_ChangingSize As Boolean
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
            lblName.Text = m_sSoundLabel
            ' Sunken border, text left and vertically centred. The box is not AutoSize, so
            ' UpdateSize gives it its width and the buttons' height.
            lblFile.BorderStyle = BorderStyle.Fixed3D
            lblFile.TextAlign = ContentAlignment.MiddleLeft
            cmdChange.Text = m_sChangeButtonText
            cmdClear.Text = m_sClearButtonText
            cmdDefault.Text = m_sDefaultButtonText
            For Each Button As Button In New Button() {cmdChange, cmdClear, cmdDefault}
                ' All three buttons are 75 wide. UpdateSize places them 6 pixels apart in a row.
                Button.Width = 75
                Button.UseVisualStyleBackColor = True
            Next
            Controls.AddRange(New Control() {lblName, lblFile, cmdChange, cmdClear, cmdDefault})
            UpdateSize()
        End Sub

        Private Sub SoundSelect_FontChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FontChanged
            lblName.Font = New Font(Font, FontStyle.Bold)
            ' The file-name box takes the plain font. Only lblName is bold.
            For Each Child As Control In New Control() {lblFile, cmdChange, cmdClear, cmdDefault}
                Child.Font = Font
            Next
            UpdateSize()
        End Sub

        ''' <summary>
        ''' A resize from outside is undone by setting the size back to m_oControlSize.
        ''' </summary>
        Private Sub SoundSelect_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
            If m_ChangingSize = False Then
                UpdateControlSize()
            End If
        End Sub

        Private Sub cmdChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange.Click
            Using dlgOpen As New OpenFileDialog
                ' .wav files are offered first. "All files" lets any path through, and the file is
                ' not checked here.
                dlgOpen.Filter = "Sounds|*.wav|All files|*.*"
                ' Cancel leaves Sound unchanged and raises no event.
                If dlgOpen.ShowDialog(Me) = DialogResult.OK Then
                    Sound = dlgOpen.FileName
                End If
            End Using
        End Sub

        Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
            ' Goes through the setter, so the name box empties and SoundChanged carries "".
            Sound = ""
        End Sub

        Private Sub cmdDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDefault.Click
            ' Sound stays as it is. If a handler sets Sound, that set raises SoundChanged.
            RaiseEvent DefaultClicked(Me)
        End Sub
#End Region

#Region "PUBLIC INTERFACE"
        ''' <summary>
        ''' Every set raises SoundChanged once, also when the path is the same. The box shows the
        ''' file name only.
        ''' </summary>
        Public Property Sound() As String
            Get
                Return m_sSound
            End Get
            Set(ByVal value As String)
                ' The full path is stored; only the shown text is cut down. Replace keeps the
                ' length, so a position found in the copy is valid in the original. For
                ' "C:\sounds/horn.wav" the last separator is at 10, and Mid from 11 gives
                ' "horn.wav". With no separator InStrRev gives 0, so the whole string is shown,
                ' and "" stays "".
                m_sSound = value
                ' Paths may be written with \ or /, so both end the folder part.
                lblFile.Text = Mid(m_sSound, InStrRev(Replace(m_sSound, "/", "\"), "\") + 1)
                ' Raised after the name box is updated, so a handler already sees the new name on
                ' screen.
                RaiseEvent SoundChanged(Me, m_sSound)
            End Set
        End Property

        Public Property SoundLabel() As String
            Get
                Return m_sSoundLabel
            End Get
            Set(ByVal value As String)
                m_sSoundLabel = value
                lblName.Text = m_sSoundLabel
                ' The label's width can widen the control, so the layout is redone.
                UpdateSize()
            End Set
        End Property

        Public Property FileNameWidth() As Long
            Get
                Return m_lFileNameWidth
            End Get
            Set(ByVal value As Long)
                m_lFileNameWidth = value
                ' The buttons sit to the right of the name box, so its width moves them and
                ' changes the control's width.
                UpdateSize()
            End Set
        End Property

        Public Property ChangeButtonText() As String
            Get
                Return m_sChangeButtonText
            End Get
            Set(ByVal value As String)
                m_sChangeButtonText = value
                ' Only the text changes. The button stays 75 wide and nothing is laid out again.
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

        Public Property DefaultButtonText() As String
            Get
                Return m_sDefaultButtonText
            End Get
            Set(ByVal value As String)
                m_sDefaultButtonText = value
                cmdDefault.Text = m_sDefaultButtonText
            End Set
        End Property
#End Region

#Region "PRIVATE INTERFACE"
        ''' <summary>
        ''' Assigns the size while m_ChangingSize is raised, so SizeChanged does not call back here.
        ''' </summary>
        Private Sub UpdateControlSize()
            m_ChangingSize = True
            Me.Size = m_oControlSize
            m_ChangingSize = False
        End Sub

        ''' <summary>
        ''' The label on top; under it the file name, FileNameWidth wide and as high as the
        ''' buttons, then the three buttons in a row.
        ''' </summary>
        Private Sub UpdateSize()
            lblName.Location = New Point(0, 0)
            ' Takes cmdChange.Height, so the name box matches the buttons' height. Three pixels
            ' separate it from the label.
            lblFile.SetBounds(0, lblName.Bottom + 3, m_lFileNameWidth, cmdChange.Height)
            cmdChange.Location = New Point(lblFile.Right + 6, lblFile.Top)
            cmdClear.Location = New Point(cmdChange.Right + 6, lblFile.Top)
            cmdDefault.Location = New Point(cmdClear.Right + 6, lblFile.Top)
            ' Example with FileNameWidth 100, a 13-high label and 23-high buttons. The name box is
            ' at (0,16). Change spans 106 to 181, Clear 187 to 262 and Default 268 to 343. The
            ' size is (343,39) unless the label is wider.
            m_oControlSize = New Size(Math.Max(lblName.Right, cmdDefault.Right), cmdDefault.Bottom)
            UpdateControlSize()
        End Sub
#End Region

        Protected Overrides Sub ScaleControl(ByVal factor As System.Drawing.SizeF, ByVal specified As System.Windows.Forms.BoundsSpecified)
            ' Mono scales a nested container twice, once for its location and once for its size: its parts scale once.
            If (specified And BoundsSpecified.Size) <> 0 Then
                For Each Child As Control In Controls
                    Child.Scale(factor)
                Next
                ' UpdateSize sets the name box from this field, so it is scaled by hand. At 1.25,
                ' 100 becomes 125.
                m_lFileNameWidth = m_lFileNameWidth * factor.Width
            End If
            ' Only the location bits go to the base class. The size follows from UpdateSize just
            ' after.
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
