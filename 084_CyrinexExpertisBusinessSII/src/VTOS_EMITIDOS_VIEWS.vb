' Names the database views for issued collections: header views and rows to declare.
Imports Cyrinex.Expertis.Engine.DAL
Public Module VTOS_EMITIDOS_VIEWS
    Public CabeceraAltas As String = "vSIIDatosGeneralesCabecera"
    Public CabeceraConsultaSII As String = "vSIICabeceraConsultaSII"
    Public RegistrosDeclarar As String = "vSIICobros"
End Module
