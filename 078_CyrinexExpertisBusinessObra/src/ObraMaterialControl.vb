' Handles project material control lines stored in tbObraMaterialControl, with `Option Compare
' Text` making string comparisons in this file case-insensitive, such as the column-name check in
' CalcularImporte. Deleting a line first rejects lines that belong to a grouped report. It then
' updates the purchase delivery note, deletes and marks the row, and finally pushes the deleted
' lines to the project header. New lines get an auto-numbered key, and validation checks the
' project. The column rules chain tasks on the current record: a change of project, job, material,
' date, warehouse, quantity, price or discount refreshes dependent fields and tariffs, then
' recomputes the amount through GeneralObras.CalcularImporte.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Partial Class ObraMaterialControl
    Inherits BusinessHelper

#Region " Declaraciones Privadas "

    ''' <summary>
    ''' Entity name handed to the base constructor; it ties this helper to its table.
    ''' </summary>
    Private Const cnEntidad As String = "tbObraMaterialControl"

#End Region 'Declaraciones Privadas

#Region " Constructor "

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region 'Constructor

#Region " Propiedades "
    ''' <summary>
    ''' Names ObraCabecera as the object that updates of these lines are delegated on; a new
    ''' business object is created on every read.
    ''' </summary>
    Public Overrides ReadOnly Property UpdateDelegatedOn() As BusinessHelper
        Get
            Return CreateBusinessObject("ObraCabecera")
        End Get
    End Property
#End Region 'Propiedades

#Region " Métodos públicos "
    ''' <summary>
    ''' Order matters: the grouped-report check runs first, before the delivery note or the row is
    ''' touched. The header update runs last, after the row is deleted and marked.
    ''' </summary>
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)

        deleteProcess.AddTask(Of DataRow)(AddressOf ValidarParteAgrupadoMaterial)
        deleteProcess.AddTask(Of DataRow)(AddressOf Cyrinex.Expertis.Business.Obra.GeneralObras.ActualizarAlbaranCompra)
        deleteProcess.AddTask(Of DataRow)(AddressOf Cyrinex.Expertis.Business.General.Comunes.DeleteEntityRow)
        deleteProcess.AddTask(Of DataRow)(AddressOf Cyrinex.Expertis.Business.General.Comunes.MarcarComoEliminado)
        deleteProcess.AddTask(Of DataRow)(AddressOf ActualizarCabecera)
    End Sub
    ''' <summary>
    ''' Only tables that carry the IDParteAgrupadoMat column are checked; any non-empty value there
    ''' raises the error and blocks deleting the line.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub ValidarParteAgrupadoMaterial(ByVal data As DataRow, ByVal services As ServiceProvider)
        If (data.Table.Columns.Contains("IDParteAgrupadoMat")) Then
            If Length(data("IDParteAgrupadoMat")) > 0 Then
                ApplicationService.GenerateError("No se puede borrar la línea. Forma parte de un Parte Agrupado.")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads the header row for the deleted line's project and places the whole table of lines
    ''' under the "ObraMaterialControl" key of the package as deleted data. It then submits the
    ''' package so the header is updated together with the deletion.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub ActualizarCabecera(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim bSel As New ObraCabecera
        Dim dtObra As DataTable

        dtObra = bSel.SelOnPrimaryKey(data("IdObra"))

        Dim pack As New UpdatePackage(dtObra)
        pack.DeletedData("ObraMaterialControl") = data.Table

        BusinessHelper.UpdatePackage(pack)
    End Sub

    ''' <summary>
    ''' On add-new, the base tasks run first and then the default values are filled.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)

        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub
    ''' <summary>
    ''' Delegates to AsignarClavePrimaria through ProcessServer, so key assignment can also be run
    ''' as a task on its own.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarClavePrimaria, data, services)
    End Sub
    ''' <summary>
    ''' The line key IDLineaMaterialControl comes from AdminData.GetAutoNumeric rather than from the
    ''' caller.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("IDLineaMaterialControl") = AdminData.GetAutoNumeric()
    End Sub

    ''' <summary>
    ''' Adds the project check after the base validation tasks.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDObra)
    End Sub
#End Region 'Métodos Públicos 

#Region " Métodos Generador de Reglas "

    ''' <summary>
    ''' Each column maps to one handler. The seven price, quantity, valuation-unit and discount
    ''' columns share CalcularImporte, so any of them triggers an amount recomputation.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        'como GetBusinessRules es "Overridable" tendremos que heredar y crear uno propio

        Dim oBrs As BusinessRules

        'aqui creamos el generador de reglas y le decimos que vamos a añadir las siguientes:
        oBrs = New BusinessRules

        '---------------------------------------------------------------------
        '### Al cambiar la IDObra
        oBrs.Add("IDObra", AddressOf CambioIDObra)

        '---------------------------------------------------------------------
        '### Al cambiar la IDTrabajo
        oBrs.Add("IDTrabajo", AddressOf CambioIDTrabajo)

        '---------------------------------------------------------------------
        '### Al cambiar la IDMaterial
        oBrs.Add("IDMaterial", AddressOf CambioMaterial)

        oBrs.Add("Fecha", AddressOf CambioFecha)
        oBrs.Add("IDAlmacen", AddressOf CambioIDAlmacen)

        oBrs.Add("PrecioRealMatA", AddressOf CalcularImporte)
        oBrs.Add("PrecioVentaA", AddressOf CalcularImporte)
        oBrs.Add("QReal", AddressOf CalcularImporte)
        oBrs.Add("UDValoracion", AddressOf CalcularImporte)
        oBrs.Add("Dto1", AddressOf CalcularImporte)
        oBrs.Add("Dto2", AddressOf CalcularImporte)
        oBrs.Add("Dto3", AddressOf CalcularImporte)

        oBrs.Add("IDLineaMaterial", AddressOf CambioIDLineaMaterial)

        Return oBrs
    End Function

#Region " Código asociado al cambio de campo "

    ''' <summary>
    ''' Writes the new project and clears the job, job code and material line, since those belong to
    ''' the previous project. The clearing happens before the existence check, so it stands even
    ''' when the check then raises an error.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub CambioIDObra(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dtObra As DataTable
        Dim bsObra As BusinessHelper

        ' Rellenamos el dato del Registro Actual y las referencias asociadas
        data.Current.Item(data.ColumnName) = data.Value
        data.Current.Item("IDTrabajo") = DBNull.Value
        data.Current.Item("CodTrabajo") = DBNull.Value
        data.Current.Item("IDLineaMaterial") = DBNull.Value

        'Comprobamos que existe la obra
        If Length(data.Current.Item("IDObra")) Then
            bsObra = BusinessHelper.CreateBusinessObject("ObraCabecera")
            dtObra = bsObra.SelOnPrimaryKey(data.Current.Item("IDObra"))
            If dtObra Is Nothing OrElse dtObra.Rows.Count = 0 Then
                ApplicationService.GenerateError("El Proyecto | no existe.", Quoted(CType(data.Value, String)))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the job and clears the material line, then looks the job up in tbObraTrabajo by a
    ''' numeric filter. An unknown job raises an error. Otherwise ComprobarTTerminado runs on the
    ''' job row, and the project sync, obra-material data and billing flag are only applied when
    ''' that task returns at least one row.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub CambioIDTrabajo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dtTrabajo As DataTable
        Dim dtTrabajoTerm As DataTable

        ' Rellenamos el dato del Registro Actual y las referencias asociadas
        data.Current.Item(data.ColumnName) = data.Value
        data.Current.Item("IDLineaMaterial") = DBNull.Value
        If Length(data.Current.Item(data.ColumnName)) > 0 Then

            'Comprobamos que existe el trabajo
            dtTrabajo = AdminData.GetData("tbObraTrabajo", New Cyrinex.Expertis.Engine.NumberFilterItem("IDTrabajo", data.Current.Item(data.ColumnName)))
            If dtTrabajo Is Nothing OrElse dtTrabajo.Rows.Count = 0 Then
                ApplicationService.GenerateError("El Trabajo '|' no existe.", data.Value)
            Else

                'Comprobamos que el trabajo no esté terminado
                dtTrabajoTerm = ProcessServer.ExecuteTask(Of DataRow, DataTable)(AddressOf GeneralObras.ComprobarTTerminado, dtTrabajo.Rows(0), services)

                If Not dtTrabajoTerm Is Nothing AndAlso dtTrabajoTerm.Rows.Count > 0 Then
                    '(una incidencia no selecciona por FLT pq. al aceptar desde la ventana
                    'de FLT el trabajo ya fue seleccionado)

                    If Length(data.Current.Item("IDObra")) = 0 OrElse data.Current.Item("IDObra") <> dtTrabajoTerm.Rows(0).Item("IDObra") Then
                        data.Current.Item("IDObra") = dtTrabajoTerm.Rows(0).Item("IDObra")
                        data.Current.Item("NObra") = dtTrabajoTerm.Rows(0).Item("NObra")
                    End If

                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GetDatosObraMaterial, data.Current, services)

                    ' Facturable is copied only when no material line is linked and the job's
                    ' billing type equals enumotTipoFacturacion.Facturable.
                    If Length(data.Current.Item("IDLineaMaterial")) = 0 AndAlso _
                        dtTrabajoTerm.Rows(0).Item("TipoFacturacion") = enumotTipoFacturacion.Facturable Then
                        data.Current.Item("Facturable") = dtTrabajoTerm.Rows(0).Item("Facturable")
                    End If

                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' For a non-empty material, data.Current is replaced by the accessor ObtenerDatosArticulo
    ''' returns, so every later step works on that object. An inactive article raises an error. An
    ''' empty value clears the description and material line but leaves IDMaterial itself unwritten.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub CambioMaterial(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            data.Current.Item(data.ColumnName) = data.Value
            data.Current = ProcessServer.ExecuteTask(Of IPropertyAccessor, IPropertyAccessor)(AddressOf Business.Negocio.Articulo.ObtenerDatosArticulo, data.Current, services)
            If Not data.Current.Item("Activo") Then ApplicationService.GenerateError("El material | no está activo.", data.Value)
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GetDatosObraMaterial, data.Current, services)
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GetTarifaCosteArticulo, data.Current, services)
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GetTarifaCliente, data, services)
            Dim dataImporte As New GeneralObras.DatosCalcularImporte(data.Current, GeneralObras.enumTipoImporte.enumControl)
            ProcessServer.ExecuteTask(Of GeneralObras.DatosCalcularImporte)(AddressOf GeneralObras.CalcularImporte, dataImporte, services)
        Else
            data.Current.Item("DescMaterial") = DBNull.Value
            data.Current.Item("IDLineaMaterial") = DBNull.Value
        End If
    End Sub

    ''' <summary>
    ''' A non-empty value that is not a date is rejected. An empty value is accepted and written, so
    ''' the cost tariff then falls back to today's date.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub CambioFecha(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 AndAlso Not IsDate(data.Value) Then
            ApplicationService.GenerateError("El valor de la fecha no es válido.")
        Else
            data.Current.Item(data.ColumnName) = data.Value
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GetTarifaCosteArticulo, data.Current, services)
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GetTarifaCliente, data, services)
            Dim dataImporte As New GeneralObras.DatosCalcularImporte(data.Current, GeneralObras.enumTipoImporte.enumControl)
            ProcessServer.ExecuteTask(Of GeneralObras.DatosCalcularImporte)(AddressOf GeneralObras.CalcularImporte, dataImporte, services)
        End If
    End Sub

    ''' <summary>
    ''' An empty warehouse is ignored entirely and the column keeps its old value. A warehouse
    ''' change refreshes the cost tariff and amount but not the customer tariff.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub CambioIDAlmacen(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If (Length(data.Value) > 0) Then
            data.Current.Item(data.ColumnName) = data.Value
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GetTarifaCosteArticulo, data.Current, services)
            Dim dataImporte As New GeneralObras.DatosCalcularImporte(data.Current, GeneralObras.enumTipoImporte.enumControl)
            ProcessServer.ExecuteTask(Of GeneralObras.DatosCalcularImporte)(AddressOf GeneralObras.CalcularImporte, dataImporte, services)
        End If
    End Sub

    ''' <summary>
    ''' Empty values are ignored and non-numeric ones raise an error. For QReal the sign is set
    ''' aside, so the cost tariff is looked up on the absolute quantity and the sign restored: -4 is
    ''' priced as 4 and stored as -4. Other columns skip the tariffs and only recompute the amount.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub CalcularImporte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim signo As Boolean

        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                data.Current.Item(data.ColumnName) = data.Value

                If data.ColumnName = "QReal" Then
                    signo = IIf(data.Current.Item(data.ColumnName) < 0, True, False)
                    data.Current.Item(data.ColumnName) = System.Math.Abs(data.Current.Item(data.ColumnName))
                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GetTarifaCosteArticulo, data.Current, services)
                    If signo Then data.Current.Item(data.ColumnName) = -data.Current.Item(data.ColumnName)
                    ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GetTarifaCliente, data, services)
                End If

                Dim dataImporte As New GeneralObras.DatosCalcularImporte(data.Current, GeneralObras.enumTipoImporte.enumControl)
                ProcessServer.ExecuteTask(Of GeneralObras.DatosCalcularImporte)(AddressOf GeneralObras.CalcularImporte, dataImporte, services)
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub

#End Region

#End Region 'Métodos Generador de Reglas 

#Region " Métodos Privados "

    ''' <summary>
    ''' Runs only when both quantity and material are set. A missing date defaults to today, and a
    ''' null warehouse becomes an empty string through concatenation.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub GetTarifaCosteArticulo(ByVal data As IPropertyAccessor, ByVal services As ServiceProvider)

        If Length(data.Item("QReal")) > 0 AndAlso Length(data.Item("IDMaterial")) > 0 Then
            Dim dataTarifa As New Negocio.DataCalculoTarifaComercial(data.Item("IDMaterial"), data.Item("QReal"), Nz(data.Item("Fecha"), Date.Today), data.Item("IDAlmacen") & String.Empty)

            ProcessServer.ExecuteTask(Of Negocio.DataCalculoTarifaComercial)(AddressOf Negocio.ProcesoComercial.TarifaCosteArticulo, dataTarifa, services)

            ' Only a positive cost replaces PrecioRealMatA, so a zero result keeps the price
            ' already on the line.
            If dataTarifa.DatosTarifa.PrecioCosteA > 0 Then
                data.Item("PrecioRealMatA") = dataTarifa.DatosTarifa.PrecioCosteA
            End If
        End If

    End Sub

    ''' <summary>
    ''' Lines linked to a material line keep their sale data; the customer tariff is fetched only
    ''' when IDLineaMaterial is empty.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub GetTarifaCliente(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Current.Item("IDLineaMaterial")) = 0 Then
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GeneralObras.GetTarifaCliente, data, services)
        End If
    End Sub

#End Region

#Region " Clases adicionales "

    ''' <summary>
    ''' Serializable carrier of job-material data. One constructor takes job and material and leaves
    ''' the nullable IDLineaMaterial as Nothing; the other takes only the material line ID.
    ''' </summary>
    <Serializable()> _
    Public Class DatosObraMaterial
        Public IDTrabajo As Integer
        Public IDMaterial As String

        Public DescMaterial As String
        Public IDAlmacen As String
        Public IDLineaMaterial As Nullable(Of Integer)
        Public PrecioVentaA As Double
        Public DtoVenta1 As Double
        Public DtoVenta2 As Double
        Public DtoVenta3 As Double
        Public Facturable As Boolean

        Public Sub New(ByVal IDTrabajo As Integer, ByVal IDMaterial As String)
            Me.IDTrabajo = IDTrabajo
            Me.IDMaterial = IDMaterial
        End Sub

        Public Sub New(ByVal IDLineaMaterial As Integer)
            Me.IDLineaMaterial = IDLineaMaterial
        End Sub
    End Class
#End Region

End Class
