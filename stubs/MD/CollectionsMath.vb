' Stand-in for the maker's MD library (not to be had): the namespaces MD.Collections and MD.Math.
' frmController.vb imports both and uses no member of either. A namespace exists only once it holds a type,
' and an Imports of an empty one warns, so each holds one empty Friend class and nothing more.
Namespace MD.Collections
    Friend Class CollectionsNamespace
    End Class
End Namespace

Namespace MD.Math
    Friend Class MathNamespace
    End Class
End Namespace
