' Stand-in for the maker's MD library (not to be had): MD.Timing, written from its callers.
Namespace MD.Timing
    Public Class TimeKeeper
        ''' <summary>
        ''' ClockDirectionSelect uses the value as its list index: Down first, then Up.
        ''' </summary>
        Public Enum CountDirectionEnum
            Down = 0
            Up = 1
        End Enum
    End Class
End Namespace
