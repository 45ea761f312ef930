' Stand-in for the maker's AmAccControlAccesos.CMControlAccesos screen module (plain): see AmAccUtilidades.CMPantallas.
Imports AmAccUtilidades

Public Class CMControlAccesos
    Inherits CMPantallas

    Public Shared Sub MostrarMantAccesos(ByVal Formulario As Form, ByVal Modal As Boolean)
        Mostrar(Formulario, "Registro de Accesos", Modal)
    End Sub

    Public Shared Sub MostrarSeguimiento(ByVal Formulario As Form, ByVal Modal As Boolean)
        Mostrar(Formulario, "Seguimiento", Modal)
    End Sub

    Public Shared Sub MostrarAccesosDiario(ByVal Formulario As Form, ByVal Modal As Boolean)
        Mostrar(Formulario, "Visor Accesos Diario", Modal)
    End Sub

    Public Shared Sub MostrarVisorAforo(ByVal Formulario As Form, ByVal Modal As Boolean)
        Mostrar(Formulario, "Control Aforo", Modal)
    End Sub

    Public Shared Sub MostrarLocalizacion(ByVal Formulario As Form, ByVal Modal As Boolean)
        Mostrar(Formulario, "Localización", Modal)
    End Sub

    Public Shared Sub MostrarListadoVisitas(ByVal Formulario As Form, ByVal Modal As Boolean)
        Mostrar(Formulario, "Registro de Visitas", Modal)
    End Sub

    Public Shared Sub MostrarMotivosVisita(ByVal Formulario As Form, ByVal Modal As Boolean)
        Mostrar(Formulario, "Motivos Visita", Modal)
    End Sub

End Class
