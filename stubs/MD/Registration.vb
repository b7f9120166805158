' Stand-in for the maker's MD library (not to be had): MD.Registration, its licence check, written from its callers; it registers nothing and knows no key.
Namespace MD.Registration
    ' Always unregistered: only the program's own TrialUnlimited call lets it start; every licensed feature stays off.
    Public Class RegMain

#Region "Enums"
        Public Enum VerifyRegReturn
            Quit = 0
            Proceed = 1
        End Enum

        Public Enum FeatureStateReturn
            Disable = 0
            Enable = 1
        End Enum
#End Region

#Region "Fields"
        Private m_bTrialUnlimited As Boolean
        Private m_bHideSerialReg As Boolean
        Private m_sRegisterNowURL As String = ""
        Private m_oIcon As System.Drawing.Icon
#End Region

#Region "Settings from the program"
        ''' <summary>
        ''' The stand-in knows no program codes, so the code is not kept.
        ''' </summary>
        Public Sub AddLowerProgramCode(ByVal ProgramCode As Long)
        End Sub

        ''' <summary>
        ''' The program's own call; the only thing that lets VerifyRegStartUp go on.
        ''' </summary>
        Public Sub TrialUnlimited()
            m_bTrialUnlimited = True
        End Sub

        Public Property HideSerialReg() As Boolean
            Get
                Return m_bHideSerialReg
            End Get
            Set(ByVal value As Boolean)
                m_bHideSerialReg = value
            End Set
        End Property

        Public Property RegisterNowURL() As String
            Get
                Return m_sRegisterNowURL
            End Get
            Set(ByVal value As String)
                m_sRegisterNowURL = value
            End Set
        End Property

        Public Property Icon() As System.Drawing.Icon
            Get
                Return m_oIcon
            End Get
            Set(ByVal value As System.Drawing.Icon)
                m_oIcon = value
            End Set
        End Property
#End Region

#Region "Checks"
        Public Function VerifyRegStartUp() As VerifyRegReturn
            If m_bTrialUnlimited Then Return VerifyRegReturn.Proceed
            Return VerifyRegReturn.Quit
        End Function

        ''' <summary>
        ''' Nothing is registered, so every licensed program code needs the override.
        ''' </summary>
        Public Function ProgramCodeRequiresOverride(ByVal ProgramCode As Long) As Boolean
            Return True
        End Function

        ''' <summary>
        ''' The reminder during a run: the stand-in shows nothing.
        ''' </summary>
        Public Sub VerifyRegDuringRun(ByVal Delay As Integer, ByVal ProgramCode As Long, ByVal Features As Collection, ByVal Message As String)
        End Sub

        Public Function FeatureEnable(ByVal ProgramCode As Long, ByVal FeatureName As String) As FeatureStateReturn
            Return FeatureStateReturn.Disable
        End Function
#End Region

    End Class
End Namespace
