Namespace GALRARIX.CommonInterfaces
    ''' <summary>
    ''' Marks a control that lays out and scales its own children, so walkers over a form's controls
    ''' (MD.Common.Stretch and CommonFunctions) leave those children alone.
    ''' </summary>
    Public Interface ISkipChildControls
    End Interface
End Namespace
