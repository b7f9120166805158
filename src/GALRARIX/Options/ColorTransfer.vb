Namespace GALRARIX.Options
    ''' <summary>
    ''' Joins ColorSelect controls to the colour options of a store: loads them from the store or
    ''' from its defaults, and carries each colour the user picks into the store.
    ''' </summary>
    Public Class ColorTransfer

#Region "PROPERTIES AND FIELDS"
        Private m_oStore As OptionStore
        Private m_oNames As New Dictionary(Of ColorSelect, String)
        ''' <summary>
        ''' The prefix of the last load, put before each name when a change is stored.
        ''' </summary>
        Private m_sPrefix As String = ""
#End Region

#Region "PUBLIC INTERFACE"
        Public Sub New(ByVal Store As OptionStore)
            m_oStore = Store
        End Sub

        Public Sub AddColorSelect(ByVal cs As ColorSelect, ByVal Name As String)
            m_oNames.Add(cs, Name)
            AddHandler cs.ColorChanged, AddressOf ColorSelect_ColorChanged
        End Sub

        Public Sub LoadFromStore(ByVal Prefix As String)
            m_sPrefix = Prefix
            For Each Pair As KeyValuePair(Of ColorSelect, String) In m_oNames
                Pair.Key.SelectedColor = m_oStore.Color(Prefix & Pair.Value)
            Next
        End Sub

        ''' <summary>
        ''' Puts every default into its select, whose ColorChanged carries it into the store.
        ''' </summary>
        Public Sub LoadFromDefaults(ByVal Prefix As String)
            m_sPrefix = Prefix
            For Each Pair As KeyValuePair(Of ColorSelect, String) In m_oNames
                Pair.Key.SelectedColor = m_oStore.ColorDefault(Prefix & Pair.Value)
            Next
        End Sub
#End Region

#Region "PRIVATE INTERFACE"
        Private Sub ColorSelect_ColorChanged(ByRef sender As ColorSelect, ByVal NewColor As Color)
            m_oStore.Color(m_sPrefix & m_oNames(sender)) = NewColor
        End Sub
#End Region

    End Class
End Namespace
