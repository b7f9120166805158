' Composite control for choosing, editing and clearing a roster file; it shows the file's name,
' with the full path in a tooltip. Every change of the held Roster, whether from the Change, Edit
' or None buttons or from the Roster property, passes through RosterChangedInternal. That method
' replaces Nothing with a fresh Roster, refreshes the label and tooltip, enables Edit and None
' only when a file name is set, and raises RosterChanged. UpdateSize stacks the name, the file
' name and a row of three buttons, and the control is held at the resulting size.
Namespace Roller_Derby_Scoreboard_Pro
<System.ComponentModel.Designer(GetType(NonResizeableDesigner))> _
Public Class RosterSelect
    Implements GALRARIX.CommonInterfaces.ISkipChildControls

#Region " PROPERTIES AND FIELDS "
    Public Event RosterChanged(ByRef sender As RosterSelect, ByVal NewRoster As Roster)
    ''' <summary>
    ''' Never left Nothing, because RosterChangedInternal puts a new Roster in place of Nothing.
    ''' </summary>
    Private m_oSelectedRoster As Roster = New Roster
    Private m_sRosterLabel As String = "Roster:"
    Private m_lFileNameWidth As Long = 200
    Private m_sChangeButtonText As String = "Change"
    Private m_sEditButtonText As String = "Edit"
    Private m_sClearButtonText As String = "None"
    Private m_ChangingSize As Boolean
    ''' <summary>
    ''' Size computed by UpdateSize; SizeChanged snaps any outside resize back to it.
    ''' </summary>
    Private m_oCurrentSize As Size
#End Region

#Region " CONSTRUCTORS AND INITIALIZERS "
    Public Sub New()

        InitializeComponent()
        lblName.Text = m_sRosterLabel
        lblFile.Width = m_lFileNameWidth
        cmdChange.Text = m_sChangeButtonText
        cmdEdit.Text = m_sEditButtonText
        cmdClear.Text = m_sClearButtonText
        ' No file is selected yet, so Edit and None start off.
        cmdEdit.Enabled = False
        cmdClear.Enabled = False

        UpdateSize()
    End Sub

    Private Sub RosterSelect_FontChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FontChanged
        lblName.Font = New Font(Font, FontStyle.Bold)
        UpdateSize()
    End Sub

    Private Sub RosterSelect_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If m_ChangingSize = False Then
            UpdateControlSize()
        End If
    End Sub
#End Region

#Region " PUBLIC INTERFACE "
    Public Sub ChooseRoster()
        Dim frmFileDialog As frmRosterFile

        frmFileDialog = New frmRosterFile()
        Try
            ' On cancel nothing changes and no event is raised. On OK a new Roster is loaded from
            ' the chosen file and passed straight to the editor, and RosterChanged is raised when
            ' the editor closes.
            If frmFileDialog.ShowDialog() = DialogResult.OK Then
                m_oSelectedRoster = New Roster
                m_oSelectedRoster.FileName = frmFileDialog.RosterFile
                m_oSelectedRoster.LoadFromFile()
                EditRoster()
            End If
        Finally
            ' The dialog is disposed whether it returned OK or not, or loading threw.
            frmFileDialog.Dispose()
        End Try
    End Sub

    Public Sub EditRoster()
        If Not m_oSelectedRoster Is Nothing Then
            frmRosterEdit.EditRoster = m_oSelectedRoster
            frmRosterEdit.ShowDialog()
            ' Runs after the editor closes, whatever its result, and passes the same object that
            ' was given to the editor.
            RosterChangedInternal(m_oSelectedRoster)
        End If
    End Sub

    Public Sub ClearRoster()
        ' A fresh Roster replaces the current one; Edit and None are then enabled only if its
        ' FileName is non-empty.
        RosterChangedInternal(New Roster)
    End Sub

    <System.ComponentModel.Browsable(False)> _
    Public Property Roster() As Roster
        Get
            Return m_oSelectedRoster
        End Get
        Set(ByVal value As Roster)
            ' Nothing is accepted and stored as an empty Roster.
            RosterChangedInternal(value)
        End Set
    End Property

    Public Property FileNameWidth() As Long
        Get
            Return m_lFileNameWidth
        End Get
        Set(ByVal value As Long)
            m_lFileNameWidth = value
            lblFile.Width = m_lFileNameWidth
            UpdateSize()
        End Set
    End Property

    Public Property RosterLabel() As String
        Get
            Return m_sRosterLabel
        End Get
        Set(ByVal value As String)
            m_sRosterLabel = value
            lblName.Text = value
            UpdateSize()
        End Set
    End Property

    Public Property ChangeButtonText() As String
        Get
            Return m_sChangeButtonText
        End Get
        Set(ByVal value As String)
            m_sChangeButtonText = value
            cmdChange.Text = m_sChangeButtonText
            UpdateSize()
        End Set
    End Property

    Public Property EditButtonText() As String
        Get
            Return m_sEditButtonText
        End Get
        Set(ByVal value As String)
            m_sEditButtonText = value
            cmdEdit.Text = m_sEditButtonText
            UpdateSize()
        End Set
    End Property

    Public Property ClearButtonText() As String
        Get
            Return m_sClearButtonText
        End Get
        Set(ByVal value As String)
            m_sClearButtonText = value
            cmdClear.Text = m_sClearButtonText
            UpdateSize()
        End Set
    End Property
#End Region

#Region " PRIVATE INTERFACE "
    Private Sub UpdateControlSize()
        m_ChangingSize = True
        Me.Size = m_oCurrentSize
        m_ChangingSize = False
    End Sub
    ''' <summary>
    ''' The name on top, the file name under it FileNameWidth wide, and the three buttons sharing
    ''' that width in a row below. The control is exactly as big as its children.
    ''' </summary>
    Private Sub UpdateSize()
        ' With FileNameWidth 200, each button is (200-12)\3 = 62 wide at x 3, 71 and 139, so the
        ' last one ends at 201, inside the file label that spans 3 to 203.
        Dim lButtonWidth As Long = (m_lFileNameWidth - 12) \ 3
        lblFile.SetBounds(3, lblName.Bottom + 3, m_lFileNameWidth, lblFile.Height)
        cmdChange.SetBounds(3, lblFile.Bottom + 3, lButtonWidth, cmdChange.Height)
        cmdEdit.SetBounds(cmdChange.Right + 6, cmdChange.Top, lButtonWidth, cmdEdit.Height)
        cmdClear.SetBounds(cmdEdit.Right + 6, cmdChange.Top, lButtonWidth, cmdClear.Height)
        ' The width covers whichever of the name label and the file label reaches further right;
        ' the height leaves a 3-pixel margin under the buttons.
        m_oCurrentSize = New Size(Math.Max(lblName.Right, lblFile.Right), cmdChange.Bottom + 3)
        UpdateControlSize()
    End Sub
    Private Sub RosterChangedInternal(ByVal NewRoster As Roster)
        If NewRoster Is Nothing Then
            m_oSelectedRoster = New Roster
        Else
            m_oSelectedRoster = NewRoster
        End If

        ' The label shows only the file name; the full path goes in the tooltip.
        lblFile.Text = My.Computer.FileSystem.GetName(m_oSelectedRoster.FileName)
        ttToolTip.SetToolTip(lblFile, m_oSelectedRoster.FileName)

        If m_oSelectedRoster.FileName = "" Then
            cmdEdit.Enabled = False
            cmdClear.Enabled = False
        Else
            cmdEdit.Enabled = True
            cmdClear.Enabled = True
        End If

        ' Raised on every call, even when the same roster is set again.
        RaiseEvent RosterChanged(Me, m_oSelectedRoster)
    End Sub
#End Region

#Region " EVENT HANDLERS "
    Private Sub cmdChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange.Click
        ChooseRoster()
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        EditRoster()
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        ClearRoster()
    End Sub
#End Region

End Class
End Namespace
