' Holds the database view names read by the SII received-payments code.
Option Compare Text
Public Module VTOS_RECIBIDOS_VIEWS
    Public CabeceraAltas As String = "vSIIDatosGeneralesCabecera"
    Public CabeceraConsultaSII As String = "vSIICabeceraConsultaSII"
    Public RegistrosDeclarar As String = "vSIIPagos"
End Module
