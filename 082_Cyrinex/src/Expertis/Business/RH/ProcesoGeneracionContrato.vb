' Holds the shared tasks that process an employee contract row, wrapped in dataContrato, on its
' way to being saved. ProcessServer.ExecuteTask runs them, and each task reads data.HeaderRow, its
' RowState and its Original column versions to choose what to do. Along the way they default the
' entry date, keep a single active contract per operario, and validate and record substitutions in
' open IT and current excedencia records. They also refresh the Operario master row, append
' history entries and close dependent records when the contract stops being current.
' EstadoContrato must run before ValidaSustitucion, TratarSustitucion, ActualizarOperario and
' CerrarDependenciasDelContrato, because they branch on data.EstadoDelEstado. Option Compare Text
' makes every string comparison of IDs below case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Namespace Expertis.Business.RH
    ''' <summary>
    ''' The class has no instance state of its own. Everything one task passes to a later one
    ''' travels in the dataContrato argument, mainly EstadoDelEstado, blnSustitucion and
    ''' OperarioSustituto.
    ''' </summary>
    Public Class ProcesoGeneracionContrato

#Region " DataSet de datos "

        ''' <summary>
        ''' Carries values in and out of GetSituacionesBaja. The caller sets IDCausaBaja, and the
        ''' task fills IDSituacion and IDSituacionDetalle; both stay Nothing when the cause is not
        ''' found in the view.
        ''' </summary>
        <Serializable()> Public Class dataSituacionesBaja
            Public IDCausaBaja As String
            Public IDSituacion As String
            Public IDSituacionDetalle As String

            ''' <summary>
            ''' Only the cause is required up front; the two situation fields are left for
            ''' GetSituacionesBaja to fill.
            ''' </summary>
            Public Sub New(ByVal IDCausaBaja As String)
                MyBase.New
                Me.IDCausaBaja = IDCausaBaja
            End Sub
        End Class

#End Region

        ''' <summary>
        ''' Wraps the incoming row so that every later task works on the same dataContrato object
        ''' and its HeaderRow.
        ''' </summary>
        <Task()> Public Shared Function CrearContrato(ByVal data As DataRow, ByVal services As ServiceProvider) As dataContrato
            Return New dataContrato(data)
        End Function

        <Task()> Public Shared Sub InicializarFechaIngreso(ByVal data As dataContrato, ByVal services As ServiceProvider)
            If data.HeaderRow.RowState = DataRowState.Added Then
                ' Applies only to new contracts: a blank FechaIngreso takes FechaInicio, and a
                ' value the user entered is kept. Rows that already exist are never touched here.
                If Length(data.HeaderRow("FechaIngreso")) = 0 Then
                    data.HeaderRow("FechaIngreso") = data.HeaderRow("FechaInicio")
                End If
            End If
        End Sub

        <Task()> Public Shared Sub EstadoContrato(ByVal data As dataContrato, ByVal services As ServiceProvider)
            ' Converts the contract's own IDEstado into its enumRHEstadoContrato category, so
            ' later tasks compare against Vigente or No_Vigente rather than raw state codes.
            data.EstadoDelEstado = ProcessServer.ExecuteTask(Of String, Integer)(AddressOf RHEstadoContrato.EstadoDelEstado, data.HeaderRow("IDEstado"), services)
        End Sub

        ''' <summary>
        ''' Key: OpContrato
        ''' Se van a emparejar los contratos activos y pasivos de un operario:
        ''' si el contrato va a quedar activo, se busca el contrato activo de ese operario y se quita sus parámetros de contrato activo
        ''' </summary>
        ''' <param name="data"></param>
        ''' <param name="services"></param>
        ''' <remarks></remarks>
        <Task()> Public Shared Sub ContratoActivo(ByVal data As dataContrato, ByVal services As ServiceProvider)
            ' Only runs on insert. Any contract already flagged Activo for the same operario is
            ' switched off and saved straight away through UpdateTable, separately from the new
            ' row. Only the first returned row is changed.
            If data.HeaderRow.RowState = DataRowState.Added Then
                Dim filter As New Filter
                Dim tbContratos As DataTable
                filter.Add(New BooleanFilterItem("Activo", True))
                filter.Add(New StringFilterItem("IDOperario", data.HeaderRow("IDOperario")))
                tbContratos = New RHOperarioContrato().Filter(filter)
                If Not tbContratos Is Nothing AndAlso tbContratos.Rows.Count > 0 Then
                    tbContratos.Rows(0).Item("Activo") = False
                    BusinessHelper.UpdateTable(tbContratos)
                End If
                ' The new contract becomes the active one whether or not a previous active
                ' contract was found.
                data.HeaderRow("Activo") = True
            End If

        End Sub

        ''' <summary>
        ''' Se evalúa si hay que validar la sustitución cuando se crea el contrato o se cambia de operario sustituido.
        ''' </summary>
        ''' <param name="data"></param>
        ''' <param name="services"></param>
        ''' <remarks></remarks>
        <Task()> Public Shared Sub EvaluarSustituto(ByVal data As dataContrato, ByVal services As ServiceProvider)

            If data.HeaderRow.RowState = DataRowState.Added Then
                ' The non-short-circuit And combines a Boolean with a length. For example,
                ' Sustitucion True (-1) And a length of 6 gives 6, which is stored as True, while
                ' a length of 0 or Sustitucion False gives 0 (False).
                data.blnSustitucion = (Nz(data.HeaderRow("Sustitucion"), False) And Length(data.HeaderRow("IdOperarioSustituye")))
            ElseIf data.HeaderRow.RowState = DataRowState.Modified Then
                ' On an edit, validation is requested only when Sustitucion is set and the
                ' substituted operario changed to a different non-empty value. Otherwise
                ' blnSustitucion keeps the value the dataContrato already held.
                If Nz(data.HeaderRow("Sustitucion"), False) AndAlso Length(data.HeaderRow("IdOperarioSustituye")) > 0 _
                        AndAlso data.HeaderRow("IdOperarioSustituye") <> Nz(data.HeaderRow("IdOperarioSustituye", DataRowVersion.Original), Nothing) Then
                    data.blnSustitucion = True
                End If
            End If
            ' The actual check lives in ValidaSustitucion; this task only decides whether it is
            ' needed.
            If data.blnSustitucion Then ProcessServer.ExecuteTask(Of dataContrato)(AddressOf ValidaSustitucion, data, services)
        End Sub

        ''' <summary>
        ''' Se valida que el operario sustituido no esté siendo ya sustituido por otro operario.
        ''' </summary>
        ''' <param name="data"></param>
        ''' <param name="services"></param>
        ''' <remarks></remarks>
        <Task()> Public Shared Sub ValidaSustitucion(ByVal data As dataContrato, ByVal services As ServiceProvider)
            Dim IdSustituto As String = String.Empty
            Dim strIDEstado As String = String.Empty
            ' On insert, the current substituted operario and state are always taken as the values
            ' to validate.
            If data.HeaderRow.RowState = DataRowState.Added Then
                'Hay que buscar el contrato sustituto ACTIVO    
                IdSustituto = data.HeaderRow("IdOperarioSustituye") & String.Empty
                strIDEstado = data.HeaderRow("IDEstado")
            ElseIf data.HeaderRow.RowState = DataRowState.Modified Then
                ' On edit, a change of substituted operario supplies the pair to check.
                If Length(data.HeaderRow("IdOperarioSustituye")) > 0 _
                     AndAlso data.HeaderRow("IdOperarioSustituye") <> Nz(data.HeaderRow("IdOperarioSustituye", DataRowVersion.Original), Nothing) Then
                    IdSustituto = data.HeaderRow("IdOperarioSustituye")
                    strIDEstado = data.HeaderRow("IDEstado")

                End If
                ' A change of state alone also triggers the check, using the current substituted
                ' operario even if it did not change. If both changed, this block sets the same
                ' values again.
                If Length(data.HeaderRow("IDEstado")) > 0 _
                      AndAlso data.HeaderRow("IDEstado") <> Nz(data.HeaderRow("IDEstado", DataRowVersion.Original), Nothing) Then
                    IdSustituto = data.HeaderRow("IdOperarioSustituye") & String.Empty
                    strIDEstado = data.HeaderRow("IDEstado")
                End If
            End If
            ' Nothing is validated without both a substituted operario and a state, so an empty
            ' IdOperarioSustituye skips the whole check.
            If Length(IdSustituto) > 0 AndAlso Length(strIDEstado) > 0 Then
                ' Only a contract whose state resolves to Vigente can clash with another
                ' substitution.
                If data.EstadoDelEstado = enumRHEstadoContrato.Vigente Then
                    'Se hace un filtro que devuelva el contrato de sustituto si es:
                    '      -Activo
                    '      -Abierto
                    '      -Baja ITs
                    '      -excedencias
                    Dim FilterSustituto As New Cyrinex.Expertis.Engine.Filter
                    ' Looks for current contracts that already substitute the same operario. The
                    ' filter does not exclude the contract being processed.
                    FilterSustituto.Add(New StringFilterItem("IdOperarioSustituye", IdSustituto))
                    FilterSustituto.Add(New NumberFilterItem("Estado", enumRHEstadoContrato.Vigente))
                    Dim tbSustituto As DataTable = New BE.DataEngine().Filter("vNegRHEstadosContratosSustitutos", FilterSustituto)
                    If Not tbSustituto Is Nothing AndAlso tbSustituto.Rows.Count > 0 Then
                        'Si está en Activo, Abierto, Baja ITs
                        ' en estado IT
                        Dim FilterOper As New Cyrinex.Expertis.Engine.Filter
                        ' A clash is reported only if the substituted operario also has an open IT
                        ' whose Incidente flag is False.
                        FilterOper.Add(New StringFilterItem("IDOperario", IdSustituto))
                        FilterOper.Add(New BooleanFilterItem("Abierta", True))
                        FilterOper.Add(New BooleanFilterItem("Incidente", False))
                        ' Both lookups must return rows before an error is generated; either one
                        ' being empty lets the save continue.
                        Dim MyIt As DataTable = New BE.DataEngine().Filter("vRHOperarioIT", FilterOper)
                        If Not MyIt Is Nothing AndAlso MyIt.Rows.Count > 0 Then
                            ' Each '|' is filled in order by the extra arguments: first the
                            ' substituted operario, then the operario on the first existing
                            ' substitute contract found.
                            Dim strMsg As String = "El Operario '|' ya está siendo sustituido por el Operario '|'."
                            ApplicationService.GenerateError(strMsg, data.HeaderRow("IdOperarioSustituye"), tbSustituto.Rows(0)("IDOperario"))
                        End If
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' Key: OpContratoSustituto
        ''' Se asigna el operario del contrato como sustituto en la baja de IT abierta, o excedencia vigente, del operario sustituido
        ''' (en realidad sólo sería una, pero el sistema no lo obliga)
        ''' </summary>
        ''' <param name="data"></param>
        ''' <remarks></remarks>
        <Task()> Public Shared Sub TratarSustitucion(ByVal data As dataContrato, ByVal services As ServiceProvider)
            'Se actualiza el contrato del sustituto sólo cuando el estado del contrato original es Vigente(enumRHEstadoContrato.Vigente = 1)
            If data.EstadoDelEstado = enumRHEstadoContrato.Vigente Then
                'Hay que buscar el contrato sustituto ACTIVO    
                If data.HeaderRow.RowState = DataRowState.Modified Then
                    ' On edit, any previous substitute link is cleared first, even if the
                    ' substituted operario did not change. For example, if the original is A and
                    ' the current is B, A's open IT and current excedencia lose their substitute
                    ' and B's record is set below; if A stays A, the link is cleared and then set
                    ' again.
                    If Length(data.HeaderRow("IDOperarioSustituye", DataRowVersion.Original)) > 0 Then
                        'Se va a borrar el sustituto del contrato
                        data.OperarioSustituto = data.HeaderRow("IDOperarioSustituye", DataRowVersion.Original)
                        ProcessServer.ExecuteTask(Of dataContrato)(AddressOf BorrarSustituto, data, services)
                    End If
                End If
                ' Without a substituted operario only the clearing above happens.
                If Length(data.HeaderRow("IdOperarioSustituye")) > 0 Then
                    Dim Filter As New Cyrinex.Expertis.Engine.Filter
                    Filter.Add(New StringFilterItem("IDOperario", data.HeaderRow("IdOperarioSustituye")))
                    ' The view row for the substituted operario supplies the IT and Excedencia
                    ' flags that choose which record receives the substitute.
                    Dim tbContratoSustituto As DataTable = New BE.DataEngine().Filter("vRHOperariosSustitutos", Filter)
                    If Not tbContratoSustituto Is Nothing AndAlso tbContratoSustituto.Rows.Count > 0 Then
                        'Si es un IT modificamos el de baja de It abierto
                        Dim tbSustituto As DataTable
                        tbSustituto = Nothing
                        ' IT is tested first, so when both flags are set only the open IT is
                        ' updated.
                        If tbContratoSustituto.Rows(0).Item("IT") Then
                            ' The same filter object is reused, so the IDOperario condition added
                            ' above still applies along with Abierta.
                            Filter.Add(New BooleanFilterItem("Abierta", True))
                            tbSustituto = New RHOperarioIT().Filter(Filter)
                        ElseIf tbContratoSustituto.Rows(0).Item("Excedencia") Then
                            Filter.Add(New BooleanFilterItem("Vigente", True))
                            tbSustituto = New RHOperarioExcedencia().Filter(Filter)
                        End If
                        ' If the flags match no open IT or current excedencia, nothing is written.
                        If Not tbSustituto Is Nothing AndAlso tbSustituto.Rows.Count > 0 Then
                            ' Only the first matching record gets this contract's operario as
                            ' substitute, even if several are open.
                            tbSustituto.Rows(0).Item("IDOperarioSustituto") = data.HeaderRow("IdOperario")
                            BusinessHelper.UpdateTable(tbSustituto)
                        End If
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' Borrado del sustituto (baja iT o excedencia abierta en la que figuraba el operario)
        ''' </summary>
        ''' <param name="data"></param>
        ''' <param name="services"></param>
        ''' <remarks></remarks>
        <Task()> Public Shared Sub BorrarSustituto(ByVal data As dataContrato, ByVal services As ServiceProvider)
            'Borramos del sustituto anterior la IT
            ProcessServer.ExecuteTask(Of dataContrato)(AddressOf BorrarSustitutoIT, data, services)
            'Borramos del sustituto anterior la Excedencia
            ProcessServer.ExecuteTask(Of dataContrato)(AddressOf BorrarSustitutoExcedencia, data, services)

        End Sub

        ''' <summary>
        ''' Borramos en la IT del sustituto anterior, si la hubiera
        ''' </summary>
        ''' <param name="data"></param>
        ''' <param name="services"></param>
        ''' <remarks></remarks>
        <Task()> Public Shared Sub BorrarSustitutoIT(ByVal data As dataContrato, ByVal services As ServiceProvider)
            ' Relies on the caller having set data.OperarioSustituto beforehand; an empty value
            ' makes this a no-op.
            If Length(data.OperarioSustituto) > 0 Then
                Dim Filter As New Cyrinex.Expertis.Engine.Filter
                Filter.Add(New StringFilterItem("IDOperario", data.OperarioSustituto))
                Filter.Add(New BooleanFilterItem("Abierta", True))
                ' Every open IT of that operario is cleared, whoever was recorded as its
                ' substitute.
                Dim tbIT As DataTable = New RHOperarioIT().Filter(Filter)
                If Not tbIT Is Nothing AndAlso tbIT.Rows.Count > 0 Then
                    Dim drSustituto As DataRow
                    For Each drSustituto In tbIT.Rows
                        drSustituto.Item("IDOperarioSustituto") = DBNull.Value
                    Next
                    ' All cleared rows are saved in a single UpdateTable call.
                    BusinessHelper.UpdateTable(tbIT)
                End If
            End If

        End Sub

        ''' <summary>
        ''' Borramos en las Excedencias del sustituto anterior, si la hubiera
        ''' </summary>
        ''' <param name="data"></param>
        ''' <param name="services"></param>
        ''' <remarks></remarks>
        <Task()> Public Shared Sub BorrarSustitutoExcedencia(ByVal data As dataContrato, ByVal services As ServiceProvider)
            ' Same precondition as the IT variant: OperarioSustituto must already be set.
            If Length(data.OperarioSustituto) > 0 Then
                Dim Filter As New Cyrinex.Expertis.Engine.Filter
                Filter.Add(New StringFilterItem("IDOperario", data.OperarioSustituto))
                Filter.Add(New BooleanFilterItem("Vigente", True))
                ' The table holds current excedencias of the previously substituted operario, and
                ' every row found loses its substitute.
                Dim tbIT As DataTable = New RHOperarioExcedencia().Filter(Filter)
                If Not tbIT Is Nothing AndAlso tbIT.Rows.Count > 0 Then
                    Dim drSustituto As DataRow
                    For Each drSustituto In tbIT.Rows
                        drSustituto.Item("IDOperarioSustituto") = DBNull.Value
                    Next
                    BusinessHelper.UpdateTable(tbIT)
                End If
            End If

        End Sub

#Region " Métodos asociados al Operario "
        ''' <summary>
        ''' Una vez vigente y/o generado el contrato, se actualiza el operario con los campos más actuales
        ''' </summary>
        ''' <param name="data"></param>
        ''' <param name="services"></param>
        ''' <remarks></remarks>
        <Task()> Public Shared Sub ActualizarOperario(ByVal data As dataContrato, ByVal services As ServiceProvider)
            ' Only the active contract may overwrite the operario master data, so changes to
            ' inactive contracts leave Operario as it is.
            If data.HeaderRow.Item("Activo") Then
                ' Loads the operario row so the changes below can be applied to it and saved in
                ' one call at the end.
                Dim drOperario As DataRow = New Operario().GetItemRow(data.HeaderRow("IDOperario"))
                ' A contract that resolved to No_Vigente moves the operario to the company and
                ' section that RHEmpresa and RHSeccion return for a leaver.
                If data.EstadoDelEstado = enumRHEstadoContrato.No_Vigente Then
                    'Se ha completado la baja
                    '- Se le quita a Operario el contrato
                    '- Se va a la baja
                    drOperario("IDEmpresa") = ProcessServer.ExecuteTask(Of Object, String)(AddressOf RHEmpresa.GetEmpresaBaja, Nothing, services)
                    drOperario("IDSeccion") = ProcessServer.ExecuteTask(Of Object, String)(AddressOf RHSeccion.GetSeccionBaja, Nothing, services)
                    ' The leaver situation comes from the termination cause. Without IDCausaBaja,
                    ' the operario's IDSituacion and IDSituacionDetalle are left unchanged.
                    If Length(data.HeaderRow("IDCausaBaja")) > 0 Then
                        Dim dataSituacionesBaja As New dataSituacionesBaja(data.HeaderRow("IDCausaBaja"))
                        ProcessServer.ExecuteTask(Of dataSituacionesBaja)(AddressOf GetSituacionesBaja, dataSituacionesBaja, services)
                        ' If the cause was not found, GetSituacionesBaja leaves the field empty
                        ' and DBNull is written. IIf evaluates both branches before choosing one.
                        drOperario("IDSituacion") = IIf(Length(dataSituacionesBaja.IDSituacion) > 0, dataSituacionesBaja.IDSituacion, DBNull.Value)
                        drOperario("IDSituacionDetalle") = IIf(Length(dataSituacionesBaja.IDSituacionDetalle) > 0, dataSituacionesBaja.IDSituacionDetalle, DBNull.Value)
                    End If
                Else
                    ' For a current contract, company and section are copied only when the
                    ' contract provides them, so blanks never erase the operario's existing
                    ' values.
                    If Length(data.HeaderRow("IDEmpresa")) > 0 OrElse Length(data.HeaderRow("IDSeccion")) > 0 Then
                        If Length(data.HeaderRow("IDEmpresa")) > 0 Then drOperario("IDEmpresa") = data.HeaderRow("IDEmpresa")
                        If Length(data.HeaderRow("IDSeccion")) > 0 Then drOperario("IDSeccion") = data.HeaderRow("IDSeccion")
                    End If
                    ' The situation and detail are reset to the defaults returned for Alta on
                    ' every call in this branch.
                    drOperario("IDSituacion") = ProcessServer.ExecuteTask(Of enumBajaAlta, String)(AddressOf RHSituacion.GetSituacion, enumBajaAlta.Alta, services)
                    drOperario("IDSituacionDetalle") = ProcessServer.ExecuteTask(Of enumBajaAlta, String)(AddressOf RHSituacionDetalle.GetSituacionDetalle, enumBajaAlta.Alta, services)
                End If
                ' Category is copied only when present, but IDOficio is copied unconditionally, so
                ' an empty oficio on the contract is written to the operario.
                If Length(data.HeaderRow("IDCategoria")) > 0 Then drOperario("IDCategoria") = data.HeaderRow("IDCategoria")
                drOperario("IDOficio") = data.HeaderRow("IDOficio")
                ' Saves the table that owns the loaded operario row.
                BusinessHelper.UpdateTable(drOperario.Table)
            End If
        End Sub

#End Region

#Region " Métodos asociados al Histórico "
        ''' <summary>
        ''' Añade un registro al histórico del contrato
        ''' </summary>
        ''' <param name="data">Contrato</param>
        ''' <param name="services">Service</param>
        ''' <remarks></remarks>
        <Task()> Public Shared Sub AñadirContratoAlHistorico(ByVal data As dataContrato, ByVal services As ServiceProvider)

            ' Deleted or unchanged rows never produce history.
            If data.HeaderRow.RowState = DataRowState.Added Or data.HeaderRow.RowState = DataRowState.Modified Then
                Dim strIDOficio As String = String.Empty
                Dim strIDCategoria As String = String.Empty
                Dim strDescCategoria As String = String.Empty
                Dim dbSalario As Double = 0
                ' Edits are dated today; a new contract overrides this with its FechaInicio below.
                Dim datFechaInicio As Date = Date.Today
                Dim blnNuevo As Boolean = False

                ' Any change of oficio, category, category description or salary on an edit
                ' requests a history entry. The original values are captured only to drive the
                ' check at the end.
                If data.HeaderRow.RowState = DataRowState.Modified Then
                    If Length(data.HeaderRow("IDOficio")) > 0 AndAlso data.HeaderRow("IDOficio") <> Nz(data.HeaderRow("IDOficio", DataRowVersion.Original), Nothing) Then
                        blnNuevo = True
                        strIDOficio = data.HeaderRow("IDOficio", DataRowVersion.Original) & String.Empty
                    End If
                    If Length(data.HeaderRow("IDCategoria")) > 0 AndAlso data.HeaderRow("IDCategoria") <> Nz(data.HeaderRow("IDCategoria", DataRowVersion.Original), Nothing) Then
                        blnNuevo = True
                        strIDCategoria = data.HeaderRow("IDCategoria", DataRowVersion.Original) & String.Empty
                    End If
                    If Length(data.HeaderRow("DescCategoria")) > 0 AndAlso data.HeaderRow("DescCategoria") <> Nz(data.HeaderRow("DescCategoria", DataRowVersion.Original), Nothing) Then
                        blnNuevo = True
                        strDescCategoria = data.HeaderRow("DescCategoria", DataRowVersion.Original) & String.Empty
                    End If
                    ' Salario is compared as a value, not as text. For example, a change from 1000
                    ' to 1200 sets blnNuevo and stores 1000 in dbSalario.
                    If Length(data.HeaderRow("Salario")) > 0 AndAlso data.HeaderRow("Salario") <> Nz(data.HeaderRow("Salario", DataRowVersion.Original), Nothing) Then
                        blnNuevo = True
                        dbSalario = Nz(data.HeaderRow("Salario", DataRowVersion.Original), 0)
                    End If
                Else
                    ' A new contract always produces its first history entry, dated on its start
                    ' date.
                    blnNuevo = True
                    datFechaInicio = data.HeaderRow("FechaInicio")
                End If
                If blnNuevo Then
                    ' Fields that did not change, or that are new, fall back to the current
                    ' values.
                    If Length(strIDOficio) = 0 Then strIDOficio = data.HeaderRow("IDOficio") & String.Empty
                    If Length(strIDCategoria) = 0 Then strIDCategoria = data.HeaderRow("IDCategoria") & String.Empty
                    If Length(strDescCategoria) = 0 Then strDescCategoria = data.HeaderRow("DescCategoria") & String.Empty
                    If Length(dbSalario) = 0 Then dbSalario = Nz(data.HeaderRow("Salario"), 0)

                    ' Nothing is recorded unless there is an oficio, a category or a positive
                    ' salary. A contract with none of these adds no history.
                    If Length(strIDOficio) > 0 Or Length(strIDCategoria) > 0 Or dbSalario > 0 Then
                        Dim drctrHis As RHOperarioHistorial.dataAddHistorico
                        ' The entry is built from the current values of the contract, not the
                        ' captured originals. In the salary example the record holds 1200 with
                        ' today's date.
                        drctrHis = New RHOperarioHistorial.dataAddHistorico(data.HeaderRow("IDOpContrato"), _
                                                                                data.HeaderRow("IDOficio") & String.Empty, _
                                                                                data.HeaderRow("IDCategoria") & String.Empty, _
                                                                                data.HeaderRow("DescCategoria") & String.Empty, _
                                                                                Nz(data.HeaderRow("Salario"), 0), _
                                                                                datFechaInicio)
                        ProcessServer.ExecuteTask(Of RHOperarioHistorial.dataAddHistorico)(AddressOf RHOperarioHistorial.ADDOperarioHistorico, drctrHis, services)
                    End If
                End If
            End If

        End Sub
#End Region

#Region " Métodos para el cambio de estado de los contratos "
        ''' <summary>
        ''' Cierra todas las dependencias adicionales a tener en cuenta cuando se ha vencido el contrato 
        ''' </summary>
        ''' <param name="data">Contrato</param>
        ''' <param name="services">Service</param>
        ''' <remarks></remarks>
        <Task()> Public Shared Sub CerrarDependenciasDelContrato(ByVal data As dataContrato, ByVal services As ServiceProvider)
            'Controlamos sólo cuando se pasa a no vigente
            If data.HeaderRow.RowState <> DataRowState.Added Then
                ' Both sides are concatenated with String.Empty so that a DBNull state compares as
                ' an empty string instead of failing the comparison. Because of Option Compare
                ' Text, the comparison ignores case.
                If data.HeaderRow("IDEstado") & String.Empty <> data.HeaderRow("IDEstado", DataRowVersion.Original) & String.Empty Then
                    ' Dependencies are closed only on the transition into No_Vigente; other state
                    ' changes leave ITs, excedencias and substitutions untouched.
                    If data.EstadoDelEstado = enumRHEstadoContrato.No_Vigente Then
                        'Cerramos las ITs abiertas
                        ProcessServer.ExecuteTask(Of dataContrato)(AddressOf CerrarITSAbiertas, data, services)
                        ' Excedencias are closed regardless of Activo, while CerrarITSAbiertas
                        ' checks Activo itself.
                        ProcessServer.ExecuteTask(Of dataContrato)(AddressOf CerrarExcedenciasVigentes, data, services)
                        ' Here the current substituted operario is used, not the original, and the
                        ' link is removed through the same routine TratarSustitucion uses.
                        If Length(data.HeaderRow("IDOperarioSustituye")) > 0 Then
                            'Se va a borrar el sustituto del contrato
                            data.OperarioSustituto = data.HeaderRow("IDOperarioSustituye")
                            ProcessServer.ExecuteTask(Of dataContrato)(AddressOf BorrarSustituto, data, services)
                        End If
                    End If
                End If
            End If

        End Sub

        ''' <summary>
        ''' Cierra las IT abiertas en el momento en el que se da de baja un contrato
        ''' </summary>
        ''' <param name="data">Contrato</param>
        ''' <param name="services">Service</param>
        ''' <remarks></remarks>
        <Task()> Public Shared Sub CerrarITSAbiertas(ByVal data As dataContrato, ByVal services As ServiceProvider)
            'Cerramos las ITs abiertas
            If Nz(data.HeaderRow("Activo"), Nothing) Then
                'Si estaba vigente                
                Dim Filter As New Cyrinex.Expertis.Engine.Filter
                ' Only the ITs of the contract's own operario that are still open are affected.
                Filter.Add(New StringFilterItem("IDOperario", data.HeaderRow("IDOperario")))
                Filter.Add(New BooleanFilterItem("Abierta", True))
                Dim tbIT As DataTable = New RHOperarioIT().Filter(Filter)
                If Not tbIT Is Nothing AndAlso tbIT.Rows.Count > 0 Then
                    Dim drIT As DataRow
                    'Obtenemos el motivo de alta de IT
                    Dim strTipoParte As String
                    ' The discharge motivo is read once from parameters and applied to every IT
                    ' closed below.
                    strTipoParte = ProcessServer.ExecuteTask(Of Object, String)(AddressOf RHParametro.GetMotivoAltaIT, Nothing, services)

                    ' Each open IT is closed with the contract's FechaBaja as its end date, so
                    ' that date should be filled before the state changes.
                    For Each drIT In tbIT.Rows
                        drIT.Item("Abierta") = False
                        drIT.Item("FechaFinIT") = data.HeaderRow("FechaBaja")
                        drIT.Item("IDTipoParte") = strTipoParte
                    Next
                    ' All closed ITs are saved together.
                    BusinessHelper.UpdateTable(tbIT)
                End If
            End If

        End Sub

        ''' <summary>
        ''' Cierra las excedencias vigentes en el momento en el que se da de baja un contrato
        ''' </summary>
        ''' <param name="data">Contrato</param>
        ''' <param name="services">Service</param>
        ''' <remarks></remarks>
        <Task()> Public Shared Sub CerrarExcedenciasVigentes(ByVal data As dataContrato, ByVal services As ServiceProvider)
            'Cerramos las excedencias vigentes
            Dim Filter As New Cyrinex.Expertis.Engine.Filter
            ' Only excedencias still flagged Vigente for the contract's operario are affected.
            Filter.Add(New StringFilterItem("IDOperario", data.HeaderRow("IDOperario")))
            Filter.Add(New BooleanFilterItem("Vigente", True))
            Dim tbEx As DataTable = New RHOperarioExcedencia().Filter(Filter)
            If Not tbEx Is Nothing AndAlso tbEx.Rows.Count > 0 Then
                Dim drEx As DataRow
                ' Each one ends on the contract's FechaBaja as its real end date.
                For Each drEx In tbEx.Rows
                    drEx.Item("Vigente") = False
                    drEx.Item("FechaFinReal") = data.HeaderRow("FechaBaja")
                Next
                ' The closed excedencias are saved in one call.
                BusinessHelper.UpdateTable(tbEx)
            End If

        End Sub

#End Region

        ''' <summary>
        ''' Resolves the situation and detail that the operario should take for a termination cause,
        ''' filling the fields of the dataSituacionesBaja passed in.
        ''' </summary>
        <Task()> Public Shared Sub GetSituacionesBaja(ByVal data As dataSituacionesBaja, ByVal services As ServiceProvider)
            Dim tbBaja As DataTable = New BE.DataEngine().Filter("vNegRHCausaBaja", New StringFilterItem("IDCausaBaja", data.IDCausaBaja))
            ' If the cause has no row in the view, both output fields remain Nothing and the
            ' caller writes DBNull.
            If Not tbBaja Is Nothing AndAlso tbBaja.Rows.Count > 0 Then
                ' A cause without its own situation falls back to the general one returned for
                ' Baja.
                If Length(tbBaja.Rows(0).Item("IDSituacion")) > 0 Then
                    data.IDSituacion = tbBaja.Rows(0).Item("IDSituacion")
                Else
                    data.IDSituacion = ProcessServer.ExecuteTask(Of enumBajaAlta, String)(AddressOf RHSituacion.GetSituacion, enumBajaAlta.Baja, services)
                End If
                ' The detail falls back independently, so a cause may give its own situation but
                ' the default detail.
                If Length(tbBaja.Rows(0).Item("IDSituacionDetalle")) > 0 Then
                    data.IDSituacionDetalle = tbBaja.Rows(0).Item("IDSituacionDetalle")
                Else
                    data.IDSituacionDetalle = ProcessServer.ExecuteTask(Of enumBajaAlta, String)(AddressOf RHSituacionDetalle.GetSituacionDetalle, enumBajaAlta.Baja, services)
                End If
            End If

        End Sub

        ''' <summary>
        ''' Se actualiza el estado del contrato antes de grabar
        ''' </summary>
        ''' <param name="data">Contrato</param>
        ''' <param name="services">Service</param>
        ''' <remarks></remarks>
        <Task()> Public Shared Sub UpdateDataContrato(ByVal data As dataContrato, ByVal services As ServiceProvider)
            ' Runs two shared routines on the header row in this order just before the contract is
            ' written.
            ProcessServer.ExecuteTask(Of DataRow)(AddressOf Comunes.UpdateEntityRow, data.HeaderRow, services)
            ProcessServer.ExecuteTask(Of DataRow)(AddressOf Comunes.MarcarComoActualizado, data.HeaderRow, services)
        End Sub

    End Class
End Namespace
