Namespace GALRARIX.Options
    ''' <summary>
    ''' Joins KeySelect controls to the key options of a store: loads them from the store or from
    ''' its defaults, and carries each key the user picks into the store.
    ''' </summary>
    ' A key the store disallows is refused: the select goes back to the key the store holds.
    Public Class KeyTransfer

#Region "PROPERTIES AND FIELDS"
        Private m_oStore As OptionStore
        Private m_oNames As New Dictionary(Of KeySelect, String)
        ''' <summary>
        ''' The prefix of the last load, put before each name when a change is stored.
        ''' </summary>
        Private m_sPrefix As String = ""
#End Region

#Region "PUBLIC INTERFACE"
        Public Sub New(ByVal Store As OptionStore)
            m_oStore = Store
        End Sub

        Public Sub AddKeySelect(ByVal ks As KeySelect, ByVal Name As String)
            m_oNames.Add(ks, Name)
            AddHandler ks.KeyChanged, AddressOf KeySelect_KeyChanged
        End Sub

        Public Sub LoadFromStore(ByVal Prefix As String)
            m_sPrefix = Prefix
            For Each Pair As KeyValuePair(Of KeySelect, String) In m_oNames
                Pair.Key.KeyCode = m_oStore(Prefix & Pair.Value)
            Next
        End Sub

        ''' <summary>
        ''' Puts every default into its select, whose KeyChanged carries it into the store.
        ''' </summary>
        Public Sub LoadFromDefaults(ByVal Prefix As String)
            m_sPrefix = Prefix
            For Each Pair As KeyValuePair(Of KeySelect, String) In m_oNames
                Pair.Key.KeyCode = m_oStore.KeyDefault(Prefix & Pair.Value)
            Next
        End Sub
#End Region

#Region "PRIVATE INTERFACE"
        Private Sub KeySelect_KeyChanged(ByRef sender As KeySelect, ByVal NewKey As Keys)
            Dim Name As String = m_sPrefix & m_oNames(sender)
            If m_oStore.KeyIsDisallowed(NewKey) Then
                sender.KeyCode = m_oStore(Name)
            Else
                m_oStore(Name) = NewKey
            End If
        End Sub
#End Region

    End Class
End Namespace
