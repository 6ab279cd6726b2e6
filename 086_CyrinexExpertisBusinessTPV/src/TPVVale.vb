Option Compare Text

Imports System.Web.Services
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class TPVVale
    Inherits BusinessHelper

    Const cnEntidad As String = "tbTPVVale"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " TAREAS "

#Region " ADDNEW "
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)

        'Iniciamos datos
        addnewProcess.AddTask(Of DataRow)(AddressOf Me.FillDefaultValues)
    End Sub

    ''' <summary>
    ''' Inicializamos datos del nuevo registro
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <remarks></remarks>
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)

        ProcessServer.ExecuteTask(Of DataRow)(AddressOf ValeSaldado, data, services)

    End Sub

    <Task()> Public Shared Sub ValeSaldado(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' New vouchers start as not settled.
        data("Saldado") = 0
    End Sub

#End Region

#Region " VALIDATE "
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        ' These checks run in the order they are registered, and the first missing field produces
        ' the error.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarAlbaranObligatorio)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarFechaCaducidadObligatoria)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarImporteObligatorio)
    End Sub

    <Task()> Public Shared Sub ValidarAlbaranObligatorio(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDAlbaran")) = 0 Then
            ApplicationService.GenerateError("El Albarán es un dato obligatorio en los vales.")
            Exit Sub
        End If
    End Sub

    <Task()> Public Shared Sub ValidarFechaCaducidadObligatoria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("FechaCaducidad")) = 0 Then
            ApplicationService.GenerateError("La Fecha de Caducidad es un dato obligatorio.")
            Exit Sub
        End If
    End Sub

    <Task()> Public Shared Sub ValidarImporteObligatorio(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("Importe")) = 0 Then
            ApplicationService.GenerateError("El Importe es und dato obligatorio.")
            Exit Sub
        End If
    End Sub
#End Region

#Region " UPDATE "
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    ''' <summary>
    ''' La tarea asignará el código del vale para cada registro nuevo, a partir del contador establecido para el Centro de Gestión del albarán.
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <remarks></remarks>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Only added rows tied to an albaran and still without a code get numbered here.
        ' GenerarTarjetasVale sets IDAlbaran to 0 and fills IDVale itself, so bulk vouchers are
        ' skipped.
        If data.RowState = DataRowState.Added AndAlso data("IDAlbaran") <> 0 AndAlso Length(data("IDVale")) = 0 Then

            'Recupero los datos del albarán creador del vale
            Dim objAlbVenta As New AlbaranVentaCabecera
            Dim dtAlbVenta As DataTable = objAlbVenta.SelOnPrimaryKey(data("IDAlbaran"))
            'Identificador del contador es un campo del Centro de Gestión
            Dim objCentroGest As New CentroGestion
            ' Rows(0) requires that both the albaran and its Centro de Gestión exist; an empty
            ' table would fail here.
            Dim dtCentroGest As DataTable = objCentroGest.SelOnPrimaryKey(dtAlbVenta.Rows(0)("IDCentroGestion"))

            ' When the centre has no counter of its own, the entity's default counter is used.
            If Length(dtCentroGest.Rows(0)("IDContadorVale")) > 0 Then
                data("IDVale") = ProcessServer.ExecuteTask(Of String, String) _
                            (AddressOf Contador.CounterValueID, _
                            dtCentroGest.Rows(0)("IDContadorVale"), services)
            Else
                'El centro de gestión no indica un contador concreto para la serie a obtener
                Dim strContador As String = _
                            ProcessServer.ExecuteTask(Of Object, String)(AddressOf GetContadorTPVValeDefault, Nothing, services)
                data("IDVale") = ProcessServer.ExecuteTask(Of String, String) _
                            (AddressOf Contador.CounterValueID, strContador, services)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Obtenemos el contador por defecto para una entidad.
    ''' </summary>
    ''' <param name="StrCentrogest"></param>
    ''' <param name="services"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Task()> Public Shared Function ObtenerContadorTPVVale(ByVal StrCentrogest As String, ByVal services As ServiceProvider) As String

        Dim datTabla As DataTable
        If Length(StrCentrogest) > 0 Then
            Dim objCentroGestion As New CentroGestion
            datTabla = objCentroGestion.SelOnPrimaryKey(StrCentrogest)
            If Not datTabla Is Nothing AndAlso datTabla.Rows.Count > 0 Then
                If Length(datTabla.Rows(0)("IDContadorVale")) > 0 Then
                    Dim vntIDContador As Contador.CounterTx = ProcessServer.ExecuteTask(Of String, Contador.CounterTx)(AddressOf Contador.CounterValueTx, datTabla.Rows(0)("IDContadorVale"), services)
                    Return vntIDContador.strCounterValue
                Else
                    Dim strIDContador As String = ProcessServer.ExecuteTask(Of Object, String)(AddressOf GetContadorTPVValeDefault, Nothing, services)
                    Dim vntIDContador As Contador.CounterTx = ProcessServer.ExecuteTask(Of String, Contador.CounterTx)(AddressOf Contador.CounterValueTx, strIDContador, services)
                    Return vntIDContador.strCounterValue
                End If
            End If
        Else
            Dim strIDContador As String = ProcessServer.ExecuteTask(Of Object, String)(AddressOf GetContadorTPVValeDefault, Nothing, services)
            Dim vntIDContador As Contador.CounterTx = ProcessServer.ExecuteTask(Of String, Contador.CounterTx)(AddressOf Contador.CounterValueTx, strIDContador, services)
            Return vntIDContador.strCounterValue
        End If

        ' This is reached only when a centre code was given but no Centro de Gestión row was
        ' found.
        Return Nothing

    End Function

    ''' <summary>
    ''' Obtenemos el contador por defecto para una entidad.
    ''' </summary>
    ''' <remarks></remarks>
    <Task()> Public Shared Function GetContadorTPVValeDefault(ByVal data As Object, ByVal services As ServiceProvider) As String

        ' The default counter is looked up by the entity name TPVVale, not by the table name in
        ' cnEntidad.
        Dim datTable As DataTable = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf Contador.CounterDefault, "TPVVale", services)

        If Not datTable Is Nothing AndAlso datTable.Rows.Count > 0 Then
            Return datTable.Rows(0)("IDContador")
        Else
            ApplicationService.GenerateError("No se ha definido un contador por defecto para la entidad: TPVVale")
        End If

    End Function
#End Region

#End Region

#Region " Servicios de Acceso al Negocio "

    ''' <summary>
    ''' Generamos las tarjetas de Vale para una serie determinada.
    ''' </summary>
    ''' <param name="data">Objeto que almacena la cantidad de vales a generar y su valor</param>
    ''' <returns>Retornamos la lista con los números de los vales asignado, su importe y fecha de caducidad</returns>
    ''' <remarks></remarks>
    <Task()> Public Shared Function GenerarTarjetasVale(ByVal data As DataAltaTPVVale, ByVal services As ServiceProvider) As List(Of DataTarValeGen)

        Dim objListas As New List(Of DataTarValeGen)
        Dim objTPV As New TPVVale
        Dim dtNewVale As DataTable = objTPV.AddNew

        ' A Cantidad of zero or less adds no rows and returns an empty list.
        For i As Integer = 0 To data.Cantidad - 1
            Dim drVale As DataRow = dtNewVale.NewRow
            drVale("IDAlbaran") = 0
            ' Each voucher draws its own value from the counter supplied by the caller, so the
            ' centre's counter logic in AsignarIdentificador is not used.
            drVale("IDVale") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data.IDContador, services)
            drVale("Importe") = data.Importe
            drVale("FechaCaducidad") = data.FechaCaducidad
            drVale("SaldarTotal") = data.SaldarTotal
            drVale("Observaciones") = data.Observaciones
            drVale("Saldado") = False

            dtNewVale.Rows.Add(drVale)
            ' The returned entry copies the row's column values at this point, before the table is
            ' saved.
            objListas.Add(New DataTarValeGen(drVale("IDVale"), drVale))
        Next
        ' All generated vouchers are saved together in a single UpdateTable call after the loop.
        BusinessHelper.UpdateTable(dtNewVale)

        Return objListas

    End Function

    ''' <summary>
    ''' La tarea buscará el único registro que pueda quedar si saldo disponible para marcarlo como saldado.
    ''' </summary>
    ''' <param name="IDTarVale"></param>
    ''' <param name="services"></param>
    ''' <remarks></remarks>
    <Task()> Public Shared Sub SaldarTarjetaVale(ByVal IDTarVale As String, ByVal services As ServiceProvider)

        If Length(IDTarVale) > 0 Then
            Dim objTPVVale As New TPVVale
            ' Rows are sorted newest first, so only the most recent row with this IDVale is marked
            ' as settled. An empty ID or an unknown ID changes nothing.
            Dim dtTPVVale As DataTable = objTPVVale.Filter(New FilterItem("IDVale", FilterOperator.Equal, IDTarVale), "FechaCreacionAudi DESC")
            If Not dtTPVVale Is Nothing AndAlso dtTPVVale.Rows.Count > 0 Then
                dtTPVVale.Rows(0)("Saldado") = True
                objTPVVale.Update(dtTPVVale)
            End If
        End If
    End Sub

    ''' <summary>
    ''' La tarea recibe IDART y asigna puntos si existe configuración
    ''' </summary>
    ''' <param name="IDArticulo"></param>
    ''' <param name="services"></param>
    ''' <remarks></remarks>
    <Task()> Public Shared Sub ActualizarPuntosArticulos(ByVal IDArticulo As String(), ByVal services As ServiceProvider)
        Dim dtParametro As DataTable = New Parametro().SelOnPrimaryKey("PUNTOS_IMP")

        If Not dtParametro Is Nothing AndAlso dtParametro.Rows.Count > 0 Then
            Dim dblPuntos As Double = CDbl(dtParametro.Rows(0)("Valor"))

            ' Articles are only updated when PUNTOS_IMP exists and is above zero, which also keeps
            ' the division away from zero.
            If dblPuntos > 0 Then
                Dim vntFilter As Filter = New Filter
                vntFilter.Add(New InListFilterItem("IDArticulo", IDArticulo, FilterType.String))
                Dim Articulo As DataTable = New DataEngine().Filter("vCIPuntoFidelizacionTPV", vntFilter, , , False, False)
                ' The rows read from the view are given the table name Articulo before UpdateTable
                ' saves them.
                Articulo.TableName = "Articulo"

                For Each objRow As DataRow In Articulo.Select
                    ' Points are the article price divided by the configured price per point. For
                    ' example, a price of 25 with Valor 10 gives 2.5.
                    Dim dblVariable As String = CDbl(objRow("PrecioEstandarA") / dblPuntos)

                    '// Si es decimal lo cortamos.
                    If dblVariable.IndexOf(",") <> -1 Then
                        ' Keeping only the text before the comma drops the fraction, so 2,7 gives
                        ' 2 points instead of being rounded to 3.
                        dblVariable = Left(dblVariable, dblVariable.IndexOf(","))
                    End If

                    objRow("PuntosMarketing") = CInt(dblVariable)
                Next
                BusinessHelper.UpdateTable(Articulo)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Obtenemos el saldo resultante de una tarjeta de vale
    ''' </summary>
    ''' <param name="data">Identificador del vale</param>
    ''' <param name="services"></param>
    ''' <returns>Retornamos el saldo actual del vale</returns>
    ''' <remarks></remarks>
    <Task()> Public Shared Function ObtenerSaldoTarjetaVale(ByVal data As String, ByVal services As ServiceProvider) As Double

        Dim dtVale As DataTable = New TPVVale().Filter(New FilterItem("IDVale", FilterOperator.Equal, data), "FechaCreacionAudi")
        ' If no row matches, the Function ends without a Return, so the caller gets 0.
        If Not dtVale Is Nothing AndAlso dtVale.Rows.Count > 0 Then
            Dim dtMonedaA As New DataTable
            dtMonedaA = ProcessServer.ExecuteTask(Of Object, DataTable) _
               (AddressOf Moneda.ObtenerMonedaA, Nothing, services)

            Dim dblImporte As Double
            ' The oldest row (sorted by FechaCreacionAudi ascending) holds the starting amount,
            ' and each later row with the same IDVale is subtracted from it. For example, rows of
            ' 50, 20 and 10 leave a balance of 20.
            Dim dblResult As Double = dtVale.Rows(0)("Importe")

            For i As Integer = 1 To dtVale.Rows.Count - 1
                dblImporte += dtVale.Rows(i)("Importe")
            Next

            dblImporte = dblResult - dblImporte

            ' The result is rounded to the number of amount decimals of the currency returned by
            ' Moneda.ObtenerMonedaA.
            dblImporte = xRound(dblImporte, dtMonedaA.Rows(0)("NDecimalesImp"))
            Return dblImporte
        End If
    End Function

#End Region

#Region " Clases Auxiliares "

    ''' <summary>
    ''' Clase que contiene los datos de la línea de Alta o Modificación de tarjetas de vale
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    Public Class DataAltaTPVVale
        Public IDContador As String
        Public Importe As Double
        Public Cantidad As Integer
        Public FechaCaducidad As Date
        Public Observaciones As String
        Public SaldarTotal As Boolean
        Public Impresion As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal IDContador As String, ByVal Importe As Double, ByVal Cantidad As Integer, ByVal FechaCaducidad As Date, ByVal Observaciones As String, ByVal SaldarTotal As Boolean, ByVal Impresion As Boolean)
            Me.IDContador = IDContador
            Me.Importe = Importe
            Me.Cantidad = Cantidad
            Me.FechaCaducidad = FechaCaducidad
            Me.Observaciones = Observaciones
            Me.SaldarTotal = SaldarTotal
            Me.Impresion = Impresion
        End Sub
    End Class

    ''' <summary>
    ''' Clase que contiene las tarjetas generadas en el Servicio de Acceso al Negocio GenerarTarjetas
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    Public Class DataTarValeGen
        Public IDVale As String
        Public Data As New Dictionary(Of String, Object)

        Public Sub New(ByVal IDVale As String, ByVal DrData As DataRow)
            Me.IDVale = IDVale

            Data = New Dictionary(Of String, Object)
            ' Every column of the row is copied by name into the dictionary, so the entry holds a
            ' snapshot that stays valid after the DataRow changes.
            For Each dcLinea As DataColumn In DrData.Table.Columns
                Data.Add(dcLinea.ColumnName, DrData(dcLinea.ColumnName))
            Next
        End Sub
    End Class
#End Region
End Class
