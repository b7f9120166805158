Namespace GALRARIX.Options
    ''' <summary>
    ''' Named options of seven kinds, each added with a default, read and written by kind, and
    ''' saved to and loaded from the registry.
    ''' </summary>
    ' An option is known by kind and name ("Buzzer" is a key and a sound); writing one not yet added adds it, as frmOptions' controls do before Load copies a store in.
    Public Class OptionStore

#Region "PROPERTIES AND FIELDS"
        Private Enum OptionKind
            Key
            Color
            Text
            Picture
            Sound
            Time
            DigitType
        End Enum

        Private Class OptionItem
            Public Kind As OptionKind
            Public Name As String
            Public DefaultValue As Object
            Public Value As Object
        End Class

        ''' <summary>
        ''' Keyed by kind and name, e.g. "Sound\Buzzer".
        ''' </summary>
        Private m_oOptions As New Dictionary(Of String, OptionItem)
        Private m_oDisallowedKeys As New List(Of Keys)
#End Region

#Region "PUBLIC INTERFACE"
        Public Sub KeyAdd(ByVal Name As String, ByVal DefaultKey As Keys, ByVal Description As String)
            AddOption(OptionKind.Key, Name, DefaultKey)
        End Sub

        Public Sub ColorAdd(ByVal Name As String, ByVal DefaultColor As Color, ByVal Description As String)
            AddOption(OptionKind.Color, Name, DefaultColor)
        End Sub

        Public Sub TextAdd(ByVal Name As String, ByVal DefaultText As String, ByVal Description As String)
            AddOption(OptionKind.Text, Name, DefaultText)
        End Sub

        Public Sub PictureAdd(ByVal Name As String, ByVal DefaultPicture As String, ByVal Description As String)
            AddOption(OptionKind.Picture, Name, DefaultPicture)
        End Sub

        Public Sub SoundAdd(ByVal Name As String, ByVal DefaultSound As String, ByVal Description As String)
            AddOption(OptionKind.Sound, Name, DefaultSound)
        End Sub

        Public Sub TimeAdd(ByVal Name As String, ByVal DefaultTime As TimeSpan, ByVal Description As String)
            AddOption(OptionKind.Time, Name, DefaultTime)
        End Sub

        Public Sub DigitTypeAdd(ByVal Name As String, ByVal DefaultType As MD.LED.LEDTypeEnum, ByVal Description As String)
            AddOption(OptionKind.DigitType, Name, DefaultType)
        End Sub

        ''' <summary>
        ''' The key option Name, as in Case SBOptions("Buzzer").
        ''' </summary>
        Default Public Property Item(ByVal Name As String) As Keys
            Get
                Return GetOption(OptionKind.Key, Name).Value
            End Get
            Set(ByVal value As Keys)
                SetValue(OptionKind.Key, Name, value)
            End Set
        End Property

        Public Property Color(ByVal Name As String) As Color
            Get
                Return GetOption(OptionKind.Color, Name).Value
            End Get
            Set(ByVal value As Color)
                SetValue(OptionKind.Color, Name, value)
            End Set
        End Property

        ''' <summary>
        ''' Numbers and check states assigned here are kept as their numeric text, e.g. "1".
        ''' </summary>
        Public Property Text(ByVal Name As String) As String
            Get
                Return GetOption(OptionKind.Text, Name).Value
            End Get
            Set(ByVal value As String)
                SetValue(OptionKind.Text, Name, value)
            End Set
        End Property

        Public Property Picture(ByVal Name As String) As String
            Get
                Return GetOption(OptionKind.Picture, Name).Value
            End Get
            Set(ByVal value As String)
                SetValue(OptionKind.Picture, Name, value)
            End Set
        End Property

        Public Property Sound(ByVal Name As String) As String
            Get
                Return GetOption(OptionKind.Sound, Name).Value
            End Get
            Set(ByVal value As String)
                SetValue(OptionKind.Sound, Name, value)
            End Set
        End Property

        Public Property Time(ByVal Name As String) As TimeSpan
            Get
                Return GetOption(OptionKind.Time, Name).Value
            End Get
            Set(ByVal value As TimeSpan)
                SetValue(OptionKind.Time, Name, value)
            End Set
        End Property

        Public Property DigitType(ByVal Name As String) As MD.LED.LEDTypeEnum
            Get
                Return GetOption(OptionKind.DigitType, Name).Value
            End Get
            Set(ByVal value As MD.LED.LEDTypeEnum)
                SetValue(OptionKind.DigitType, Name, value)
            End Set
        End Property

        Public Function SoundDefault(ByVal Name As String) As String
            Return GetOption(OptionKind.Sound, Name).DefaultValue
        End Function

        ''' <summary>
        ''' Reserves Key: no key option may take it.
        ''' </summary>
        Public Sub KeyDisallow(ByVal Key As Keys)
            m_oDisallowedKeys.Add(Key)
        End Sub

        ''' <summary>
        ''' Makes this store a copy of Other: its options with their defaults and values, and its
        ''' disallowed keys. What this store held before is dropped.
        ''' </summary>
        Public Sub Copy(ByVal Other As OptionStore)
            m_oOptions.Clear()
            For Each Opt As OptionItem In Other.m_oOptions.Values
                AddOption(Opt.Kind, Opt.Name, Opt.DefaultValue)
                GetOption(Opt.Kind, Opt.Name).Value = Opt.Value
            Next
            m_oDisallowedKeys = New List(Of Keys)(Other.m_oDisallowedKeys)
        End Sub

        Public Sub SaveToRegistry(ByVal AppName As String)
            For Each Opt As OptionItem In m_oOptions.Values
                SaveSetting(AppName, Opt.Kind.ToString, Opt.Name, ValueToText(Opt))
            Next
        End Sub

        ''' <summary>
        ''' An option with nothing stored keeps its current value.
        ''' </summary>
        Public Sub LoadFromRegistry(ByVal AppName As String)
            For Each Opt As OptionItem In m_oOptions.Values
                TextToValue(Opt, GetSetting(AppName, Opt.Kind.ToString, Opt.Name, ValueToText(Opt)))
            Next
        End Sub
#End Region

#Region "FRIEND INTERFACE"
        Friend Function KeyIsDisallowed(ByVal Key As Keys) As Boolean
            Return m_oDisallowedKeys.Contains(Key)
        End Function

        Friend Function KeyDefault(ByVal Name As String) As Keys
            Return GetOption(OptionKind.Key, Name).DefaultValue
        End Function

        Friend Function ColorDefault(ByVal Name As String) As Color
            Return GetOption(OptionKind.Color, Name).DefaultValue
        End Function
#End Region

#Region "PRIVATE INTERFACE"
        ''' <summary>
        ''' The option starts at its default. Adding a name again replaces the option. The callers'
        ''' descriptions are not kept: nothing reads them.
        ''' </summary>
        Private Sub AddOption(ByVal Kind As OptionKind, ByVal Name As String, ByVal DefaultValue As Object)
            Dim Opt As New OptionItem
            Opt.Kind = Kind
            Opt.Name = Name
            Opt.DefaultValue = DefaultValue
            Opt.Value = DefaultValue
            m_oOptions(Kind.ToString & "\" & Name) = Opt
        End Sub

        ''' <summary>
        ''' A name not added yet is added, with the value as its default.
        ''' </summary>
        Private Sub SetValue(ByVal Kind As OptionKind, ByVal Name As String, ByVal Value As Object)
            If Not m_oOptions.ContainsKey(Kind.ToString & "\" & Name) Then
                AddOption(Kind, Name, Value)
            End If
            GetOption(Kind, Name).Value = Value
        End Sub

        Private Function GetOption(ByVal Kind As OptionKind, ByVal Name As String) As OptionItem
            Return m_oOptions(Kind.ToString & "\" & Name)
        End Function

        ''' <summary>
        ''' Keys and digit types as their numbers, colours as ARGB numbers, times as ticks.
        ''' </summary>
        Private Function ValueToText(ByVal Opt As OptionItem) As String
            Select Case Opt.Kind
                Case OptionKind.Key, OptionKind.DigitType
                    Return CStr(CInt(Opt.Value))
                Case OptionKind.Color
                    Return CStr(CType(Opt.Value, Color).ToArgb)
                Case OptionKind.Time
                    Return CStr(CType(Opt.Value, TimeSpan).Ticks)
                Case Else
                    Return Opt.Value
            End Select
        End Function

        Private Sub TextToValue(ByVal Opt As OptionItem, ByVal Text As String)
            Select Case Opt.Kind
                Case OptionKind.Key
                    Opt.Value = CType(CInt(Text), Keys)
                Case OptionKind.DigitType
                    Opt.Value = CType(CInt(Text), MD.LED.LEDTypeEnum)
                Case OptionKind.Color
                    Opt.Value = Drawing.Color.FromArgb(CInt(Text))
                Case OptionKind.Time
                    Opt.Value = New TimeSpan(CLng(Text))
                Case Else
                    Opt.Value = Text
            End Select
        End Sub
#End Region

    End Class
End Namespace
