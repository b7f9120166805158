' Stand-in for the maker's MD library (not to be had): the digit types of MD.LED, written from its callers.
Namespace MD.LED
    Public Enum LEDTypeEnum
        ''' <summary>Seven-segment digits.</summary>
        Segments = 0
        ''' <summary>Digits drawn in a plain font.</summary>
        Plain = 1
    End Enum
End Namespace
