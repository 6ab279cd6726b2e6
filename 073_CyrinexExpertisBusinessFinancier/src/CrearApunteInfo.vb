''' <summary>
''' Serializable input for creating an entry: type, exercise, date, optional document and new
''' status, own bank, and partial-removal data.
''' </summary>
<Serializable()> Public Class CrearApunteInfo

    Public IDTipoApunte As Cyrinex.Expertis.Business.BusinessEnum.enumDiarioTipoApunte
    Public IDEjercicio As String
    Public FechaApunte As DateTime
    Public IDDocumento as nullable(of Integer)
    Public IDBancoPropio As String
    Public NuevaSituacion As nullable(of integer) ' situacion a la que pasa el prc
    Public BajaParcial AS Boolean
    Public VRCBaja As Double
End Class
