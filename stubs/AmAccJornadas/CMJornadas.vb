' Stand-in for the maker's AmAccJornadas.CMJornadas screen module (plain): see AmAccUtilidades.CMPantallas.
Imports AmAccUtilidades

Public Class CMJornadas
    Inherits CMPantallas

    Public Shared Sub MostrarZonasHorarias(ByVal Formulario As Form, ByVal Modal As Boolean)
        Mostrar(Formulario, "Zonas Horarias", Modal)
    End Sub

    Public Shared Sub MostrarCalendarios(ByVal Formulario As Form, ByVal Modal As Boolean)
        Mostrar(Formulario, "Calendarios", Modal)
    End Sub

    Public Shared Sub MostrarGrupos(ByVal Formulario As Form, ByVal Modal As Boolean)
        Mostrar(Formulario, "Grupos de Acceso", Modal)
    End Sub

End Class
