' Stand-in for the maker's AmAccPersonal.CMPersonal screen module (plain): see AmAccUtilidades.CMPantallas.
Imports AmAccUtilidades

Public Class CMPersonal
    Inherits CMPantallas

    Public Shared Sub MostrarCentros(ByVal Formulario As Form, ByVal X As Integer, ByVal Y As Integer, ByVal Modal As Boolean)
        Mostrar(Formulario, "Centros", Modal)
    End Sub

    Public Shared Sub MostrarPersonalCentros(ByVal Formulario As Form, ByVal X As Integer, ByVal Y As Integer, ByVal Modal As Boolean)
        Mostrar(Formulario, "Personal Centros", Modal)
    End Sub

    Public Shared Sub MostrarGruposPersonal(ByVal Formulario As Form, ByVal Modal As Boolean)
        Mostrar(Formulario, "Grupos de Personal", Modal)
    End Sub

    Public Shared Sub MostrarPersonal(ByVal Formulario As Form, ByVal Modal As Boolean)
        Mostrar(Formulario, "Personal", Modal)
    End Sub

    Public Shared Sub MostrarTarjetas(ByVal Formulario As Form, ByVal X As Integer, ByVal Y As Integer, ByVal Modal As Boolean)
        Mostrar(Formulario, "Dispositivos de Identificación", Modal)
    End Sub

End Class
