' Option Compare Text makes every string comparison in this file case-insensitive. The file
' extends the work business class with serializable parameter records for its processes, two
' billing tasks that copy a client's payment data onto a work's billing rows and sales delivery
' notes, and a task that builds a template work for a work type, and it defines the work
' characteristic entity. GenerarObraModelo opens a transaction, inserts the template header, then
' passes the same type filter to GenerarObraModeloTrabajo, which adds one job per subtype of that
' type. It then links the template back to the type and commits, or rolls back on any exception.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Negocio

Partial Public Class ObraCabecera
  Inherits BusinessHelper


#Region "Definiciones auxiliares"

#Region "Registro para el proceso 'Generar Obra desde Presupuesto'"

  ''' <summary>
  ''' The two constructors serve two cases: one identifies a new work by counter and number, the
  ''' other targets an existing IDObra together with StDatos. Fields that a constructor does not set
  ''' keep their defaults (0 or Nothing).
  ''' </summary>
  <Serializable()> _
  Public Class DatosGenerarObraDesdePresupuesto
    Public IDPresup As Int32
    Public IDContador As String
    Public IDClase As enumClaseObra
    Public NObra As String
    Public StDatos As ObraPresupCabecera.datosConceptosNoExistentes
    Public IDObra As Int32

    Public Sub New(ByVal IDPresup As Int32, ByVal IDContador As String, ByVal IDClase As enumClaseObra, ByVal NObra As String)
      Me.IDPresup = IDPresup
      Me.IDContador = IDContador
      Me.IDClase = IDClase
      Me.NObra = NObra
    End Sub

    Public Sub New(ByVal IDPresup As Int32, ByVal IDObra As Int32, ByVal IDClase As enumClaseObra, ByVal StDatos As ObraPresupCabecera.datosConceptosNoExistentes)
      Me.IDPresup = IDPresup
      Me.IDObra = IDObra
      Me.IDClase = IDClase
      Me.StDatos = StDatos
    End Sub
  End Class

#End Region

#Region "Clase para recuperar la cabecera de la Obra"
  <Serializable()> _
  Public Class ResultObraCabecera
    Public IDObra As Int32
    Public NObra As String
  End Class
#End Region

#Region "Popiedad de la colección"

  ''' <summary>
  ''' The constructor fills only the identifiers and Facturable; IDArticulo, IDCContable, IDAlmacen,
  ''' datos and UserName are left for the caller to set.
  ''' </summary>
  <Serializable()> _
  Public Class datosConceptos
    Public IDPresup As Int32
    Public IDTrabajoPresup As Int32
    Public IDObra As Int32
    Public IDTrabajo As Int32
    Public IDArticulo As String
    Public IDCContable As String
    Public IDAlmacen As String
    Public Facturable As Boolean
    Public datos As DataTable
    Public UserName As String

    Public Sub New(ByVal IDPresup As Int32, ByVal IDTrabajoPresup As Int32, ByVal IDObra As Int32, ByVal IDTrabajo As Int32, ByVal Facturable As Boolean)
      Me.IDPresup = IDPresup
      Me.IDTrabajoPresup = IDTrabajoPresup
      Me.IDObra = IDObra
      Me.IDTrabajo = IDTrabajo
      Me.Facturable = Facturable
    End Sub
  End Class

#End Region

#Region "Clase auxiliar para distintos SPs"

  Public Class datosspGenerarObraMaterial
    Public IDObra, IDLineaMaterial, IDTrabajo As Int32
    Public IDMaterial, IDAlmacen As String
    Public CCVenta, CCCompra, IDUDInterna, IDUDCompra, IDUDVenta As String
    Public UserName As String
    Public Facturable As Boolean

    ''' <summary>
    ''' Builds one material line from a source row in two lookups. Article data is read through
    ''' ObtenerDatosArticulo, then the accounting accounts come from GetCuentasContables, using the
    ''' client that the first lookup returned.
    ''' </summary>
    Public Sub New(ByVal data As datosConceptos, ByVal dr As DataRow, ByVal services As ServiceProvider)
      Me.IDObra = data.IDObra
      Me.UserName = data.UserName
      ' The row must hold a non-null IDLineaMaterial, because the value is converted to Int32 and
      ' DBNull cannot be.
      Me.IDLineaMaterial = dr("IDLineaMaterial")
      Me.IDTrabajo = data.IDTrabajo

      Dim ps As IPropertyAccessor
      ps = New DataRowPropertyAccessor(dr)

      Dim RuleData As New BusinessRuleData
      ' Current is assigned before ps is reassigned on the next call, so the rule still reads the
      ' accessor over the original row.
      RuleData.Current = ps
      RuleData.Context = New BusinessData

      ps = ProcessServer.ExecuteTask(Of IPropertyAccessor, IPropertyAccessor)(AddressOf Articulo.ObtenerDatosArticulo, ps, services)

      ' Concatenating with String.Empty turns DBNull or Nothing into an empty string, so missing
      ' values never reach these String fields as nulls.
      Me.IDAlmacen = ps("IDAlmacen") & String.Empty
      Me.IDUDInterna = dr("IDUDInterna") & String.Empty
      Me.IDUDCompra = dr("IDUDCompra") & String.Empty
      Me.IDUDVenta = dr("IDUDVenta") & String.Empty
      Me.Facturable = data.Facturable
      Me.IDMaterial = dr("IDMaterial") & String.Empty
      ' Blanking the accounts in the row lets the rule on GetCuentasContables start from empty
      ' values. The column checks avoid an exception on tables that lack these columns.
      If dr.Table.Columns.Contains("CCVenta") Then
        dr("CCVenta") = String.Empty
      End If
      If dr.Table.Columns.Contains("CCCompra") Then
        dr("CCCompra") = String.Empty
      End If

      ' The client id comes from the article lookup result, not from the source row.
      RuleData.Context("IDCliente") = ps("IDCliente")

      ps = ProcessServer.ExecuteTask(Of BusinessRuleData, IPropertyAccessor)(AddressOf ObraMaterial.GetCuentasContables, RuleData, services)
      Me.CCVenta = CStr(ps("CCVenta") & String.Empty)
      Me.CCCompra = CStr(ps("CCCompra") & String.Empty)
    End Sub
  End Class

#End Region

#Region "Clase para el proceso de Recálculo de la Obra"
#If False Then
  <Serializable()> _
  Public Class datosRecalculoObra
    Public IDObra As Int32
    Public NombreProcedimiento As String

    Public Sub New(ByVal IDObra As Int32, ByVal NombreProcedimiento As String)
      Me.IDObra = IDObra
      Me.NombreProcedimiento = NombreProcedimiento
    End Sub
  End Class
#End If
#End Region

#Region "Clase para el proceso de Cambio de Datos del Cliente"
  ''' <summary>
  ''' Parameters shared by the billing tasks below, which copy the client's payment, currency and
  ''' condition data onto a work's billing rows and delivery notes.
  ''' </summary>
  <Serializable()> _
  Public Class dataCambiarDatosCliente
    Public IDObra As Int32
    Public IDCliente As String
    Public IDFormaPago As String
    Public IDCondicionPago As String
    Public IDDiaPago As String
    Public IDCondicionEnvio As String
    Public IDMoneda As String
    Public FacturarTasaResiduos As Boolean
    Public AlbaranValorado As Boolean
    Public TipoGeneracionSeguros As Int32
    Public IDClienteBanco As Integer
    Public CondPortesCliente As Boolean

    Public Sub New(ByVal IDObra As Int32, ByVal IDCliente As String, ByVal IDFormaPago As String, ByVal IDCondicionPago As String, ByVal IDDiaPago As String, ByVal IDCondicionEnvio As String, ByVal IDMoneda As String, ByVal FacturarTasaResiduos As Boolean, ByVal AlbaranValorado As Boolean, ByVal TipoGeneracionSeguros As Int32, ByVal IDClienteBanco As Integer, ByVal CondPortesCliente As Boolean)
      Me.IDObra = IDObra
      Me.IDCliente = IDCliente
      Me.IDFormaPago = IDFormaPago
      Me.IDCondicionPago = IDCondicionPago
      Me.IDDiaPago = IDDiaPago
      Me.IDCondicionEnvio = IDCondicionEnvio
      Me.IDMoneda = IDMoneda
      Me.FacturarTasaResiduos = FacturarTasaResiduos
      Me.AlbaranValorado = AlbaranValorado
      Me.TipoGeneracionSeguros = TipoGeneracionSeguros
      ' A value of -1 leaves IDClienteBanco at 0. CambiarDatosObraTrabajoFacturacion then writes
      ' DBNull for it, because it only copies values greater than 0.
      If IDClienteBanco <> -1 Then
        Me.IDClienteBanco = IDClienteBanco
      End If
      Me.CondPortesCliente = CondPortesCliente
    End Sub
  End Class
#End Region

#Region "Clases para la Obra Modelo"
  <Serializable()> _
  Public Class DataObraModelo
    Public IDObra As String
    Public fTipo As Filter

    Public Sub New(ByVal IDObra As Int32, ByVal fTipo As Filter)
      Me.IDObra = IDObra
      Me.fTipo = fTipo
    End Sub
  End Class

#End Region


#End Region

#Region "Tareas de Facturación"

#Region "Cambiar Datos Cliente Trabajo Facturación"
  ''' <summary>
  ''' Loads every billing row of the work, overwrites its payment and currency fields, and saves all
  ''' rows in one package. When the work has no billing rows, nothing is saved.
  ''' </summary>
  <Task()> Public Shared Sub CambiarDatosObraTrabajoFacturacion(ByVal data As dataCambiarDatosCliente, ByVal services As ServiceProvider)
    Dim dtFacturaciones As DataTable = New ObraTrabajoFacturacion().Filter(New NumberFilterItem("IDObra", data.IDObra))
    If Not IsNothing(dtFacturaciones) AndAlso dtFacturaciones.Rows.Count > 0 Then
      Dim dr As DataRow
      For Each dr In dtFacturaciones.Select()
        dr.Item("IDFormaPago") = data.IDFormaPago
        dr.Item("IDMoneda") = data.IDMoneda
        ' Example: IDClienteBanco 37 is stored as is, while 0 (the value left by -1 in the
        ' constructor) clears the bank.
        If data.IDClienteBanco > 0 Then
          dr.Item("IDClienteBanco") = data.IDClienteBanco
        Else
          dr.Item("IDClienteBanco") = DBNull.Value
        End If
        dr.Item("IDCondicionPago") = data.IDCondicionPago
        dr.Item("IDDiaPago") = data.IDDiaPago
      Next
      UpdatePackage(New UpdatePackage(dtFacturaciones))
    End If
  End Sub
#End Region

#Region "Cambiar Datos Cliente Albaranes"
  ''' <summary>
  ''' Updates the work's delivery note lines and the headers they belong to. Only headers get the
  ''' new client and currency; lines get payment fields only.
  ''' </summary>
  <Task()> Public Shared Sub CambiarDatosAlbaranVenta(ByVal data As dataCambiarDatosCliente, ByVal services As ServiceProvider)
    Dim f As New Filter(FilterUnionOperator.Or)
    Dim dtAlbaranLineas As DataTable = New AlbaranVentaLinea().Filter(New NumberFilterItem("IDObra", data.IDObra))
    If Not IsNothing(dtAlbaranLineas) AndAlso dtAlbaranLineas.Rows.Count > 0 Then
      Dim drAlbaranLinea As DataRow
      For Each drAlbaranLinea In dtAlbaranLineas.Select()
        drAlbaranLinea.Item("IDFormaPago") = data.IDFormaPago
        drAlbaranLinea.Item("IDCondicionPago") = data.IDCondicionPago
        ' One OR item is added per line, so repeated notes produce duplicate items. Example: lines
        ' on notes 10, 10 and 12 give "10 or 10 or 12", which matches two headers.
        f.Add(New NumberFilterItem("IDAlbaran", drAlbaranLinea.Item("IDAlbaran")))
      Next
      Dim oNeg As New AlbaranVentaCabecera
      Dim dtAlbaranCabecera As DataTable = oNeg.Filter(f)
      If Not IsNothing(dtAlbaranCabecera) AndAlso dtAlbaranCabecera.Rows.Count > 0 Then
        Dim dr As DataRow
        For Each dr In dtAlbaranCabecera.Select()
          dr.Item("IDCliente") = data.IDCliente
          dr.Item("IDFormaPago") = data.IDFormaPago
          dr.Item("IDCondicionPago") = data.IDCondicionPago
          dr.Item("IDMoneda") = data.IDMoneda
        Next
        ' Headers and lines go in one package through one Update. If no header is found, the
        ' edited lines are not saved.
        Dim oUpPack As New UpdatePackage
        oUpPack.Add(dtAlbaranCabecera)
        oUpPack.Add(dtAlbaranLineas)
        oNeg.Update(oUpPack)
      End If
    End If
  End Sub
#End Region

#End Region

#Region "Generar Obra Modelo"
  ''' <summary>
  ''' Checks run in order: an empty type raises the first error, an unknown type raises the second,
  ''' and only then does the transaction-wrapped generation run.
  ''' </summary>
  <Task()> Public Shared Sub GenerarObraModelo(ByVal IDTipoObra As String, ByVal services As ServiceProvider)
    If Length(IDTipoObra) > 0 Then
      Dim oTO As New ObraTipo
      Dim Filtro As New Filter
      Filtro.Add("IDTipoObra", FilterOperator.Equal, IDTipoObra)
      Dim dt As DataTable = oTO.Filter(Filtro, , "IDTipoObra, DescTipoObra, IDObraModelo")

      If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

        Try
          ' Header, jobs and the type's link are written inside one transaction, so any exception
          ' below rolls all of them back together.
          ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)
          'Generar Obra Modelo
          Dim oObra As New ObraCabecera
          Dim dtObra As DataTable = oObra.AddNew
          Dim drNewObra As DataRow = dtObra.NewRow
          drNewObra("IDObra") = AdminData.GetAutoNumeric
          ' With Y as the current year, the start and work dates are 1 January of Y and the end
          ' date is 1 January of Y+10.
          drNewObra("FechaInicio") = New Date(Date.Today.Year, 1, 1)
          drNewObra("FechaFin") = New Date(Date.Today.Year + 10, 1, 1)
          drNewObra("FechaObra") = New Date(Date.Today.Year, 1, 1)
          drNewObra("Estado") = enumocEstado.Presupuesto
          drNewObra("IDClase") = enumClaseObra.Contador
          drNewObra("SeguroCambio") = False
          drNewObra("TipoMnto") = enumTipoObra.Replanteable
          drNewObra("IDContador") = DBNull.Value

          ' Example: type "ABC" gives the number "ABC_MODELO", and the description gets "MODELO: "
          ' before the type's description.
          drNewObra("NObra") = IDTipoObra & "_MODELO"
          drNewObra("DescObra") = "MODELO: " & dt.Rows(0).Item("DescTipoObra")
          drNewObra("IdTipoObra") = IDTipoObra
          drNewObra("Texto") = "Es la obra modelo para el Tipo de Obra " & IDTipoObra & "(" & dt.Rows(0).Item("DescTipoObra") & ")"
          dtObra.Rows.Add(drNewObra)
          oObra.Update(dtObra)

          'Generar Trabajos de inversión de la Obra Modelo
          Dim d As New DataObraModelo(dtObra.Rows(0).Item("IDObra"), Filtro)
          ProcessServer.ExecuteTask(Of DataObraModelo)(AddressOf GenerarObraModeloTrabajo, d, services)

          ' Storing the new IDObra in the type's IDObraModelo links the type to its template. This
          ' update runs inside the same transaction.
          dt.Rows(0).Item("IDObraModelo") = dtObra.Rows(0).Item("IDObra")
          oTO.Update(dt)

          ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)

        Catch ex As Exception
          ' After rollback, the exception message is rethrown through GenerateError, whose two "|"
          ' markers take the new line and the message.
          ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.RollbackTransaction, True, services)
          ApplicationService.GenerateError("Se ha producido un error en la generación de la Obra Modelo:||", vbNewLine, ex.Message)
        End Try
      Else
        ApplicationService.GenerateError("El Tipo de Obra '|' no se encuentra registrado en la Base de Datos.", IDTipoObra)
      End If
    Else
      ApplicationService.GenerateError("No se ha indicado un Tipo de Obra para generar el modelo.")
    End If
  End Sub

  ''' <summary>
  ''' Creates one job for each subtype row matched by data.fTipo, each with its own autonumeric
  ''' IDTrabajo, and inserts them all with a single Update at the end.
  ''' </summary>
  <Task()> Public Shared Sub GenerarObraModeloTrabajo(ByVal data As DataObraModelo, ByVal services As ServiceProvider)
    Dim dt As DataTable = New ObraSubtipoTrabajo().Filter(data.fTipo, , "IDTipoObra, IDTipoTrabajo, IDSubTipoTrabajo")
    If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
      If Not dt.Columns.Contains("IDObra") Then
        dt.Columns.Add("IDObra", GetType(Int32))
      End If
      Dim oT As New ObraTrabajo
      Dim dtT As DataTable = oT.AddNew

      Dim drStru As DataRow
      For Each d As DataRow In dt.Rows
        drStru = dtT.NewRow()
        drStru("IDTrabajo") = AdminData.GetAutoNumeric
        drStru("IDObra") = data.IDObra
        drStru("IDTipoObra") = d("IDTipoObra")
        drStru("IDTipoTrabajo") = d("IDTipoTrabajo")
        drStru("IDSubTipoTrabajo") = d("IDSubTipoTrabajo")

        Dim ob As New BusinessData
        ' The rule receives the jobs table built so far, so it can see the jobs already added in
        ' this loop.
        ob.Item("dtTrabajos") = dtT
        ' The subtype rule runs before the fixed assignments below, so Facturable, QPrev 1 and
        ' Estado Vigente overwrite anything the rule set for those columns.
        drStru = oT.ApplyBusinessRule("IDSubTipoTrabajo", drStru("IDSubTipoTrabajo"), drStru, ob)

        drStru("Facturable") = True
        drStru("QPrev") = 1
        drStru("Estado") = enumotEstado.Vigente

        Dim e As New ObraSubtipoTrabajo.stObtenerTrabajoInversion
        e.IDTipoObra = drStru("IDTipoObra")
        e.IDTipoTrabajo = drStru("IdTipoTrabajo")
        e.IDSubtipoTrabajo = drStru("IDSubtipoTrabajo")
        ProcessServer.ExecuteTask(Of ObraSubtipoTrabajo.stObtenerTrabajoInversion, Boolean)(AddressOf ObraSubtipoTrabajo.ObtenerTrabajoEsInversion, e, services)

        dtT.Rows.Add(drStru)
      Next
      oT.Update(dtT)

    End If
  End Sub
#End Region

End Class

''' <summary>
''' Business entity over tbObraCaracteristica: new rows get an autonumeric IDCaracteristica,
''' validation checks the work id, and the Secuencia field must be numeric.
''' </summary>
Public Class ObraCaracteristica
  Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

  Private Const cnEntidad As String = "tbObraCaracteristica"

  Public Sub New()
    MyBase.New(cnEntidad)
  End Sub

  ''' <summary>
  ''' The extra AddNew task runs after the base tasks and fills the primary key through
  ''' FillDefaultValues and AsignarClavePrimaria.
  ''' </summary>
  Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
    MyBase.RegisterAddnewTasks(addnewProcess)
    addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
  End Sub
  <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
    ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarClavePrimaria, data, services)
  End Sub
  <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
    data("IDCaracteristica") = AdminData.GetAutoNumeric
  End Sub

  ''' <summary>
  ''' Adds the shared work id check from GeneralObras after the base validation tasks.
  ''' </summary>
  Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
    MyBase.RegisterValidateTasks(validateProcess)
    validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDObra)
  End Sub

  Public Overrides Function GetBusinessRules() As BusinessRules
    Dim br As BusinessRules = New BusinessRules
    br.Add("Secuencia", AddressOf CambiarSecuencia)
    Return br
  End Function
  <Task()> Public Shared Sub CambiarSecuencia(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    ' IsNumeric also accepts numeric text, so "5" passes and "abc" raises the error.
    If Not IsNumeric(data.Value) Then
      ApplicationService.GenerateError("Campo no numérico.")
    End If
  End Sub
End Class
