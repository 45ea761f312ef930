' Stand-in for the maker's AMUsuarios library. There is no sign-in here: the user is the
' system's user. CUsuarios keeps the company the user works in.
Imports AMTiposBases

Public Class CUsuarios

    Public Property Nombre As String = Environment.UserName
    Public Property NombreEmpresa As String = ""
    Public Property AñoEmpresa As String = ""
    Public Property NúmeroEmpresa As String = ""

    ''' <summary>Takes the company that the user works in; Nothing leaves none.</summary>
    Public Sub EstablecerEmpresa(ByVal Empresa As CEmpresa)
        If Empresa Is Nothing Then Empresa = New CEmpresa
        NombreEmpresa = Empresa.Nombre
        AñoEmpresa = Empresa.Año
        NúmeroEmpresa = Empresa.Número
    End Sub

End Class
