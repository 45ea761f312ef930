' Stand-in for the maker's AMUtilidades library (plain): the classes that the program declares
' and creates; none of their members is called.
Public Class CFunciones
End Class

Public Class CSQLSERVER
End Class

''' <summary>Stand-in for the maker's update service, a server that can't be had here: it finds
''' no version newer than the one installed.</summary>
Public Class CActualizaciones

    ''' <summary>The newer version of the program that the service offers; "" when there is none.</summary>
    Public Function BuscarVersionNueva(ByVal Programa As String, ByVal VersionInstalada As String) As String
        Return ""
    End Function

End Class
