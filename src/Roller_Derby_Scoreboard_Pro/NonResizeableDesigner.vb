' Designer that masks AllSizeable out of the base selection rules, so controls using it show no
' resize handles at design time.
Imports System.Windows.Forms.Design

Namespace Roller_Derby_Scoreboard_Pro
    Friend Class NonResizeableDesigner
        Inherits ControlDesigner

        Public Sub New()
        End Sub

        Public Overrides ReadOnly Property SelectionRules() As System.Windows.Forms.Design.SelectionRules
            Get
                Return MyBase.SelectionRules And (Not Windows.Forms.Design.SelectionRules.AllSizeable)
            End Get
        End Property
    End Class
End Namespace
