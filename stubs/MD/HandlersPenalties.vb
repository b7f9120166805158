' Stand-in for the maker's MD library (not to be had): MD.Handlers.TeamPenaltiesHandler, written from its callers.
Namespace MD.Handlers
    ''' <summary>
    ''' The penalty clocks of one team, in slots 1 to Slots. Each slot is empty (its displays blank)
    ''' or holds a time that counts down to 0:00 while it runs. Setting a slot's time stops it.
    ''' A focused display takes ClearKey (empty the slot) and StartStopPenaltyKey (start or stop it).
    ''' </summary>
    Public Class TeamPenaltiesHandler
        ' The list has one row per slot (slot number, time); New fills the first empty slot with the edit field's time, Edit loads the selected slot into the edit field, Save writes it back, Delete empties the selected slot.

        ''' <summary>
        ''' Raised when this team starts editing in the edit field that both teams share.
        ''' </summary>
        Public Event EditingPenalty()

#Region "Fields"
        ''' <summary>
        ''' 9:59 matches the 9:99 digit layout of the penalty displays.
        ''' </summary>
        Private Shared ReadOnly cMaxTime As New TimeSpan(0, 9, 59)

        Private m_iSlots As Integer
        ' Indexed by slot, 1 to m_iSlots.
        Private m_oKeepers() As MD.Timing.TimeKeeper
        Private m_bEmpty() As Boolean
        Private m_sShown() As String

        Private m_oDisplays As New Dictionary(Of MD.LED.LEDTime, Integer)
        Private m_eClearKey As Keys = Keys.None
        Private m_eStartStopPenaltyKey As Keys = Keys.None

        Private m_oList As DataGridView
        Private WithEvents m_btnNew As Button
        Private WithEvents m_btnEdit As Button
        Private WithEvents m_btnDelete As Button
        Private WithEvents m_btnSave As Button
        Private m_oEditTime As GALRARIX.Options.TimeSelect
        ''' <summary>
        ''' The slot being edited in the shared edit field, 0 for none.
        ''' </summary>
        Private m_iEditSlot As Integer
#End Region

#Region "Constructor"
        Public Sub New(ByVal Slots As Integer)
            m_iSlots = Slots
            ReDim m_oKeepers(Slots)
            ReDim m_bEmpty(Slots)
            ReDim m_sShown(Slots)
            For Slot As Integer = 1 To Slots
                m_oKeepers(Slot) = New MD.Timing.TimeKeeper(cMaxTime)
                m_bEmpty(Slot) = True
                m_sShown(Slot) = ""
            Next
        End Sub
#End Region

#Region "Public Interface"
        ''' <summary>
        ''' The slot's time; setting it fills the slot and stops it.
        ''' </summary>
        Default Public Property Item(ByVal Slot As Integer) As TimeSpan
            Get
                Return m_oKeepers(Slot).Time
            End Get
            Set(ByVal value As TimeSpan)
                m_oKeepers(Slot).Running = False
                SetSlotTime(Slot, value)
            End Set
        End Property

        Public Property Running(ByVal Slot As Integer) As Boolean
            Get
                Return m_oKeepers(Slot).Running
            End Get
            Set(ByVal value As Boolean)
                m_oKeepers(Slot).Running = value
                ShowSlot(Slot)
            End Set
        End Property

        Public ReadOnly Property TimeEmpty(ByVal Slot As Integer) As Boolean
            Get
                Return m_bEmpty(Slot)
            End Get
        End Property

        Public Property ClearKey() As Keys
            Get
                Return m_eClearKey
            End Get
            Set(ByVal value As Keys)
                m_eClearKey = value
            End Set
        End Property

        Public Property StartStopPenaltyKey() As Keys
            Get
                Return m_eStartStopPenaltyKey
            End Get
            Set(ByVal value As Keys)
                m_eStartStopPenaltyKey = value
            End Set
        End Property

        ''' <summary>
        ''' Several displays may show one slot. NameDisplay is passed by no caller and not used.
        ''' </summary>
        Public Sub AddDisplay(ByVal Slot As Integer, Optional ByVal NameDisplay As Control = Nothing, _
                              Optional ByVal TimeDisplay As MD.LED.LEDTime = Nothing)
            m_oDisplays.Add(TimeDisplay, Slot)
            TimeDisplay.Text = m_sShown(Slot)
            AddHandler TimeDisplay.KeyDown, AddressOf Display_KeyDown
        End Sub

        Public Sub SetListAndButtons(ByVal List As DataGridView, ByVal NewButton As Button, _
                                     ByVal EditButton As Button, ByVal DeleteButton As Button)
            m_oList = List
            m_btnNew = NewButton
            m_btnEdit = EditButton
            m_btnDelete = DeleteButton
            m_oList.Rows.Clear()
            For Slot As Integer = 1 To m_iSlots
                m_oList.Rows.Add(CStr(Slot), m_sShown(Slot))
            Next
        End Sub

        ''' <summary>
        ''' The first two arguments (player fields) are passed by no caller and not used. Both teams
        ''' share TimeField and SaveButton.
        ''' </summary>
        Public Sub SetEditFields(Optional ByVal PlayerField As Control = Nothing, Optional ByVal PlayerList As Control = Nothing, _
                                 Optional ByVal TimeField As GALRARIX.Options.TimeSelect = Nothing, _
                                 Optional ByVal SaveButton As Button = Nothing)
            m_oEditTime = TimeField
            m_btnSave = SaveButton
        End Sub

        Public Sub SetAllRunning(ByVal NewRunning As Boolean)
            For Slot As Integer = 1 To m_iSlots
                Running(Slot) = NewRunning
            Next
        End Sub

        ''' <summary>
        ''' Empties and stops every slot.
        ''' </summary>
        Public Sub ClearAllPenalties()
            For Slot As Integer = 1 To m_iSlots
                m_oKeepers(Slot).Running = False
                EmptySlot(Slot)
            Next
        End Sub

        ''' <summary>
        ''' Called by the form's timer: writes each slot's time where it has changed.
        ''' </summary>
        Public Sub UpdateDisplay()
            For Slot As Integer = 1 To m_iSlots
                ShowSlot(Slot)
            Next
        End Sub

        ''' <summary>
        ''' The other team started editing in the shared field, so Save no longer acts for this team.
        ''' </summary>
        Public Sub EditorTaken()
            m_iEditSlot = 0
        End Sub
#End Region

#Region "Private"
        ''' <summary>
        ''' Fills the slot and leaves its running state as it was.
        ''' </summary>
        Private Sub SetSlotTime(ByVal Slot As Integer, ByVal NewTime As TimeSpan)
            m_oKeepers(Slot).Time = NewTime
            m_bEmpty(Slot) = False
            ShowSlot(Slot)
        End Sub

        Private Sub EmptySlot(ByVal Slot As Integer)
            m_oKeepers(Slot).Time = TimeSpan.Zero
            m_bEmpty(Slot) = True
            ShowSlot(Slot)
        End Sub

        Private Sub ShowSlot(ByVal Slot As Integer)
            Dim Text As String = ""
            If Not m_bEmpty(Slot) Then Text = TimeHandler.FormatTime(m_oKeepers(Slot).Time, 0, True)
            If Text = m_sShown(Slot) Then Exit Sub
            m_sShown(Slot) = Text
            For Each Pair As KeyValuePair(Of MD.LED.LEDTime, Integer) In m_oDisplays
                If Pair.Value = Slot Then Pair.Key.Text = Text
            Next
            If m_oList IsNot Nothing Then m_oList.Rows(Slot - 1).Cells(1).Value = Text
        End Sub

        ''' <summary>
        ''' The list row the operator selected is slot row index + 1; 0 when there is none.
        ''' </summary>
        Private Function SelectedSlot() As Integer
            If m_oList.CurrentRow Is Nothing Then Return 0
            Return m_oList.CurrentRow.Index + 1
        End Function

        Private Sub Display_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            Dim Slot As Integer = m_oDisplays(CType(sender, MD.LED.LEDTime))
            Select Case e.KeyCode
                Case m_eClearKey
                    EmptySlot(Slot)
                Case m_eStartStopPenaltyKey
                    Running(Slot) = Not Running(Slot)
            End Select
        End Sub

        Private Sub m_btnNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_btnNew.Click
            For Slot As Integer = 1 To m_iSlots
                If m_bEmpty(Slot) Then
                    SetSlotTime(Slot, m_oEditTime.Time)
                    Exit Sub
                End If
            Next
        End Sub

        ''' <summary>
        ''' The field gets the time as shown, in whole seconds.
        ''' </summary>
        Private Sub m_btnEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_btnEdit.Click
            Dim Slot As Integer = SelectedSlot()
            If Slot = 0 Then Exit Sub
            m_oEditTime.Time = TimeSpan.FromSeconds(System.Math.Ceiling(Item(Slot).TotalSeconds))
            m_iEditSlot = Slot
            RaiseEvent EditingPenalty()
        End Sub

        Private Sub m_btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_btnSave.Click
            If m_iEditSlot = 0 Then Exit Sub
            SetSlotTime(m_iEditSlot, m_oEditTime.Time)
            m_iEditSlot = 0
        End Sub

        Private Sub m_btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_btnDelete.Click
            Dim Slot As Integer = SelectedSlot()
            If Slot = 0 Then Exit Sub
            EmptySlot(Slot)
        End Sub
#End Region

    End Class
End Namespace
