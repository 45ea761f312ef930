' Stand-in for the maker's AmAccInformes.CMInformes screen module (plain): see AmAccUtilidades.CMPantallas.
Imports AmAccUtilidades

Public Class CMInformes
    Inherits CMPantallas

    Public Shared Sub InformeGruposUsuarios(ByVal Formulario As Form, ByVal Modal As Boolean)
        Mostrar(Formulario, "Listado Grupos", Modal)
    End Sub

    Public Shared Sub InformePersonal(ByVal Formulario As Form, ByVal Modal As Boolean)
        Mostrar(Formulario, "Listado Personal", Modal)
    End Sub

    Public Shared Sub InformeTarjetas(ByVal Formulario As Form, ByVal Modal As Boolean)
        Mostrar(Formulario, "Listado Tarjetas", Modal)
    End Sub

    Public Shared Sub InformeNiveles(ByVal Formulario As Form, ByVal Modal As Boolean)
        Mostrar(Formulario, "Listado Niveles", Modal)
    End Sub

    Public Shared Sub InformeRecintos(ByVal Formulario As Form, ByVal Modal As Boolean)
        Mostrar(Formulario, "Listado Recintos", Modal)
    End Sub

    Public Shared Sub InformeFichajes(ByVal Formulario As Form, ByVal Modal As Boolean)
        Mostrar(Formulario, "Listado Fichajes", Modal)
    End Sub

    Public Shared Sub InformeAccesos(ByVal Formulario As Form, ByVal Modal As Boolean)
        Mostrar(Formulario, "Listado Autorizaciones", Modal)
    End Sub

    Public Shared Sub InformeVisitas(ByVal Formulario As Form, ByVal Modal As Boolean)
        Mostrar(Formulario, "Listado Visitas", Modal)
    End Sub

    Public Shared Sub InformeEmergencias(ByVal Formulario As Form, ByVal Modal As Boolean)
        Mostrar(Formulario, "Listado Emergencias", Modal)
    End Sub

End Class
