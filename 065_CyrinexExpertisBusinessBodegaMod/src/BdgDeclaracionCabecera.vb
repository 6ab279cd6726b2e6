''' <summary>
''' A declaration of a winery model (tbBdgDeclaracionCabecera, keyed by IDDeclaracion): its model
''' (IDModelo, whose classification names the kind of lines), period (FechaDesde, FechaHasta), state,
''' addressee and the previous declaration it follows. CargarMovimientos fills its lines with the
''' period's movements of the model's movement types, each read from the view its type names
''' (tbBdgModeloTipoMovimiento.VistaSQL).
''' </summary>
Public Class BdgDeclaracionCabecera
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbBdgDeclaracionCabecera"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    <Serializable()> Public Class DataCargarMov
        Public IDDeclaracion As Guid
        Public IDModelo As String
        Public FechaDesde As Date
        Public FechaHasta As Date
        Public IDTipos As List(Of DataCargarDatos)

        Public Sub New(ByVal IDDeclaracion As Guid, ByVal IDModelo As String, ByVal FechaDesde As Date, ByVal FechaHasta As Date, ByVal IDTipos As List(Of DataCargarDatos))
            Me.IDDeclaracion = IDDeclaracion
            Me.IDModelo = IDModelo
            Me.FechaDesde = FechaDesde
            Me.FechaHasta = FechaHasta
            Me.IDTipos = IDTipos
        End Sub
    End Class

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDModelo")) = 0 Then ApplicationService.GenerateError("El Modelo es obligatorio.")
        If IsDBNull(data("FechaDesde")) OrElse IsDBNull(data("FechaHasta")) Then ApplicationService.GenerateError("El periodo de la declaración es obligatorio.")
        If Not IsDBNull(data("FechaDesde")) AndAlso Not IsDBNull(data("FechaHasta")) AndAlso CDate(data("FechaDesde")) > CDate(data("FechaHasta")) Then
            ApplicationService.GenerateError("La Fecha Desde no puede ser posterior a la Fecha Hasta.")
        End If
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso (IsDBNull(data("IDDeclaracion")) OrElse data("IDDeclaracion").Equals(Guid.Empty)) Then
            data("IDDeclaracion") = Guid.NewGuid()
        End If
    End Sub

    ''' <summary>The line entity of a model classification's declarations.</summary>
    Public Shared Function EntidadLineas(ByVal clasificacion As enumBdgClasificacionModelo) As Cyrinex.Expertis.Engine.BE.BusinessHelper
        Select Case clasificacion
            Case enumBdgClasificacionModelo.Modelos55X : Return New BdgDeclaracionLinea55X
            Case enumBdgClasificacionModelo.Modelo548 : Return New BdgDeclaracionLinea548
            Case enumBdgClasificacionModelo.INFOVI : Return New BdgDeclaracionLineaINFOVI
            Case enumBdgClasificacionModelo.RegistroEntradasSalidasVino : Return New BdgDeclaracionLineaRegEntradasSalidasVino
            Case enumBdgClasificacionModelo.RegistroEmbotellado : Return New BdgDeclaracionLineaRegEmbotellado
            Case enumBdgClasificacionModelo.ProcesoElaboracion, enumBdgClasificacionModelo.PracticasEnologicas : Return New BdgDeclaracionLineaRegProcesoPractica
            Case enumBdgClasificacionModelo.RegistroMovimientos : Return New BdgDeclaracionLineaRegMvtoProducto
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' For each movement type chosen: its earlier lines in the declaration are deleted when it is to
    ''' replace them, then each row of its view dated within the declaration's period becomes a line
    ''' (the columns the line and the view share are copied) of the declaration, model and type.
    ''' </summary>
    <Task()> Public Shared Sub CargarMovimientos(ByVal data As DataCargarMov, ByVal services As ServiceProvider)
        Dim dtModelo As DataTable = New BdgModelo().SelOnPrimaryKey(data.IDModelo)
        If dtModelo.Rows.Count = 0 Then ApplicationService.GenerateError("El Modelo | no existe.", data.IDModelo)
        Dim lineas As Cyrinex.Expertis.Engine.BE.BusinessHelper = EntidadLineas(CType(CInt(Nz(dtModelo.Rows(0)("IDClasificacionModelo"), -1)), enumBdgClasificacionModelo))
        If lineas Is Nothing Then ApplicationService.GenerateError("La clasificación del Modelo | no tiene líneas de declaración.", data.IDModelo)
        If data.IDTipos Is Nothing Then Exit Sub

        For Each tipo As DataCargarDatos In data.IDTipos
            Dim dtTipo As DataTable = New BdgModeloTipoMovimiento().SelOnPrimaryKey(data.IDModelo, tipo.IDModeloTipoMovimiento)
            If dtTipo.Rows.Count = 0 Then Continue For
            Dim vista As String = CStr(Nz(dtTipo.Rows(0)("VistaSQL"), String.Empty))
            If vista.Length = 0 Then ApplicationService.GenerateError("El Tipo de Movimiento | no tiene vista de movimientos.", tipo.IDModeloTipoMovimiento)

            If tipo.Reemplazar Then
                Dim fAnteriores As New Filter
                fAnteriores.Add(New GuidFilterItem("IDDeclaracion", data.IDDeclaracion))
                fAnteriores.Add(New StringFilterItem("IDModeloTipoMovimiento", tipo.IDModeloTipoMovimiento))
                Dim anteriores As DataTable = lineas.Filter(fAnteriores)
                If anteriores.Rows.Count > 0 Then lineas.Delete(anteriores)
            End If

            Dim fPeriodo As New Filter
            fPeriodo.Add(New DateFilterItem("Fecha", FilterOperator.GreaterThanOrEqual, data.FechaDesde))
            fPeriodo.Add(New DateFilterItem("Fecha", FilterOperator.LessThanOrEqual, data.FechaHasta))
            Dim movimientos As DataTable = New DataEngine().Filter(vista, fPeriodo)

            Dim nuevas As DataTable = lineas.AddNew()
            For Each mov As DataRow In movimientos.Rows
                Dim linea As DataRow = nuevas.NewRow()
                For Each col As DataColumn In nuevas.Columns
                    If movimientos.Columns.Contains(col.ColumnName) AndAlso Not col.ReadOnly Then linea(col.ColumnName) = mov(col.ColumnName)
                Next
                linea("IDDeclaracion") = data.IDDeclaracion
                linea("IDModelo") = data.IDModelo
                linea("IDModeloTipoMovimiento") = tipo.IDModeloTipoMovimiento
                If nuevas.Columns.Contains("ClaseMovimiento") Then linea("ClaseMovimiento") = dtTipo.Rows(0)("ClaseMovimiento")
                nuevas.Rows.Add(linea)
            Next
            If nuevas.Rows.Count > 0 Then lineas.Update(nuevas)
        Next
    End Sub

End Class
