' Asks the user for a roster file path, either a new one via the save dialog or an existing one
' via the open dialog. The chosen path is stored for the caller to read through RosterFile once
' the form returns OK.
Namespace Roller_Derby_Scoreboard_Pro
Friend Class frmRosterFile

    'Private member variables
    Private m_sRosterFile As String
    ''' <summary>
    ''' Pipe-separated pairs of description and pattern, so the dialogs list roster files first,
    ''' with all files as a fallback.
    ''' </summary>
    Private Const cRosterFilter As String = "Roster Files (*.roster)|*.roster|All Files (*.*)|*.*"

    'Public Property
    Public Property RosterFile() As String
        Get
            Return m_sRosterFile
        End Get
        Set(ByVal value As String)
            m_sRosterFile = value
        End Set
    End Property

    'Event Handlers

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        sfdRoster.Filter = cRosterFilter
        If sfdRoster.ShowDialog = Windows.Forms.DialogResult.OK Then
            m_sRosterFile = sfdRoster.FileName
            ' Setting OK ends a modal ShowDialog, so the caller can then read RosterFile. If the
            ' file dialog is cancelled, this form stays open and the path is left unchanged.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        ofdRoster.Filter = cRosterFilter
        If ofdRoster.ShowDialog = Windows.Forms.DialogResult.OK Then
            m_sRosterFile = ofdRoster.FileName
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub frmRosterFile_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub
End Class
End Namespace
