' Stand-in for the maker's JaltaNix.AmAccesos texts and enumerations: TextosIdioma,
' Declaraciones.eMotivoRechazo and TiposGenerales.TETerminal.
Public NotInheritable Class TextosIdioma
    Public Const MSG_ACCESO_FUERA_FECHA As String = "Tarjeta fuera de fecha"
    Public Const MSG_ACCESO_NO_ENCONTRADA As String = "Tarjeta no encontrada"
    Public Const MSG_ACCESO_NO_AUTORIZADO As String = "Acceso no autorizado"
    Public Const MSG_ACCESO_MAX_ENTRADAS As String = "Superado el máximo de entradas"
    Public Const MSG_ACCESO_MAX_TIEMPO As String = "Superado el tiempo máximo"
    Public Const MSG_ACCESO_MARGEN As String = "Fuera del margen de confianza"
    Public Const MSG_ACCESO_DIA_SEMANA As String = "Día de la semana no permitido"
    Public Const MSG_ACCESO_ENTRADA_DUPLICADA As String = "Entrada duplicada"
    Public Const MSG_ACCESO_NO_ENTRADA As String = "No consta la entrada"
    Public Const MSG_ACCESO_EXTERIOR_OBLIGATORIO As String = "Verificación exterior obligatoria"
    Public Const MSG_ACCESO_HUELLA_NO_REGISTRADA As String = "Huella no registrada"
    Public Const MSG_ACCESO_HUELLA_NO_DETECTADA As String = "Huella no detectada"
End Class

Public NotInheritable Class Declaraciones
    ''' <summary>Why an access was rejected (Fichajes.MotivoRechazo); 0 = authorised.</summary>
    Public Enum eMotivoRechazo As Integer
        NINGUNO = 0
        FUERA_DE_FECHA
        NO_ENCONTRADA
        NO_AUTORIZADO
        FUERA_DE_ALTA_VIAJE
        MAXIMO_ENTRADAS
        MAXIMO_TIEMPO
        NO_MARGEN
        DIA_NO_PERMITIDO
        DUPLICADO
        NO_ENTRADA
        VERIFICACION_EXTERIOR
        HUELLA_NO_REGISTRADA
        HUELLA_NO_DETECTADA
    End Enum
End Class

Public NotInheritable Class TiposGenerales
    ''' <summary>Kind of control point (Terminales.TipoTerminal).</summary>
    Public Enum TETerminal As Byte
        None = 0
        AccesoEntrada
        AccesoSalida
        AccesoTelefonico
        BiometricoEntrada
        BiometricoSalida
        EntradaSalidaManual
        PuntoAcceso
        MixtoOAINT
        MixtoODAT
        Bidireccional
        TercerasPartes
        PuertasCorrederas
        RELE_TX485
        RELE_SSBIO
        RELE_CBTEC
        RELE_RS232
        RELE_SyleTia2
    End Enum
End Class
