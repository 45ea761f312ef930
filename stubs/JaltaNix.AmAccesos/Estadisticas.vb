' Stand-in for the maker's JaltaNix.AmAccesos statistics classes: access and connection counters.
Public Class EstadisticasAcceso
    Public Property Autorizados As Long
    Public Property Denegados As Long
    Public Property NoReconocidos As Long
    Public Property NoValidos As Long
    Public Property PorcentajeAutorizados As Double
    Public Property PorcentajeDenegados As Double
    Public Property PorcentajeNoReconocidos As Double
    Public Property PorcentajeNoValidos As Double

    Public ReadOnly Property Total As Long
        Get
            Return Autorizados + Denegados + NoReconocidos + NoValidos
        End Get
    End Property

    Public Sub CalcularPorcentajes()
        PorcentajeAutorizados = Porcentaje(Autorizados, Total)
        PorcentajeDenegados = Porcentaje(Denegados, Total)
        PorcentajeNoReconocidos = Porcentaje(NoReconocidos, Total)
        PorcentajeNoValidos = Porcentaje(NoValidos, Total)
    End Sub

    Friend Shared Function Porcentaje(ByVal Parte As Long, ByVal Total As Long) As Double
        If Total = 0 Then Return 0
        Return Parte * 100.0 / Total
    End Function
End Class

Public Class EstadisticasConexion
    Public Property TestsConexion As Long
    Public Property ErroresConexion As Long
    Public Property Reseteos As Long
    Public Property Reconexiones As Long
    Public Property PorcentajeTestCorrectos As Double
    Public Property PorcentajeErroresConexion As Double

    ''' <summary>Connection tests made: the correct ones and the failed ones.</summary>
    Public ReadOnly Property Total As Long
        Get
            Return TestsConexion + ErroresConexion
        End Get
    End Property

    Public Sub CalcularPorcentajes()
        PorcentajeTestCorrectos = EstadisticasAcceso.Porcentaje(TestsConexion, Total)
        PorcentajeErroresConexion = EstadisticasAcceso.Porcentaje(ErroresConexion, Total)
    End Sub
End Class
