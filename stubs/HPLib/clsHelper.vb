' Stand-in for the outside helper library HPLib (its clsHelper class). The project only imports
' it; no member is called.
Namespace Global.HPLib

    Public Class clsHelper
    End Class

End Namespace
