' Records, clears and numbers return notices on sales delivery-note lines, kept in the line's AR*
' columns. GenerarAvisoRetorno walks the rows of a caller's table and loads each line. If the
' line's Lote matches an asset, it moves that asset to the pending state and logs the change. It
' then copies any earlier notice into a history row through NuevoAvisoHistorico and overwrites the
' AR* fields with the new data. BorrarAvisoRetorno returns matching assets to the working state
' and blanks the AR* fields. GetContadorAvisoRetorno picks which counter to use and formats a
' number from it. Both writing tasks call Comunes.BeginTransaction before their first update.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio

Public Class AvisoRetorno


#Region " generar aviso "
    ''' <summary>
    ''' Input for GenerarAvisoRetorno. Each row of dt must have IDLineaAlbaran, FechaAlquiler and
    ''' CantidadMarca1 columns. NAlbaran is replaced by the counter value whenever IDContador is
    ''' non-empty. The two Friend fields are not set by the constructor.
    ''' </summary>
    <Serializable()> _
    Public Class dataAvisoRetorno
        Public dt As DataTable
        Public IDOperario As String
        Public NAlbaran As String
        Public IDContador As String
        Public ContactoObra As String
        Public Telefono As String
        Public RecogidoPor As String
        Public Matricula As String
        ''' <summary>
        ''' Date.MinValue means no date was given, and the task then uses the row's FechaAlquiler
        ''' instead.
        ''' </summary>
        Public FechaAvisoRecogida As Date
        ''' <summary>
        ''' Date.MinValue means no date was given, and the task then stores the line's planned
        ''' return date as null.
        ''' </summary>
        Public FechaPrevistaRetorno As Date
        Public TextoAviso As String
        Friend QAvisoRetorno As Double
        Friend IDLineaAlbaran As Integer

        Public Sub New(ByVal dt As DataTable, ByVal IDOperario As String, ByVal NAlbaran As String, ByVal IDContador As String, ByVal ContactoObra As String, ByVal Telefono As String, ByVal RecogidoPor As String, ByVal Matricula As String, ByVal FechaAvisoRecogida As Date, ByVal FechaPrevistaRetorno As Date, ByVal TextoAviso As String)
            Me.dt = dt
            Me.IDOperario = IDOperario
            Me.NAlbaran = NAlbaran
            Me.IDContador = IDContador
            Me.ContactoObra = ContactoObra
            Me.Telefono = Telefono
            Me.RecogidoPor = RecogidoPor
            Me.Matricula = Matricula
            Me.FechaAvisoRecogida = FechaAvisoRecogida
            Me.FechaPrevistaRetorno = FechaPrevistaRetorno
            Me.TextoAviso = TextoAviso
        End Sub

    End Class

    ''' <summary>
    ''' In/out argument of GetContadorAvisoRetorno: only IDCentroGestion comes from the constructor,
    ''' while IDContador and NAlbaran are filled in (or overridden) by the task.
    ''' </summary>
    <Serializable()> _
    Public Class dataContadorAvisoRetorno
        Public IDCentroGestion As String
        Public NAlbaran As String
        Public IDContador As String
        Public Sub New(ByVal IDCentroGestion As String)
            Me.IDCentroGestion = IDCentroGestion
        End Sub
    End Class

    ''' <summary>
    ''' Snapshot of the AR* values a line held before a new notice overwrote them. IDLineaAlbaran is
    ''' not a constructor argument, so it must be assigned before the object is passed to
    ''' NuevoAvisoHistorico.
    ''' </summary>
    <Serializable()> _
    Public Class dataAvisoHistorico
        Public NAlbaran As String
        Public IDContador As String
        Public ContactoObra As String
        Public Telefono As String
        Public RecogidoPor As String
        Public Matricula As String
        Public FechaAvisoRecogida As Date
        Public FechaPrevistaRetorno As Date
        Public TextoAviso As String
        Friend QAvisoRetorno As Double
        Friend IDLineaAlbaran As Integer

        Public Sub New(ByVal NAlbaran As String, ByVal IDContador As String, ByVal ContactoObra As String, ByVal Telefono As String, ByVal RecogidoPor As String, ByVal Matricula As String, ByVal FechaAvisoRecogida As Date, ByVal FechaPrevistaRetorno As Date, ByVal TextoAviso As String, ByVal QAvisoRetorno As Double)
            Me.NAlbaran = NAlbaran
            Me.IDContador = IDContador
            Me.ContactoObra = ContactoObra
            Me.Telefono = Telefono
            Me.RecogidoPor = RecogidoPor
            Me.Matricula = Matricula
            Me.FechaAvisoRecogida = FechaAvisoRecogida
            Me.FechaPrevistaRetorno = FechaPrevistaRetorno
            Me.TextoAviso = TextoAviso
            Me.QAvisoRetorno = QAvisoRetorno
        End Sub

    End Class

    ''' <summary>
    ''' For each input row, updates the asset (if any), archives the previous notice, writes the new
    ''' notice fields and saves that single line; every save happens after the transaction is
    ''' opened.
    ''' </summary>
    <Task()> Public Shared Sub GenerarAvisoRetorno(ByVal data As dataAvisoRetorno, ByVal services As ServiceProvider)

        Dim oRow As DataRow
        Dim oLAlbaran As DataRow
        ' With a counter, the next value from Contador.CounterValueID replaces whatever NAlbaran
        ' the caller passed; without one, the caller's NAlbaran is used unchanged and may be
        ' empty.
        If Length(data.IDContador) > 0 Then
            data.NAlbaran = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data.IDContador, services)
        End If
        ' Looked up once, before the transaction, and reused for every asset in the loop.
        Dim EstadoPendientePickup As String = ProcessServer.ExecuteTask(Of Object, String)(AddressOf Activo.EstadoPendiente, Nothing, services)

        ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)
        For Each oRow In data.dt.Rows
            Dim oDatEstAct As HistoricoEstadoActivo.dataEstadoActivoRetorno
            ' The full line is reloaded by its key; the input row only supplies that key plus
            ' FechaAlquiler and CantidadMarca1.
            oLAlbaran = New AlbaranVentaLinea().GetItemRow(New Object() {oRow("IDLineaAlbaran")})

            'Si es un activo cambiamos su estado
            If Length(oLAlbaran("Lote")) > 0 Then
                Dim oActivo As New Activo
                ' The line's Lote is used as the asset key IDActivo.
                Dim dt As DataTable = oActivo.Filter(New StringFilterItem("IDActivo", oLAlbaran("Lote")), Nothing, Nothing)
                ' When no asset matches, neither the state change nor its history entry is
                ' written, but the notice itself is still recorded below.
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    dt.Rows(0)("IDEstadoActivo") = EstadoPendientePickup
                    oActivo.Update(dt)

                    Dim zText As String = "Aviso de Recogida: " & data.NAlbaran & " " & oLAlbaran("IDObra")
                    oDatEstAct = New HistoricoEstadoActivo.dataEstadoActivoRetorno(oLAlbaran("Lote"), EstadoPendientePickup, oRow("FechaAlquiler"), data.IDOperario, zText)
                    ProcessServer.ExecuteTask(Of HistoricoEstadoActivo.dataEstadoActivoRetorno)(AddressOf HistoricoEstadoActivo.NuevoEstadoActivoHistorico, oDatEstAct, services)

                End If
            End If

            ' Stays Nothing when the line carries no earlier notice, so no history row is written
            ' for a first notice.
            Dim odatHA As AvisoRetorno.dataAvisoHistorico = Nothing
            'comprobar si hay que borrar el aviso anterior
            If Length(oLAlbaran("ARNAlbaranRecogida")) > 0 _
               Or Length(oLAlbaran("ARContactoObra")) > 0 Or Length(oLAlbaran("ARTelefono")) > 0 _
               Or Length(oLAlbaran("ARRecogidoPor")) > 0 Or Length(oLAlbaran("ARMatricula")) > 0 _
               Or Length(oLAlbaran("ARFechaAvisoRecogida")) > 0 Or Length(oLAlbaran("ARIDContador")) > 0 Then
                ' Captured before the assignments below overwrite the line. Null text columns
                ' become empty strings, a null planned return date becomes Date.MinValue and a
                ' null quantity becomes 0.
                odatHA = New AvisoRetorno.dataAvisoHistorico(oLAlbaran("ARNAlbaranRecogida") & String.Empty, oLAlbaran("ARIDContador") & String.Empty, _
                                                             oLAlbaran("ARContactoObra") & String.Empty, oLAlbaran("ARTelefono") & String.Empty, _
                                                             oLAlbaran("ARRecogidoPor") & String.Empty, oLAlbaran("ARMatricula") & String.Empty, _
                                                             oLAlbaran("ARFechaAvisoRecogida") & String.Empty, _
                                                             Nz(oLAlbaran("ARFechaPrevistaRetorno"), Date.MinValue), _
                                                             oLAlbaran("ARTexto") & String.Empty, Nz(oLAlbaran("ARQAvisoRetorno"), 0))
            End If

            ' Empty incoming values leave the line's existing field in place. For example, with an
            ' empty Telefono, ARTelefono keeps the earlier phone, which is also saved in the
            ' history snapshot.
            If Length(data.NAlbaran) > 0 Then
                oLAlbaran("ARNAlbaranRecogida") = data.NAlbaran
            End If
            If Length(data.IDContador) > 0 Then
                oLAlbaran("ARIDContador") = data.IDContador
            End If

            If Length(data.ContactoObra) > 0 Then
                oLAlbaran("ARContactoObra") = data.ContactoObra
            End If
            If Length(data.Telefono) > 0 Then
                oLAlbaran("ARTelefono") = data.Telefono
            End If
            If Length(data.RecogidoPor) > 0 Then
                oLAlbaran("ARRecogidoPor") = data.RecogidoPor
            End If
            If Length(data.Matricula) > 0 Then
                oLAlbaran("ARMatricula") = data.Matricula
            End If
            ' Date is a value type, so the Nz call reduces to comparing against Date.MinValue, the
            ' constructor's "not given" marker.
            If Nz(data.FechaAvisoRecogida, Date.MinValue) <> Date.MinValue Then
                oLAlbaran("ARFechaAvisoRecogida") = data.FechaAvisoRecogida
            Else
                oLAlbaran("ARFechaAvisoRecogida") = oRow("FechaAlquiler")
            End If

            If Nz(data.FechaPrevistaRetorno, Date.MinValue) <> Date.MinValue Then
                oLAlbaran("ARFechaPrevistaRetorno") = data.FechaPrevistaRetorno
            Else
                ' Unlike the text fields, a missing planned date clears the previous value instead
                ' of keeping it.
                oLAlbaran("ARFechaPrevistaRetorno") = DBNull.Value
            End If

            ' Quantity and text are always replaced, even when TextoAviso is empty.
            oLAlbaran("ARQAvisoRetorno") = oRow("CantidadMarca1")
            oLAlbaran("ARTexto") = data.TextoAviso

            If Not odatHA Is Nothing Then
                ' Filled here because the snapshot constructor does not take the line key. The
                ' history row is saved before the line itself is updated.
                odatHA.IDLineaAlbaran = oLAlbaran("IDLineaAlbaran")
                ProcessServer.ExecuteTask(Of AvisoRetorno.dataAvisoHistorico)(AddressOf NuevoAvisoHistorico, odatHA, services)
            End If

            'Actualizamos
            BusinessHelper.UpdateTable(oLAlbaran.Table)
        Next
    End Sub


    ''' <summary>
    ''' Adds one history row holding the snapshot. The ID is assigned here, so AsignarIDAvisoRetorno
    ''' in HistoricoAvisoRetorno leaves it untouched during the update.
    ''' </summary>
    <Task()> Public Shared Sub NuevoAvisoHistorico(ByVal data As AvisoRetorno.dataAvisoHistorico, ByVal services As ServiceProvider)
        Dim oHAvisoBs As New HistoricoAvisoRetorno
        Dim dtHAviso As DataTable = oHAvisoBs.AddNew
        Dim drNewHAviso As DataRow
        drNewHAviso = dtHAviso.NewRow

        drNewHAviso("IDAvisoRetorno") = AdminData.GetAutoNumeric
        drNewHAviso("ARNAlbaranRecogida") = data.NAlbaran
        drNewHAviso("ARContactoObra") = data.ContactoObra
        drNewHAviso("ARTelefono") = data.Telefono
        drNewHAviso("ARRecogidoPor") = data.RecogidoPor
        drNewHAviso("ARMatricula") = data.Matricula
        drNewHAviso("ARQAvisoRetorno") = data.QAvisoRetorno
        drNewHAviso("ARIDContador") = data.IDContador
        drNewHAviso("IDLineaAlbaran") = data.IDLineaAlbaran
        If Length(data.FechaAvisoRecogida) > 0 Then
            drNewHAviso("ARFechaAvisoRecogida") = data.FechaAvisoRecogida
        End If
        ' Date.MinValue marks "no planned date", so the column keeps the new row's default.
        If data.FechaPrevistaRetorno <> Date.MinValue Then
            drNewHAviso("ARFechaPrevistaRetorno") = data.FechaPrevistaRetorno
        End If
        drNewHAviso("ARTexto") = data.TextoAviso
        ' The detached row from NewRow is not added itself; a fresh row is added with a copy of
        ' its values.
        dtHAviso.Rows.Add(drNewHAviso.ItemArray)
        BusinessHelper.UpdateTable(dtHAviso)
    End Sub
#End Region

    ''' <summary>
    ''' Input for BorrarAvisoRetorno: IDLineaAlbaran holds the keys of the delivery-note lines whose
    ''' notice is removed.
    ''' </summary>
    <Serializable()> _
    Public Class dataBorrarAvisoRetorno
        Public IDLineaAlbaran() As Object
        Public IDOperario As String
        Public Sub New(ByVal IDLineaAlbaran() As Object, ByVal IDOperario As String)
            Me.IDLineaAlbaran = IDLineaAlbaran
            Me.IDOperario = IDOperario
        End Sub
    End Class

    ''' <summary>
    ''' Undoes a notice for a set of lines. Nothing is written, and no transaction is started, when
    ''' none of the keys match a line.
    ''' </summary>
    <Task()> Public Shared Sub BorrarAvisoRetorno(ByVal data As dataBorrarAvisoRetorno, ByVal services As ServiceProvider)
        Dim oRow As DataRow

        ' All lines are fetched in one query, with the keys compared as strings.
        Dim dtLas As DataTable = New AlbaranVentaLinea().Filter(New InListFilterItem("IDLineaAlbaran", data.IDLineaAlbaran, FilterType.String), Nothing, Nothing)
        If Not dtLas Is Nothing AndAlso dtLas.Rows.Count > 0 Then

            ' Looked up before the transaction and applied to every matching asset.
            Dim IDEstado As String = ProcessServer.ExecuteTask(Of Object, String)(AddressOf Activo.EstadoTrabajando, Nothing, services)

            ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)

            For Each oRow In dtLas.Rows

                Dim dtAct As DataTable = New Activo().Filter(New StringFilterItem("IDActivo", oRow("Lote")), Nothing, Nothing)
                ' Notice fields are cleared only on lines whose Lote matches an asset; lines
                ' without an asset keep their notice. No history row is written when a notice is
                ' removed.
                If Not dtAct Is Nothing AndAlso dtAct.Rows.Count > 0 Then
                    dtAct.Rows(0).Item("IDEstadoActivo") = IDEstado
                    BusinessHelper.UpdateTable(dtAct)

                    oRow("ARNAlbaranRecogida") = DBNull.Value
                    oRow("ARContactoObra") = DBNull.Value
                    oRow("ARTelefono") = DBNull.Value
                    oRow("ARRecogidoPor") = DBNull.Value
                    oRow("ARMatricula") = DBNull.Value
                    ' The quantity is reset to 0 rather than null, matching the Nz(..., 0)
                    ' fallback used when a notice is archived.
                    oRow("ARQAvisoRetorno") = 0
                    oRow("ARFechaAvisoRecogida") = DBNull.Value
                    oRow("ARFechaPrevistaRetorno") = DBNull.Value
                    oRow("ARIDContador") = DBNull.Value
                    oRow("ARTexto") = DBNull.Value

                End If
            Next

            ' All lines are saved in one update after the loop, whereas asset rows are saved one
            ' at a time inside it.
            BusinessHelper.UpdateTable(dtLas)
        End If

    End Sub

    ''' <summary>
    ''' Counter resolution order: the management centre's IDContadorAvisos, then
    ''' ParametroAlquiler.ContadorAvisoRetorno. It throws if both are empty. When a centre is given,
    ''' its counter replaces any IDContador the caller set, even with an empty value, and an empty
    ''' value then falls through to the parameter.
    ''' </summary>
    <Task()> Public Shared Sub GetContadorAvisoRetorno(ByVal data As dataContadorAvisoRetorno, ByVal services As ServiceProvider)
        If Length(data.IDCentroGestion) > 0 Then
            Dim oServCG As EntityInfoCache(Of CentroGestionInfo) = services.GetService(Of EntityInfoCache(Of CentroGestionInfo))()
            Dim oCentroGestionInfoInfo As CentroGestionInfo = oServCG.GetEntity(New Object() {data.IDCentroGestion})

            data.IDContador = oCentroGestionInfoInfo.IDContadorAvisos
        End If
        If Length(data.IDContador) = 0 Then
            Dim oParAlq As ParametroAlquiler = services.GetService(Of ParametroAlquiler)()
            data.IDContador = oParAlq.ContadorAvisoRetorno
        End If
        If Length(data.IDContador) > 0 Then
            ' If the counter id has no matching row, NAlbaran is left unchanged and no error is
            ' raised.
            Dim oCont As DataTable = New Contador().Filter(New StringFilterItem("IDContador", data.IDContador), Nothing, Nothing)
            If Not IsNothing(oCont) AndAlso oCont.Rows.Count > 0 Then
                ' The format comes from the counter row's Numerico, Contador, Longitud and Texto
                ' columns. This task uses Contador.FormatCounter, whereas GenerarAvisoRetorno gets
                ' its number from Contador.CounterValueID.
                Dim oParam As New General.Contador.DatosFormatCounter(oCont.Rows(0).Item("Numerico"), _
                                                               oCont.Rows(0)("Contador") & String.Empty, _
                                                               oCont.Rows(0).Item("Longitud"), _
                                                               oCont.Rows(0)("Texto") & String.Empty)
                data.NAlbaran = ProcessServer.ExecuteTask(Of Contador.DatosFormatCounter, String)(AddressOf Contador.FormatCounter, oParam, services)
            End If
        Else
            Throw New Exception("No hay un contador definido para los Avisos de Retorno.")
        End If
    End Sub

End Class
