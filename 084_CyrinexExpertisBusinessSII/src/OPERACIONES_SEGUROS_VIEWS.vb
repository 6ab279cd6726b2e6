''' <summary>
''' Names of insurance-operations database views; the cancellation and query steps filter BajaSII
''' and CabeceraConsultaSII.
''' </summary>
Public Module OPERACIONES_SEGUROS_VIEWS
    Public CabeceraAltas As String = "vSIICabeceraAltas"
    Public CabeceraModif As String = "vSIICabeceraModificaciones"
    Public CabeceraConsultaSII As String = "vSIICabeceraConsultaSII"
    Public RegistrosDeclarar As String = "vSIIOperacionesSeguros"
    Public BajaSII As String = "vSIIOperacionesSegurosBajaSII"
End Module
