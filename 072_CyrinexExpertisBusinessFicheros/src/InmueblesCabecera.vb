' Option Compare Text makes string comparisons in this file ignore letter case. The class is the
' business object for the property header table: it registers validation tasks for mandatory data
' and duplicate identifiers, and an update task that fills in the primary key. The nested
' DataDirec class holds the parts of an address as strings.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine


Public Class InmueblesCabecera
    Inherits BusinessHelper
    ''' <summary>
    ''' The entity name is passed to the base constructor. ValidarDuplicados builds a new instance
    ''' of this class, so its Filter queries this same table.
    ''' </summary>
    Private Const cnEntidad As String = "tbInmuebleCabecera"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)

        ' These tasks are added after the base class's validation tasks and are registered in this
        ' order: mandatory data first, then the duplicate check.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDuplicados)

    End Sub


    ''' <summary>
    ''' Validamos el identificativo y la situación del inmueble, y la referencia catastral según la situación.
    ''' </summary>
    ''' <param name="data">Fila de la tabla tbInmuebleCabecera.</param>
    ''' <param name="services">ServiceProvider.</param>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDInmueble")) = 0 Then ApplicationService.GenerateError("El ID Inmueble es un dato Obligatorio.")
        If Length(data("Situacion")) = 0 Then ApplicationService.GenerateError("La situación del Inmueble es obligatoria.")

        ' Only situation 3 lets a property have no cadastral reference. Any other value, such as
        ' 1, makes the reference required.
        If data("Situacion") <> 3 Then
            If Length(data("ReferenciaCatastral")) = 0 Then ApplicationService.GenerateError("La Referencia Catastral es obligatoria.")
        End If

    End Sub

    ''' <summary>
    ''' Validación clave naturales duplicadas.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDuplicados(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' A new row, or an edited row whose identifier changed, is checked. Under Option Compare
        ' Text, string identifiers that differ only in letter case count as unchanged.
        If data.RowState = DataRowState.Added OrElse (data.RowState = DataRowState.Modified AndAlso data("IDInmueble") <> data("IDInmueble", DataRowVersion.Original)) Then
            ' A new row is not stored yet, and an edited one still holds the original identifier,
            ' so any row found with the new one belongs to another property.
            Dim dt As DataTable = New InmueblesCabecera().Filter(New FilterItem("IDInmueble", FilterOperator.Equal, data("IDInmueble")), Nothing, Nothing)
            ' The Nothing check covers Filter returning no table, which is treated the same as
            ' finding no rows.
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Identificativo de inmueble ya existe en la Base de Datos.")
            End If
        End If
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        ' The key task is added after the base class's update tasks.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' A key is assigned only when ID is empty, so an existing row keeps its key. For a new row
        ' with an empty ID, AdminData.GetAutoNumeric supplies the value.
        If Length(data("ID")) = 0 Then data("ID") = AdminData.GetAutoNumeric
    End Sub

    ''' <summary>
    ''' DataDirec is a serializable container for an address, made up only of public string fields.
    ''' Codes such as CodigoPostal are therefore stored as text, not numbers.
    ''' </summary>
    <Serializable()> _
    Public Class DataDirec
        Public TipoVia As String
        Public NombreViaPublica As String
        Public TipoEnumeracion As String
        Public NumeroCasa As String
        Public CalificadorNumero As String
        Public Bloque As String
        Public Portal As String
        Public Escalera As String
        Public PlantaPiso As String
        Public Puerta As String
        Public Complemento As String
        Public LocalidadPoblacion As String
        Public Municipio As String
        Public CodigoMunicipio As String
        Public CodigoProvincia As String
        Public CodigoPostal As String

        ''' <summary>
        ''' The parameterless constructor leaves every field as Nothing, for callers that set fields
        ''' one by one.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' The parameters follow the field order. Me. is required because each parameter has the
        ''' same name as its field and hides it.
        ''' </summary>
        Public Sub New(ByVal TipoVia As String, ByVal NombreViaPublica As String, ByVal TipoEnumeracion As String, ByVal NumeroCasa As String, ByVal CalificadorNumero As String, ByVal Bloque As String, ByVal Portal As String, ByVal Escalera As String, ByVal PlantaPiso As String, ByVal Puerta As String, ByVal Complemento As String, ByVal LocalidadPoblacion As String, ByVal Municipio As String, ByVal CodigoMunicipio As String, ByVal CodigoProvincia As String, ByVal CodigoPostal As String)
            Me.TipoVia = TipoVia
            Me.NombreViaPublica = NombreViaPublica
            Me.TipoEnumeracion = TipoEnumeracion
            Me.NumeroCasa = NumeroCasa
            Me.CalificadorNumero = CalificadorNumero
            Me.Bloque = Bloque
            Me.Portal = Portal
            Me.Escalera = Escalera
            Me.PlantaPiso = PlantaPiso
            Me.Puerta = Puerta
            Me.Complemento = Complemento
            Me.LocalidadPoblacion = LocalidadPoblacion
            Me.Municipio = Municipio
            Me.CodigoMunicipio = CodigoMunicipio
            Me.CodigoProvincia = CodigoProvincia
            Me.CodigoPostal = CodigoPostal
        End Sub

    End Class
End Class
