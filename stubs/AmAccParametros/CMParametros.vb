' Stand-in for the maker's AmAccParametros.CMParametros screen module (plain): see AmAccUtilidades.CMPantallas.
Imports AmAccUtilidades

Public Class CMParametros
    Inherits CMPantallas

    Public Shared Sub MostrarParametros(ByVal Formulario As Form, ByVal Modal As Boolean)
        Mostrar(Formulario, "Parámetros", Modal)
    End Sub

End Class
