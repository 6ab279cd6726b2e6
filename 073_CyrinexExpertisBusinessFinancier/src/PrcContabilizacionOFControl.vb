Option Compare Text

Imports System

Imports System.Collections.Generic
Imports System.Xml.Serialization

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio

''' <summary>
''' Builds accounting entry headers for production order operations, with up to two per operation:
''' one for the non-tax fiscal year and one for the tax fiscal year.
''' </summary>
Public Class PrcContabilizacionOFControl

#Region " CrearAsientos "
  Inherits Process(Of DataPrcContabilizacionOFControl, ResultContabilizacionOFControl)

  ' ''' <summary>La llamada al proceso debe hacerse a partir de los documentos a procesar (pueden ser uno o varios)</summary>
  Public Overrides Sub RegisterTasks()
    Me.AddTask(Of DataPrcContabilizacionOFControl)(AddressOf ProcesoContabilizacion.DatosIniciales)
    'Se prepara el objeto que contiene los datos del asiento a contabilizar a partir de los documentos seleccionables
    Me.AddTask(Of DataPrcContabilizacionOFControl, AsientoCab())(AddressOf PrepararDatosContabilizar)
    'Para cada documento seleccionable se crea un Asiento
    Me.AddForEachTask(Of PrcCrearAsientoOFControl)()
    'Se informa del resultado de la contabilización
    Me.AddTask(Of Object, ResultContabilizacionOFControl)(AddressOf GetResultado)
  End Sub

  <Task()> Public Shared Function GetResultado(ByVal data As Object, ByVal services As ServiceProvider) As ResultContabilizacionOFControl
    Dim rdo As ResultContabilizacionOFControl = services.GetService(Of ResultContabilizacionOFControl)()

    ProcessServer.ExecuteTask(Of Object)(AddressOf ProcesoContabilizacion.AjustarImportesB, data, services)

    'Devolvemos la lista de las cantidades producidas y contabilizadas
    rdo.lstProduccionCantidad = services.GetService(Of Dictionary(Of Integer, DataProduccionCantidad))()

    Return rdo
  End Function

  <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionOFControl, ByVal services As ServiceProvider) As AsientoCab()
    Dim resultado As ResultContabilizacionOFControl = services.GetService(Of ResultContabilizacionOFControl)()

    Dim oParametro As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()

    Dim ArrOrdenesRuta() As Object = New Object(data.IDOrdenRuta.Length - 1) {}
    data.IDOrdenRuta.CopyTo(ArrOrdenesRuta, 0)

    Dim fil As New Filter()
    fil.Add(New InListFilterItem("IDOrdenRuta", ArrOrdenesRuta))

    Dim oDataEngine As New DataEngine()
    Dim dt As DataTable = oDataEngine.Filter("vNegEnlaceContableOFControl", fil)

    ' Starts as an empty array and grows by one slot for each header added.
    Dim arrCabeceras(-1) As AsientoCabOFControl

    Dim FechaC As Date = data.FechaApunte
    Dim DiarioTipoApunte As enumDiarioTipoApunte = enumDiarioTipoApunte.eOrdenFabricacion

    Dim oEjercicioPredeterminadoClass As New EjercicioContable
    Dim IdEjerPRE As String = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, FechaC, services)
    Dim IDEjercicio As String

    If oParametro.ContabilidadMultiple Then

      Dim dtEjercicio As DataTable = oEjercicioPredeterminadoClass.SelOnPrimaryKey(IdEjerPRE)
      If dtEjercicio.Rows.Count > 0 Then
        ' If the default year is not a tax year, IDEjercicio takes its linked tax year, which
        ' may be empty. If it is a tax year, the two IDs swap roles: IDEjercicio takes the tax
        ' year and IdEjerPRE moves to the non-tax year linked to it. If no year is linked,
        ' IdEjerPRE keeps the tax year's ID.
        If Not Nz(dtEjercicio.Rows(0)("EjercicioTributario"), False) Then
          'Si es un Ejercicio contable tributario IDEjercicio = "", si no es tributario, su ejercicio tributaio asociado
          IDEjercicio = CStr(dtEjercicio.Rows(0)("IDEjercicioTributario") & String.Empty)
        Else
          'Si es tributario sacar el IDEjerciciocontable no tributario, asociado
          IDEjercicio = IdEjerPRE

          Dim dtEjercicio2 As DataTable
          dtEjercicio2 = oEjercicioPredeterminadoClass.Filter(New StringFilterItem("IDEjercicioTributario", IdEjerPRE))
          If dtEjercicio2.Rows.Count > 0 Then
            IdEjerPRE = CStr(dtEjercicio2.Rows(0)("IDEjercicio"))
          End If
        End If
      End If

    End If

    ' Holds one entry per IDOrdenRuta, so several rows for the same operation add to the same
    ' quantities.
    Dim ListaProduccionCantidad As Dictionary(Of Integer, DataProduccionCantidad) = services.GetService(Of Dictionary(Of Integer, DataProduccionCantidad))()

    'Preparamos los datos para el Apunte de OrdenFabricación
    '  Generamos un Apunte Debe Cta. de Coste
    '             y un Apunte Haber Cta. de Consumo
    For Each Row As DataRow In dt.Rows
      Dim CosteAsientoNIIF As Double = 0
      Dim CosteAsientoTrib As Double = 0
      Dim Coste As Double = 0
      ' Every operation type other than internal production is costed as external.
      If Row("TipoOperacion") = enumtrTipoOperacion.eOpeProduccionInterno Then
        Coste = ProcessServer.ExecuteTask(Of DataRow, Double)(AddressOf CosteOperacionInterna, Row, services)
      Else
        Coste = ProcessServer.ExecuteTask(Of DataRow, Double)(AddressOf CosteOperacionExterna, Row, services)
      End If

      Dim oProduccionCantidad As New DataProduccionCantidad(0, 0)
      If ListaProduccionCantidad.ContainsKey(CType(Row("IDOrdenRuta"), Integer)) Then
        oProduccionCantidad = ListaProduccionCantidad.Item(CType(Row("IDOrdenRuta"), Integer))
      Else
        ListaProduccionCantidad.Add(CType(Row("IDOrdenRuta"), Integer), oProduccionCantidad)
      End If

      ' The NIIF quantity and cost count only when a non-tax year is set, and the Trib ones only
      ' when a tax year is set. This keeps each quantity from being posted in the wrong kind of
      ' year.
      If Length(IdEjerPRE) > 0 Then
        'Si se trabaja con dos ejercicios se tiene en cuenta la cantidad a contabilizar para Trib sólo cuando se realiza
        'el asiento con ejercicio tributario. Para el Niif el asiento solo se genera en el ejercicio no tributario.
        'Multiples ejercicios
        If Nz(Row("QContabilizarNIIF"), 0) <> 0 Then
          ' Unit cost times quantity. For example, 10 units at a cost of 2.5 give 25.
          CosteAsientoNIIF = CType(Row("QContabilizarNIIF") * Coste, Double)

          'Actualizamos la Cantidad Producida Contabilizada
          oProduccionCantidad.QContabilizadaNIIF += Row("QContabilizarNIIF")
        End If
      End If

      If Length(IDEjercicio) > 0 Then
        'Si se trabaja con dos ejercicios se tiene en cuenta la cantidad a contabilizar para Trib sólo cuando se realiza
        'el asiento con ejercicio tributario. Para el Niif el asiento solo se genera en el ejercicio no tributario.
        'Multiples ejercicios
        If Nz(Row("QContabilizarTrib"), 0) <> 0 Then
          CosteAsientoTrib = CType(Row("QContabilizarTrib") * Coste, Double)

          'Actualizamos la Cantidad Producida Contabilizada
          oProduccionCantidad.QContabilizadaTrib += Row("QContabilizarTrib")
        End If
      End If

      ' A header is built whenever its year is set, even if the quantity was 0 and the amount is
      ' therefore 0.
      If Length(IdEjerPRE) > 0 Then

        ReDim Preserve arrCabeceras(arrCabeceras.Length)
        arrCabeceras(arrCabeceras.Length - 1) = New AsientoCabOFControl(IdEjerPRE, FechaC, DiarioTipoApunte, CosteAsientoNIIF)

        Dim oElemento As New ElementoContabilizar
        ' Solo hay un documento , la OF
        oElemento.DescApunte = arrCabeceras(arrCabeceras.Length - 1).DescApunte
        ' The IDOrdenRuta travels as IDDocumento. TratarElementosContabilizadosCorrectamente
        ' reads it back to find the operation row to update.
        oElemento.IDDocumento = CInt(Row("IDOrdenRuta"))
        oElemento.NDocumento = Row("NOrden") & String.Empty
        oElemento.IDCContable = Row("Cuenta") & String.Empty
        ' Guardo la fila para después hacer las ContabilizacionArticulo y el control de materialesincorporados
        oElemento.Row = Row

        ' El criterio de estado no me sirve porque sólo controla un estado
        ' Los filtros que me interesan son los módulos
        arrCabeceras(arrCabeceras.Length - 1).Add(oElemento)
      End If

      If Length(IDEjercicio) > 0 Then

        ReDim Preserve arrCabeceras(arrCabeceras.Length)
        arrCabeceras(arrCabeceras.Length - 1) = New AsientoCabOFControl(IDEjercicio, FechaC, DiarioTipoApunte, CosteAsientoTrib)

        Dim oElemento As New ElementoContabilizar
        ' Solo hay un documento , la OF
        oElemento.DescApunte = arrCabeceras(arrCabeceras.Length - 1).DescApunte
        oElemento.IDDocumento = CInt(Row("IDOrdenRuta"))
        oElemento.NDocumento = CStr(Row("NOrden") & String.Empty)
        oElemento.IDCContable = Row("Cuenta") & String.Empty
        ' Guardo la fila para después hacer las ContabilizacionArticulo y el control de materialesincorporados
        oElemento.Row = Row

        ' El criterio de estado no me sirve porque sólo controla un estado
        ' Los filtros que me interesan son los módulos
        arrCabeceras(arrCabeceras.Length - 1).Add(oElemento)

      End If

    Next

    Return arrCabeceras

  End Function

  ''' <summary>
  ''' The external cost is read straight from the row, and a null value counts as 0.
  ''' </summary>
  <Task()> Public Shared Function CosteOperacionExterna(ByVal dr As DataRow, ByVal services As ServiceProvider) As Double
    CosteOperacionExterna = Nz(dr("CosteOperacionEA"), 0)
  End Function

  ''' <summary>
  ''' Internal unit cost is preparation spread over the minimum lot, plus execution, plus labour,
  ''' all in hours. For example, 30 min of preparation at rate 20 with LoteMinimo 10 gives 1. Six
  ''' minutes of execution at rate 50 gives 5. FactorHombre 2 at labour rate 15 over 0.1 h gives
  ''' 3. The total is 9.
  ''' </summary>
  <Task()> Public Shared Function CosteOperacionInterna(ByVal dr As DataRow, ByVal services As ServiceProvider) As Double

    Dim LoteMinimo As Double = 0
    Dim filLoteMinimo As New Filter
    filLoteMinimo.Add(New StringFilterItem("IDArticulo", dr("IDArticulo")))
    filLoteMinimo.Add(New BooleanFilterItem("Predeterminado", True))
    ' Only the first default warehouse row for the article is used. With no row, or a LoteMinimo
    ' of 0, preparation is not divided.
    Dim dtLoteMin As DataTable = New ArticuloAlmacen().Filter(filLoteMinimo)
    If dtLoteMin.Rows.Count > 0 Then
      LoteMinimo = Nz(dtLoteMin.Rows(0)("LoteMinimo"), 0)
    End If

    ' A missing time unit is taken as hours.
    Dim DataPreparacion As New DataTiempoOperacion(Nz(dr("TiempoPrep"), 0), Nz(dr("UdTiempoPrep"), enumstdUdTiempo.Horas))
    Dim TiempoPreparacion As Double = ProcessServer.ExecuteTask(Of DataTiempoOperacion, Double)(AddressOf TiempoOperacion, DataPreparacion, services)
    Dim Preparacion As Double
    If LoteMinimo <> 0 Then
      Preparacion = (TiempoPreparacion * Nz(dr("TasaPreparacionA"), 0)) / LoteMinimo
    Else
      Preparacion = TiempoPreparacion * Nz(dr("TasaPreparacionA"), 0)
    End If

    Dim DataEjecucion As New DataTiempoOperacion(Nz(dr("TiempoEjecUnit"), 0), Nz(dr("UdTiempoEjec"), enumstdUdTiempo.Horas))
    Dim TiempoEjecucion As Double = ProcessServer.ExecuteTask(Of DataTiempoOperacion, Double)(AddressOf TiempoOperacion, DataEjecucion, services)

    Dim Materiales As Double = TiempoEjecucion * Nz(dr("TasaEjecucionA"), 0)
    Dim ManoObra As Double = (Nz(dr("FactorHombre"), 0) * Nz(dr("TasaManoObraA"), 0)) * TiempoEjecucion

    CosteOperacionInterna = Preparacion + Materiales + ManoObra
  End Function

  <Serializable()> _
  Public Class DataTiempoOperacion
    Public Tiempo As Double
    Public UdTiempo As enumstdUdTiempo

    Public Sub New(ByVal Tiempo As Double, ByVal UdTiempo As enumstdUdTiempo)
      Me.Tiempo = Tiempo
      Me.UdTiempo = UdTiempo
    End Sub
  End Class

  ''' <summary>
  ''' Converts a time to hours. For example, 90 minutes gives 1.5. A unit not listed here returns
  ''' 0.
  ''' </summary>
  <Task()> Public Shared Function TiempoOperacion(ByVal data As DataTiempoOperacion, ByVal services As ServiceProvider) As Double
    Dim Tmp As Double
    Select Case data.UdTiempo
      Case enumstdUdTiempo.Dias
        Tmp = data.Tiempo * 24
      Case enumstdUdTiempo.Horas
        Tmp = data.Tiempo
      Case enumstdUdTiempo.Minutos
        Tmp = data.Tiempo / 60
      Case enumstdUdTiempo.Segundos
        Tmp = data.Tiempo / 3600
    End Select
    Return Tmp
  End Function

#End Region

End Class
