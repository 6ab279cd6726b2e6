' Builds, fills and keeps consistent manufacturing order documents made of a header row plus
' component, route, tooling and origin tables; each step is a shared task run through
' ProcessServer.ExecuteTask with the document and a ServiceProvider. Generation from source rows
' runs the catalogue tasks (counter, quantities, warehouse, dates, structure and route, origins)
' against doc.Cabecera. Before that, AgruparPorArticulo and AgruparArticuloOF can merge source
' rows into one order per group. On save, AsignarValores assigns keys, header counter and
' parameters, component factors and phantom children, and route units and tooling, while
' ControlarComponentes rebuilds materials, operations and tooling when header changes and the
' order state allow it. State is shared only through the document tables, the services
' (parameters, caches, ProcessInfoOF) and database rows that several tasks write directly.
Option Compare Text
Option Strict Off

Imports System.Collections.Generic
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessLoad
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
Imports System.Linq


Public Class ProcesoOF

#Region " Clases auxiliares "

    ''' <summary>
    ''' Input for CalcularFecha: a base date, a lead time in days, a quantity, the article and
    ''' warehouse used to read the minimum lot, and a flag that decides the direction in which the
    ''' lead time is applied.
    ''' </summary>
    <Serializable()> _
    Public Class DatosCalcularFecha
        Public Fecha As Date
        Public Plazo As Integer
        ''' <summary>
        ''' Quantity divided by the article-warehouse minimum lot to decide how many times Plazo is
        ''' counted.
        ''' </summary>
        Public DblQ As Double
        Public IDArticulo As String
        Public IDAlmacen As String
        ''' <summary>
        ''' When True, CalcularFecha subtracts the scaled lead time from Fecha instead of adding it;
        ''' AgruparArticuloOF leaves it False, so it always gets end dates.
        ''' </summary>
        Public FechaInicio As Boolean
    End Class

    ''' <summary>
    ''' Carries the order identifier and the closing date that ContabilizacionOFCierre passes on to
    ''' the permanent-inventory closing posting.
    ''' </summary>
    <Serializable()> _
    Public Class DataCOFCierre

        Public IDOrden As Integer
        Public Fecha As Date

        Public Sub New()
        End Sub

        Public Sub New(ByVal IDOrden As Integer, ByVal Fecha As Date)
            Me.IDOrden = IDOrden
            Me.Fecha = Fecha
        End Sub
    End Class
#End Region

#Region " Creación "

    ''' <summary>
    ''' Wraps an OFCab header, such as those returned by AgruparPorArticulo, in a new DocumentoOF
    ''' that the catalogue tasks below then fill.
    ''' </summary>
    <Task()> Public Shared Function CrearDocumentoOrdenFabricacion(ByVal data As OFCab, ByVal services As ServiceProvider) As DocumentoOF
        Return New DocumentoOF(data)
    End Function

    ''' <summary>
    ''' Builds the document from an UpdatePackage instead of an OFCab; both paths yield the same
    ''' DocumentoOF type that every other task in this class takes.
    ''' </summary>
    <Task()> Public Shared Function CrearDocumento(ByVal data As UpdatePackage, ByVal services As ServiceProvider) As DocumentoOF
        Return New DocumentoOF(data)
    End Function

    ''' <summary>
    ''' Runs the save-time assignments in a fixed order. Primary keys come first because later steps
    ''' copy them: phantom children store their parent's IDOrdenEstructura in HijoDeFantasma, so
    ''' that identifier must already exist. The header counter and parameters follow, then the
    ''' component factor and phantom handling, then route production units and tooling.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValores(ByVal doc As DocumentoOF, ByVal services As ServiceProvider)

        ProcessServer.ExecuteTask(Of DocumentoOF)(AddressOf AsignarClavesPrimarias, doc, services)
        'Cabecera
        ProcessServer.ExecuteTask(Of DocumentoOF)(AddressOf ProcesoAsigCabecera, doc, services)
        'Lista de Materiales
        ProcessServer.ExecuteTask(Of DocumentoOF)(AddressOf ProcesoAsigComponentes, doc, services)
        'Lista de Operaciones
        ProcessServer.ExecuteTask(Of DocumentoOF)(AddressOf ProcesoAsigRutas, doc, services)
    End Sub

#End Region

#Region "Mantenimiento"

    ''' <summary>
    ''' After saving, runs data capture for the order. Under permanent inventory, it then reacts to
    ''' a state transition detected by comparing the header's current and original Estado.
    ''' </summary>
    <Task()> Public Shared Sub ProcesoPostUpdate(ByVal doc As DocumentoOF, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DocumentoOF)(AddressOf ControlarCapturaDeDatos, doc, services)

        Dim PG As ParametroGeneral = services.GetService(Of ParametroGeneral)()
        If PG.GestionInventarioPermanente Then
            ' Only a modified header whose Estado differs from its original value counts, so a
            ' newly added order never posts or removes closing entries here.
            If doc.HeaderRow.RowState = DataRowState.Modified AndAlso doc.HeaderRow("Estado") <> doc.HeaderRow("Estado", DataRowVersion.Original) Then
                Select Case CInt(doc.HeaderRow("Estado"))
                    Case enumofEstado.Cerrada
                        ' Entering Cerrada posts the closing entries dated with FechaFinReal,
                        ' inside the transaction that ContabilizacionOFCierre opens and commits.
                        ProcessServer.ExecuteTask(Of DataCOFCierre)(AddressOf ProcesoOF.ContabilizacionOFCierre, New DataCOFCierre(doc.HeaderRow("IDOrden"), doc.HeaderRow("FechaFinReal")), services)
                    Case Else
                        ' Leaving Cerrada for any other state deletes the closing entries by order
                        ' number, so closing the order again later posts them afresh.
                        If doc.HeaderRow("Estado", DataRowVersion.Original) = enumofEstado.Cerrada Then
                            ProcessServer.ExecuteTask(Of String)(AddressOf ProcesoOF.DesContabilizacionOFCierre, doc.HeaderRow("NOrden"), services)
                        End If
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills empty identifiers with AdminData.GetAutoNumeric for a new header and for newly added
    ''' rows of every child table. Rows that already carry an identifier keep it, so identifiers
    ''' assigned earlier by the generation tasks survive.
    ''' </summary>
    <Task()> Public Shared Sub AsignarClavesPrimarias(ByVal doc As DocumentoOF, ByVal services As ServiceProvider)
        ' Identificador de Orden de Fabricacion
        If doc.HeaderRow.RowState = DataRowState.Added Then
            If Length(doc.HeaderRow("IDOrden")) = 0 Then
                doc.HeaderRow("IDOrden") = AdminData.GetAutoNumeric()
            End If
        End If

        ' Identificador de Estructura de la Orden de Fabricacion
        Dim dtComponentes As DataTable = doc.dtComponentes.GetChanges(DataRowState.Added)
        ' GetChanges returns a copy, so it only tells whether added rows exist. The rows to fill
        ' come from the document table itself through Select with DataViewRowState.Added, so the
        ' new identifiers land in doc.dtComponentes and not in the copy.
        If Not doc.dtComponentes Is Nothing AndAlso Not dtComponentes Is Nothing AndAlso dtComponentes.Rows.Count > 0 Then
            Dim aDatos As DataRow() = doc.dtComponentes.Select(Nothing, Nothing, DataViewRowState.Added)
            Dim dr As DataRow
            For Each dr In aDatos
                If Length(dr("IDOrdenEstructura")) = 0 Then
                    dr("IDOrdenEstructura") = AdminData.GetAutoNumeric()
                End If
            Next
        End If

        ' Identificador de Ruta de la Orden de Fabricacion
        Dim dtRutas As DataTable = doc.dtRutas.GetChanges(DataRowState.Added)
        If Not doc.dtRutas Is Nothing AndAlso Not dtRutas Is Nothing AndAlso dtRutas.Rows.Count > 0 Then
            Dim aDatos As DataRow() = doc.dtRutas.Select(Nothing, Nothing, DataViewRowState.Added)
            Dim dr As DataRow
            For Each dr In aDatos
                If Length(dr("IDOrdenRuta")) = 0 Then
                    dr("IDOrdenRuta") = AdminData.GetAutoNumeric()
                End If
            Next
        End If

        ' Identificador de Utillaje de la Orden de Fabricacion
        Dim dtUtillajes As DataTable = doc.dtUtillajes.GetChanges(DataRowState.Added)
        If Not doc.dtUtillajes Is Nothing AndAlso Not dtUtillajes Is Nothing AndAlso dtUtillajes.Rows.Count > 0 Then
            Dim aDatos As DataRow() = doc.dtUtillajes.Select(Nothing, Nothing, DataViewRowState.Added)
            Dim dr As DataRow
            For Each dr In aDatos
                If Length(dr("IDOrdenRutaUtillaje")) = 0 Then
                    dr("IDOrdenRutaUtillaje") = AdminData.GetAutoNumeric()
                End If
            Next
        End If

        ' Identificador de Origen de la Orden de Fabricacion
        Dim dtOrigenes As DataTable = doc.dtOrigenes.GetChanges(DataRowState.Added)
        If Not doc.dtOrigenes Is Nothing AndAlso Not dtOrigenes Is Nothing AndAlso dtOrigenes.Rows.Count > 0 Then
            Dim aDatos As DataRow() = doc.dtOrigenes.Select(Nothing, Nothing, DataViewRowState.Added)
            Dim dr As DataRow
            For Each dr In aDatos
                If Length(dr("IDOrdenOrigen")) = 0 Then
                    dr("IDOrdenOrigen") = AdminData.GetAutoNumeric()
                End If
            Next
        End If

    End Sub

#End Region

#Region " Cabecera "

    ''' <summary>
    ''' Header assignment: the order number is drawn from the counter before the control parameters
    ''' are defaulted.
    ''' </summary>
    <Task()> Public Shared Sub ProcesoAsigCabecera(ByVal doc As DocumentoOF, ByVal services As ServiceProvider)
        ' Generar el nombre de la Orden de Forma Automática
        ProcessServer.ExecuteTask(Of DocumentoOF)(AddressOf AsignarContador, doc, services)
        'Parámetros
        ProcessServer.ExecuteTask(Of DocumentoOF)(AddressOf AsignarParametros, doc, services)
    End Sub

    ''' <summary>
    ''' Only a new order with a counter gets a number, drawn through a fresh ServiceProvider rather
    ''' than the caller's. If IDContador is empty, NOrden keeps what it had, and Materiales,
    ''' Operaciones and OrdenUtillaje generate nothing while NOrden is empty.
    ''' </summary>
    <Task()> Public Shared Sub AsignarContador(ByVal doc As DocumentoOF, ByVal services As ServiceProvider)
        If doc.HeaderRow.RowState = DataRowState.Added Then
            If Length(doc.HeaderRow("IdContador")) > 0 Then
                doc.HeaderRow("NOrden") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, doc.HeaderRow("IDContador"), New ServiceProvider)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Defaults ParamMaterial and ParamTerminado on a new order when either is empty or zero,
    ''' reading the production control setting from Parametro. A parameter that already has a
    ''' non-zero value is never replaced, even when the other one is being filled.
    ''' </summary>
    <Task()> Public Shared Sub AsignarParametros(ByVal doc As DocumentoOF, ByVal services As ServiceProvider)
        Dim strControlProduccion As String
        Dim lngParametros As Integer
        Dim lngCPProduccion As Integer
        Dim oParametro As Parametro
        If doc.HeaderRow.RowState = DataRowState.Added Then
            If (Length(doc.HeaderRow("ParamMaterial")) = 0 OrElse doc.HeaderRow("ParamMaterial") = 0) _
                Or (Length(doc.HeaderRow("ParamTerminado")) = 0 OrElse doc.HeaderRow("ParamTerminado") = 0) Then
                oParametro = New Parametro
                strControlProduccion = oParametro.ControlProduccion
                If Len(strControlProduccion) > 0 Then
                    ' The first character of the setting goes to ParamMaterial and the last to
                    ' ParamTerminado, converted implicitly under Option Strict Off. A setting "12"
                    ' gives 1 and 2, and a single character "3" feeds both parameters.
                    lngParametros = Left(strControlProduccion, 1)
                    lngCPProduccion = Right(strControlProduccion, 1)
                    If Length(doc.HeaderRow("ParamMaterial")) = 0 OrElse doc.HeaderRow("ParamMaterial") = 0 Then
                        doc.HeaderRow("ParamMaterial") = lngParametros
                    End If
                    If Length(doc.HeaderRow("ParamTerminado")) = 0 OrElse doc.HeaderRow("ParamTerminado") = 0 Then
                        doc.HeaderRow("ParamTerminado") = lngCPProduccion
                    End If
                Else
                    ' An empty setting raises an error through GenerateError instead of leaving
                    ' the parameters at zero.
                    ApplicationService.GenerateError("Los parámetros de producción no están correctamente configurados")
                End If
            End If
        End If
    End Sub

#End Region

#Region " Componentes "

    ''' <summary>
    ''' Keeps the child tables in step with the header. A new order gets its materials, operations
    ''' and tooling generated, with Operaciones always before OrdenUtillaje because tooling rows
    ''' take IDOrdenRuta from operation rows found by IDRutaOp. A modified order regenerates only
    ''' what its changed header fields require, subject to state checks.
    ''' </summary>
    <Task()> Public Shared Sub ControlarComponentes(ByVal doc As DocumentoOF, ByVal services As ServiceProvider)

        If doc.HeaderRow.RowState = DataRowState.Added Then

            ' A rework order takes the article itself as its only component instead of exploding a
            ' structure.
            If CBool(doc.HeaderRow("Reproceso")) Then
                ProcessServer.ExecuteTask(Of DocumentoOF)(AddressOf MaterialesReproceso, doc, services)
            Else
                'Generar Lista de Materiales
                ProcessServer.ExecuteTask(Of DocumentoOF)(AddressOf Materiales, doc, services)
            End If

            'Generar Lista de Operaciones
            ProcessServer.ExecuteTask(Of DocumentoOF)(AddressOf Operaciones, doc, services)

            'Generar Utillajes
            ProcessServer.ExecuteTask(Of DocumentoOF)(AddressOf OrdenUtillaje, doc, services)

        ElseIf doc.HeaderRow.RowState = DataRowState.Modified Then

            'El origen de la Lista de Operaciones ha variado
            If Length(doc.HeaderRow("IDRuta")) > 0 AndAlso Nz(doc.HeaderRow("IDRuta"), Nothing) <> Nz(doc.HeaderRow("IDRuta", DataRowVersion.Original), Nothing) _
                OrElse _
               Length(doc.HeaderRow("IDTipoRuta")) > 0 AndAlso Nz(doc.HeaderRow("IDtipoRuta"), Nothing) <> Nz(doc.HeaderRow("IDTiporuta", DataRowVersion.Original), Nothing) Then
                ' A change of IDRuta or IDTipoRuta to a non-empty value is refused once the order
                ' is Regularizada, Fabricada or Cerrada, or has any started or manufactured
                ' quantity. Otherwise tooling is removed before operations, both are regenerated
                ' in that order, and the order returns to Pendiente.
                If doc.HeaderRow("Estado") = enumofEstado.Regularizada _
                    Or doc.HeaderRow("Estado") = enumofEstado.Fabricada _
                    Or doc.HeaderRow("Estado") = enumofEstado.Cerrada _
                    Or doc.HeaderRow("QIniciada") > 0 _
                    Or doc.HeaderRow("QFabricada") > 0 Then
                    ApplicationService.GenerateError("El Estado de la Orden no permite modificar el origen de la lista de operaciones.")
                Else
                    'Eliminar Utillajes
                    ProcessServer.ExecuteTask(Of DocumentoOF)(AddressOf LimpiarUtillajes, doc, services)
                    'Eliminar Operaciones
                    ProcessServer.ExecuteTask(Of DocumentoOF)(AddressOf LimpiarOperaciones, doc, services)
                    'Generar Lista de Operaciones
                    ProcessServer.ExecuteTask(Of DocumentoOF)(AddressOf Operaciones, doc, services)
                    'Generar Utillajes
                    ProcessServer.ExecuteTask(Of DocumentoOF)(AddressOf OrdenUtillaje, doc, services)
                    'Actualizar Estado
                    doc.HeaderRow("Estado") = enumofEstado.Pendiente
                End If
            ElseIf Nz(doc.HeaderRow("QFabricar"), Nothing) <> Nz(doc.HeaderRow("QFabricar", DataRowVersion.Original), Nothing) Then
                ' A change of QFabricar alone is refused only for Fabricada or Cerrada. Otherwise
                ' the new quantity is copied to the top-level operations, meaning rows with no
                ' IDOrdenRutaPadre and FueraProceso = 0; child and out-of-process rows keep their
                ' own quantity.
                If doc.HeaderRow("Estado") = enumofEstado.Fabricada _
                    Or doc.HeaderRow("Estado") = enumofEstado.Cerrada Then
                    ApplicationService.GenerateError("El Estado de la Orden no permite modificar la cantidad a fabricar.")
                Else
                    Dim aDr() As DataRow = doc.dtRutas.Select("IDOrdenRutaPadre IS NULL AND FueraProceso = 0")
                    For Each DrParent As DataRow In aDr
                        DrParent("QFabricar") = doc.HeaderRow("QFabricar")
                    Next
                End If
            ElseIf Nz(doc.HeaderRow("FechaInicio"), Nothing) <> Nz(doc.HeaderRow("FechaInicio", DataRowVersion.Original), Nothing) Then
                If doc.dtRutas.Rows.Count > 0 Then
                End If
            End If

            'El origen del Lista de Materiales ha variado
            If Length(doc.HeaderRow("IDEstructura")) > 0 AndAlso Nz(doc.HeaderRow("IDEstructura"), Nothing) <> Nz(doc.HeaderRow("IDEstructura", DataRowVersion.Original), Nothing) _
                OrElse _
               Length(doc.HeaderRow("IDTipoEstructura")) > 0 AndAlso Nz(doc.HeaderRow("IDtipoEstructura"), Nothing) <> Nz(doc.HeaderRow("IDtipoEstructura", DataRowVersion.Original), Nothing) Then
                ' This structure check runs independently of the route check above, so one save
                ' can regenerate both lists. It refuses the change under the same states and
                ' started or manufactured quantities.
                If doc.HeaderRow("Estado") = enumofEstado.Regularizada _
                    Or doc.HeaderRow("Estado") = enumofEstado.Fabricada _
                    Or doc.HeaderRow("Estado") = enumofEstado.Cerrada _
                    Or doc.HeaderRow("QIniciada") > 0 _
                    Or doc.HeaderRow("QFabricada") > 0 Then
                    ApplicationService.GenerateError("El Estado de la Orden no permite modificar el origen de la lista de materiales.")
                Else
                    'Eliminar componentes
                    ProcessServer.ExecuteTask(Of DocumentoOF)(AddressOf LimpiarMateriales, doc, services)
                    'Grenerar Lista de Materiales
                    If doc.HeaderRow("Reproceso") Then
                        ' Regeneration follows the current Reproceso flag, so the kind of list
                        ' produced matches the header as it is now.
                        ProcessServer.ExecuteTask(Of DocumentoOF)(AddressOf MaterialesReproceso, doc, services)
                    Else
                        ProcessServer.ExecuteTask(Of DocumentoOF)(AddressOf Materiales, doc, services)
                    End If
                End If
            ElseIf Nz(doc.HeaderRow("QFabricar"), Nothing) <> Nz(doc.HeaderRow("QFabricar", DataRowVersion.Original), Nothing) Then
                'Variación en la Cantidad a Fabricar
                If doc.dtComponentes.Rows.Count > 0 Then
                    ' When only QFabricar changed, each component reruns the Cantidad business
                    ' rule with the new QFabricar passed in BusinessData, so its need is
                    ' recomputed from its unchanged Cantidad. The returned row is assigned only to
                    ' the loop variable, so just the changes the rule makes to the passed row
                    ' reach the table.
                    Dim dr As DataRow
                    For Each dr In doc.dtComponentes.Rows
                        Dim drMod As New BusinessData
                        drMod("QFabricar") = doc.HeaderRow("QFabricar")
                        dr = New OrdenEstructura().ApplyBusinessRule("Cantidad", dr("Cantidad"), dr, drMod)
                    Next
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' For a modified header in Cerrada, closes the order through OrdenFabricacion.CerrarOFDesdeOF
    ''' with today as closing date. It checks only the current state, not whether the state changed
    ''' in this save.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarEstadoParaCerrar(ByVal doc As DocumentoOF, ByVal services As ServiceProvider)
        'Si El estado pasa a cerrarse
        If doc.HeaderRow.RowState = DataRowState.Modified AndAlso doc.HeaderRow("Estado") = enumofEstado.Cerrada Then

            Dim DatosCerrarOF As New OrdenFabricacion.DatosCerrarOFDesdeOF
            DatosCerrarOF.DrOrden = doc.HeaderRow
            DatosCerrarOF.FechaCierre = Today.Date
            ProcessServer.ExecuteTask(Of OrdenFabricacion.DatosCerrarOFDesdeOF)(AddressOf OrdenFabricacion.CerrarOFDesdeOF, DatosCerrarOF, services)

        End If
    End Sub

    ''' <summary>
    ''' Marks every component of this order as deleted in doc.dtComponentes. Unlike
    ''' LimpiarOperaciones, nothing is written to the database here; the deletions stay pending in
    ''' the table.
    ''' </summary>
    <Task()> Public Shared Sub LimpiarMateriales(ByVal doc As DocumentoOF, ByVal services As ServiceProvider)
        If doc.dtComponentes.Rows.Count > 0 Then
            ' A NumberFilterItem composed with AdoFilterComposer yields a DataTable.Select
            ' expression, which is used here on the in-memory table.
            Dim f As String = New NumberFilterItem("IDOrden", doc.HeaderRow("IDOrden")).Compose(New AdoFilterComposer)
            Dim aDr() As DataRow = doc.dtComponentes.Select(f)
            Dim DrComp As DataRow
            For Each DrComp In aDr
                DrComp.Delete()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Explodes the structure into component rows: by article plus IDEstructura when an explicit
    ''' structure is set, otherwise by IDTipoEstructura alone. Nothing happens unless there is an
    ''' article, a structure or structure type, a positive IDOrden and an NOrden, which is why keys
    ''' and the counter must be assigned first.
    ''' </summary>
    <Task()> Public Shared Sub Materiales(ByVal doc As DocumentoOF, ByVal services As ServiceProvider)

        If Length(doc.HeaderRow("IDArticulo")) > 0 And (Length(doc.HeaderRow("IDEstructura")) > 0 Or Length(doc.HeaderRow("IDTipoEstructura")) > 0) _
            And doc.HeaderRow("IDOrden") > 0 _
            And Length(doc.HeaderRow("NOrden")) > 0 Then

            Dim fEstructura As New Filter
            If Length(doc.HeaderRow("IDEstructura")) > 0 Then
                fEstructura.Add(New StringFilterItem("IDArticulo", doc.HeaderRow("IDArticulo")))
                fEstructura.Add(New StringFilterItem("IDEstructura", doc.HeaderRow("IDEstructura")))
            ElseIf Length(doc.HeaderRow("IDTipoEstructura")) > 0 Then
                fEstructura.Add(New StringFilterItem("IDTipoEstructura", doc.HeaderRow("IDTipoEstructura")))
            End If
            Dim dtEstructura As DataTable = New Estructura().Filter(fEstructura)
            If dtEstructura.Rows.Count > 0 Then
                Dim BD As New BusinessData(doc.HeaderRow)

                Dim DrNewArt As DataRow

                For Each DrArt As DataRow In dtEstructura.Rows
                    DrNewArt = doc.dtComponentes.NewRow
                    DrNewArt("IDOrdenEstructura") = AdminData.GetAutoNumeric()
                    'Datos de la Orden e Identificadores del Registro
                    DrNewArt("IDOrden") = doc.HeaderRow("IDOrden")
                    'Detalle del Componente
                    DrNewArt("IDComponente") = DrArt("IDComponente")
                    ' The IDComponente business rule fills columns from the component and the
                    ' header data in BD. The values assigned after it (quantities, sequence,
                    ' units, factor) overwrite whatever the rule set for those columns.
                    DrNewArt = New OrdenEstructura().ApplyBusinessRule("IDComponente", DrArt("IDComponente"), DrNewArt, BD)
                    DrNewArt("NOrden") = doc.HeaderRow("NOrden")
                    DrNewArt("Cantidad") = DrArt("Cantidad")
                    DrNewArt("Merma") = DrArt("Merma")
                    DrNewArt("secuencia") = DrArt("secuencia")
                    ' The need is the per-unit quantity times the order quantity, grossed up by
                    ' the scrap percentage. For example, Cantidad 2, QFabricar 50 and Merma 10
                    ' give 2 × 50 × 1.10 = 110.
                    DrNewArt("QNecesaria") = (DrNewArt("Cantidad") * doc.HeaderRow("QFabricar")) * (1 + (DrNewArt("Merma") / 100))
                    DrNewArt("QConsumida") = 0
                    DrNewArt("IDEstrComp") = DrArt("IDEstrComp")
                    DrNewArt("HijoDeFantasma") = DBNull.Value
                    DrNewArt("IDUdMedidaProduccion") = DrArt("IDUdMedidaProduccion")
                    DrNewArt("CantidadProduccion") = DrArt("CantidadProduccion")
                    DrNewArt("Factor") = DrArt("Factor")
                    ' The parent is added, with its identifier already set, before its phantom
                    ' children are built, because each child stores that identifier in
                    ' HijoDeFantasma. ImportRow keeps the children's Added state, so they are
                    ' saved together with the document.
                    doc.dtComponentes.Rows.Add(DrNewArt)

                    'Generar Componentes de Producto Fantasma
                    Dim dt As DataTable = ProcessServer.ExecuteTask(Of DataRow, DataTable)(AddressOf ProcesoOF.CrearComponentesArticuloFantasma, DrNewArt, services)
                    If Not dt Is Nothing Then
                        For Each dr As DataRow In dt.Rows
                            doc.dtComponentes.ImportRow(dr)
                        Next
                    End If
                Next

            End If

        End If

    End Sub

    ''' <summary>
    ''' Builds a rework list: a single component equal to the order's own article, with quantity 1,
    ''' no scrap and sequence 0, so QNecesaria equals QFabricar; an order of 40 needs 40.
    ''' </summary>
    <Task()> Public Shared Sub MaterialesReproceso(ByVal doc As DocumentoOF, ByVal services As ServiceProvider)

        If Length(doc.HeaderRow("IDArticulo")) > 0 _
            And doc.HeaderRow("IDOrden") > 0 _
            And Length(doc.HeaderRow("NOrden")) > 0 Then

            Dim BD As New BusinessData(doc.HeaderRow)
            Dim DrNewArt As DataRow = doc.dtComponentes.NewRow
            DrNewArt("IDOrdenEstructura") = AdminData.GetAutoNumeric()
            DrNewArt("Factor") = 1
            DrNewArt("IDOrden") = doc.HeaderRow("IDOrden")
            DrNewArt("IDComponente") = doc.HeaderRow("IDArticulo")
            DrNewArt = New OrdenEstructura().ApplyBusinessRule("IDComponente", doc.HeaderRow("IDArticulo"), DrNewArt, BD)
            DrNewArt("NOrden") = doc.HeaderRow("NOrden")
            DrNewArt("Cantidad") = 1
            DrNewArt("Merma") = 0
            DrNewArt("secuencia") = 0
            DrNewArt("QNecesaria") = DrNewArt("Cantidad") * doc.HeaderRow("QFabricar")
            DrNewArt("QConsumida") = 0
            DrNewArt("HijoDeFantasma") = DBNull.Value
            DrNewArt("CantidadProduccion") = 1
            ' Adding the ItemArray creates a new Added row from the values, as no row of the table
            ' has yet been added with them.
            doc.dtComponentes.Rows.Add(DrNewArt.ItemArray)

        End If

    End Sub

#End Region

#Region " Operaciones "

    ''' <summary>
    ''' Removes this order's operations in two places. Each matching row is deleted and accepted in
    ''' doc.dtRutas, so it disappears with no pending deletion. A copy imported into a clone of the
    ''' table is deleted there and written at once with BusinessHelper.UpdateTable.
    ''' </summary>
    <Task()> Public Shared Sub LimpiarOperaciones(ByVal doc As DocumentoOF, ByVal services As ServiceProvider)
        If doc.dtRutas.Rows.Count > 0 Then
            Dim dtDelete As DataTable = doc.dtRutas.Clone
            Dim aDr As List(Of DataRow) = doc.dtRutas.AsEnumerable.Where(Function(c) Not c.IsNull("IDOrden") AndAlso c("IDOrden") = doc.HeaderRow("IDOrden")).ToList

            For Each dr As DataRow In aDr
                ' ImportRow runs before Delete, so the copy carries the row's values and state. A
                ' row that was still Added gives an Added copy, which its Delete simply drops, so
                ' no database delete is issued for rows that were never saved.
                dtDelete.ImportRow(dr)
                dr.Delete()
                dr.AcceptChanges()
            Next

            If dtDelete.Rows.Count > 0 Then
                For Each dr As DataRow In dtDelete.Rows
                    dr.Delete()
                Next
                BusinessHelper.UpdateTable(dtDelete)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Copies the route's operations, ordered by Secuencia, into new operation rows for the order,
    ''' each with a fresh IDOrdenRuta. It has the same preconditions as Materiales, with a route or
    ''' route type in place of a structure.
    ''' </summary>
    <Task()> Public Shared Sub Operaciones(ByVal doc As DocumentoOF, ByVal services As ServiceProvider)

        If Length(doc.HeaderRow("IDArticulo")) > 0 And (Length(doc.HeaderRow("IDRuta")) > 0 Or Length(doc.HeaderRow("IDTipoRuta")) > 0) _
            And doc.HeaderRow("IDOrden") > 0 _
            And Length(doc.HeaderRow("NOrden")) > 0 Then

            Dim fRutas As New Filter
            If Length(doc.HeaderRow("IDRuta")) > 0 Then
                fRutas.Add(New StringFilterItem("IDArticulo", doc.HeaderRow("IDArticulo")))
                fRutas.Add(New StringFilterItem("IDRuta", doc.HeaderRow("IDRuta")))
            Else
                If Len(doc.HeaderRow("IDTipoRuta")) > 0 Then
                    fRutas.Add(New StringFilterItem("IDTipoRuta", doc.HeaderRow("IDTipoRuta")))
                End If
            End If

            Dim dtRutas As DataTable = New Ruta().Filter(fRutas, "Secuencia")

            If dtRutas.Rows.Count > 0 Then

                Dim drNewOperacion As DataRow
                For Each dRow As DataRow In dtRutas.Rows
                    drNewOperacion = doc.dtRutas.NewRow
                    'Identificadores
                    drNewOperacion("IDOrdenRuta") = AdminData.GetAutoNumeric()
                    drNewOperacion("IDOrden") = doc.HeaderRow("IDOrden")
                    drNewOperacion("NOrden") = doc.HeaderRow("NOrden")
                    'Datos de la Ruta
                    drNewOperacion("secuencia") = dRow("secuencia")
                    drNewOperacion("TipoOperacion") = dRow("TipoOperacion")
                    drNewOperacion("IDOperacion") = dRow("IDOperacion")
                    drNewOperacion("DescOperacion") = dRow("DescOperacion")
                    drNewOperacion("Critica") = dRow("Critica")
                    drNewOperacion("IDCentro") = dRow("IDCentro")
                    drNewOperacion("FactorHombre") = dRow("FactorHombre")
                    drNewOperacion("FactorProduccion") = dRow("FactorProduccion")
                    drNewOperacion("TiempoPrep") = dRow("TiempoPrep")
                    drNewOperacion("UdTiempoPrep") = dRow("UdTiempoPrep")
                    drNewOperacion("TiempoEjecUnit") = dRow("TiempoEjecUnit")
                    drNewOperacion("UdTiempoEjec") = dRow("UdTiempoEjec")
                    drNewOperacion("CantidadTiempo") = dRow("CantidadTiempo")
                    drNewOperacion("CantidadTiempo100") = dRow("CantidadTiempo100")
                    drNewOperacion("Rendimiento") = dRow("Rendimiento")
                    drNewOperacion("UdTiempo") = dRow("UdTiempo")

                    ' When the route gives no production unit, the article's internal unit from
                    ' the article cache is used; AsignarUDProduccion applies the same fallback at
                    ' save time.
                    If Length(dRow("IDUdProduccion")) = 0 Then
                        Dim cache As EntityInfoCache(Of ArticuloInfo) = services.GetService(Of EntityInfoCache(Of ArticuloInfo))()
                        Dim artInfo As ArticuloInfo = cache.GetEntity(doc.HeaderRow("IDArticulo"))
                        drNewOperacion("IDUdProduccion") = artInfo.IDUDInterna
                    Else
                        drNewOperacion("IDUDProduccion") = dRow("IDUDProduccion")
                    End If

                    drNewOperacion("Ciclo") = dRow("Ciclo")
                    drNewOperacion("TiempoCiclo") = dRow("TiempoCiclo")
                    drNewOperacion("UDTiempoCiclo") = dRow("UDTiempoCiclo")
                    drNewOperacion("LoteCiclo") = dRow("LoteCiclo")
                    drNewOperacion("SolapePor") = dRow("SolapePor")
                    drNewOperacion("SolapeLote") = dRow("SolapeLote")
                    drNewOperacion("ControlProduccion") = dRow("ControlProduccion")
                    drNewOperacion("QFabricar") = doc.HeaderRow("QFabricar")
                    drNewOperacion("IDCContable") = dRow("IDCContable")
                    drNewOperacion("IdDocumentoEspecificacion") = dRow("IdDocumentoEspecificacion")
                    drNewOperacion("IDRutaOp") = dRow("IDRutaOp")
                    ' The IDRutaOp business rule runs after the copied values, so it works on a
                    ' populated row. PlazoSub and UDTiempoPlazo are then reset to a zero lead time
                    ' in hours by default.
                    drNewOperacion = New OrdenRuta().ApplyBusinessRule("IDRutaOp", _
                                                                       drNewOperacion("IDRutaOp"), drNewOperacion)

                    drNewOperacion("PlazoSub") = 0
                    drNewOperacion("UDTiempoPlazo") = enumorTiempo.Horas

                    ' For a subcontracted operation, the supplier lead time comes from
                    ' RutaProveedor for the same operation and centre. Sorting the view by
                    ' Principal and finding True picks the main supplier, and without one the zero
                    ' default stays. Reusing fRutas is harmless because the route query has
                    ' already run.
                    If drNewOperacion("TipoOperacion") = enumtrTipoOperacion.SubContratación Then
                        fRutas.Clear()
                        fRutas.Add(New NumberFilterItem("IDRutaOp", drNewOperacion("IDRutaOp")))
                        fRutas.Add(New StringFilterItem("IDCentro", drNewOperacion("IDCentro")))

                        Dim dt As DataTable = New RutaProveedor().Filter(fRutas)
                        If dt.Rows.Count > 0 Then
                            dt.DefaultView.Sort = "Principal"
                            Dim idx As Integer = dt.DefaultView.Find(True)
                            If idx >= 0 Then
                                drNewOperacion("PlazoSub") = dt.DefaultView.Item(idx).Row("PlazoSub")
                                drNewOperacion("UDTiempoPlazo") = dt.DefaultView.Item(idx).Row("UDTiempoPlazo")
                            End If
                        End If
                    End If
                    ' A freshly generated operation starts with zero good, rejected and doubtful
                    ' quantities.
                    drNewOperacion("QBuena") = 0
                    drNewOperacion("QRechazada") = 0
                    drNewOperacion("QDudosa") = 0

                    doc.dtRutas.Rows.Add(drNewOperacion)

                Next

            End If

        End If

    End Sub

    ''' <summary>
    ''' Applies the same two-step removal as LimpiarOperaciones to this order's tooling rows;
    ''' ControlarComponentes runs it before LimpiarOperaciones.
    ''' </summary>
    <Task()> Public Shared Sub LimpiarUtillajes(ByVal doc As DocumentoOF, ByVal services As ServiceProvider)
        If doc.dtUtillajes.Rows.Count > 0 Then
            Dim dtDelete As DataTable = doc.dtUtillajes.Clone
            Dim aDr As List(Of DataRow) = doc.dtUtillajes.AsEnumerable.Where(Function(c) Not c.IsNull("IDOrden") AndAlso c("IDOrden") = doc.HeaderRow("IDOrden")).ToList

            For Each dr As DataRow In aDr
                dtDelete.ImportRow(dr)
                dr.Delete()
                dr.AcceptChanges()
            Next

            If dtDelete.Rows.Count > 0 Then
                For Each dr As DataRow In dtDelete.Rows
                    dr.Delete()
                Next
                BusinessHelper.UpdateTable(dtDelete)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Generates tooling rows from each route operation's RutaUtillaje entries and links each one
    ''' to the order operation that has the same IDRutaOp, taking the first match. It must follow
    ''' Operaciones so that such a row already exists in doc.dtRutas.
    ''' </summary>
    <Task()> Public Shared Sub OrdenUtillaje(ByVal doc As DocumentoOF, ByVal services As ServiceProvider)

        ' Se Generan los Utillajes de la Orden
        If Length(doc.HeaderRow("IDArticulo")) > 0 And (Length(doc.HeaderRow("IDRuta")) > 0 Or Length(doc.HeaderRow("IDTipoRuta")) > 0) _
            And doc.HeaderRow("IDOrden") > 0 _
            And Length(doc.HeaderRow("NOrden")) > 0 Then

            Dim fRutas As New Filter
            If Length(doc.HeaderRow("IDRuta")) > 0 Then
                fRutas.Add(New StringFilterItem("IDArticulo", doc.HeaderRow("IDArticulo")))
                fRutas.Add(New StringFilterItem("IDRuta", doc.HeaderRow("IDRuta")))
            Else
                If Len(doc.HeaderRow("IDTipoRuta")) > 0 Then
                    fRutas.Add(New StringFilterItem("IDTipoRuta", doc.HeaderRow("IDTipoRuta")))
                End If
            End If

            ' Unlike in Operaciones, this query is not sorted, so tooling rows are produced in the
            ' order Ruta.Filter returns them.
            Dim dtRutas As DataTable = New Ruta().Filter(fRutas)

            If dtRutas.Rows.Count > 0 Then
                Dim dtRutaUtillaje As DataTable
                Dim aDrO() As DataRow
                For Each dr As DataRow In dtRutas.Rows
                    dtRutaUtillaje = New RutaUtillaje().Filter(New NumberFilterItem("IDRutaOp", dr("IDRutaOp")))

                    aDrO = doc.dtRutas.Select(New NumberFilterItem("IDRutaOp", dr("IDRutaOp")).Compose(New AdoFilterComposer))

                    Dim drNewUtillaje As DataRow
                    For Each drU As DataRow In dtRutaUtillaje.Rows
                        drNewUtillaje = doc.dtUtillajes.NewRow

                        'Identificadores
                        drNewUtillaje("IDOrdenRutaUtillaje") = AdminData.GetAutoNumeric()
                        drNewUtillaje("IDOrden") = doc.HeaderRow("IDOrden")
                        drNewUtillaje("NOrden") = doc.HeaderRow("NOrden")
                        drNewUtillaje("IDOrdenRuta") = aDrO(0)("IDOrdenRuta")
                        'Detalle del Utillaje
                        drNewUtillaje("IDUtillaje") = drU("IDUtillaje")
                        ' The IDUtillaje business rule fills the tool's own data first; Texto and
                        ' critico from the route definition are then written over it.
                        drNewUtillaje = New OrdenUtillaje().ApplyBusinessRule("IDUtillaje", drNewUtillaje("IDUtillaje"), drNewUtillaje)
                        drNewUtillaje("Texto") = drU("Texto")
                        drNewUtillaje("critico") = drU("critico")

                        doc.dtUtillajes.Rows.Add(drNewUtillaje)
                    Next

                Next

            End If

        End If

    End Sub

#End Region

#Region " Recalculo "

    ''' <summary>
    ''' Runs the data-capture task for the header's IDOrden; a document with no header row is
    ''' skipped.
    ''' </summary>
    <Task()> Public Shared Sub ControlarCapturaDeDatos(ByVal doc As DocumentoOF, ByVal services As ServiceProvider)
        If Not doc.HeaderRow Is Nothing Then
            ProcessServer.ExecuteTask(Of Integer)(AddressOf TipoCaptura.CapturaDeDatos, doc.HeaderRow("IDOrden"), services)
        End If
    End Sub

#Region " Materiales "

    ''' <summary>
    ''' Component assignment at save time: default factors are set before phantom articles are
    ''' handled.
    ''' </summary>
    <Task()> Public Shared Sub ProcesoAsigComponentes(ByVal doc As DocumentoOF, ByVal services As ServiceProvider)

        ' Estableciendo Factor
        ProcessServer.ExecuteTask(Of DocumentoOF)(AddressOf AsignarFactor, doc, services)

        ' Gestión del Articulo Fantasma
        ProcessServer.ExecuteTask(Of DocumentoOF)(AddressOf GestionArticuloFantasma, doc, services)

    End Sub

    ''' <summary>
    ''' Sets Factor to 1 on added component rows that have none. Loaded or modified rows keep their
    ''' factor.
    ''' </summary>
    <Task()> Public Shared Sub AsignarFactor(ByVal doc As DocumentoOF, ByVal services As ServiceProvider)
        ' Establece un Factor de 1 por defecto
        Dim dtComponentes As DataTable = doc.dtComponentes.GetChanges(DataRowState.Added)
        If Not doc.dtComponentes Is Nothing AndAlso Not dtComponentes Is Nothing AndAlso dtComponentes.Rows.Count > 0 Then
            Dim aDatos As DataRow() = doc.dtComponentes.Select(Nothing, Nothing, DataViewRowState.Added)
            Dim dr As DataRow
            For Each dr In aDatos
                If Length(dr("Factor")) = 0 Then
                    dr("Factor") = 1
                End If
            Next dr
        End If
    End Sub

#Region " Articulo Fantasma "

    ''' <summary>
    ''' Handles phantom articles in two passes over the component changes. Added components get
    ''' their phantom children created and saved at once. Modified components whose Cantidad or
    ''' secuencia changed get their saved children recomputed.
    ''' </summary>
    <Task()> Public Shared Sub GestionArticuloFantasma(ByVal doc As DocumentoOF, ByVal services As ServiceProvider)

        ' Generar los componentes de Artículo Fantasma
        Dim dtComponentes As DataTable = doc.dtComponentes.GetChanges(DataRowState.Added)
        If Not doc.dtComponentes Is Nothing AndAlso Not dtComponentes Is Nothing AndAlso dtComponentes.Rows.Count > 0 Then
            ' These rows come from the GetChanges copy, so anything written to them would not
            ' reach doc.dtComponentes; this task only reads them.
            Dim aDatos As DataRow() = doc.dtComponentes.GetChanges(DataRowState.Added).Select
            Dim dataChangeRow As DataRow
            For Each dataChangeRow In aDatos
                Dim dt As DataTable = ProcessServer.ExecuteTask(Of DataRow, DataTable)(AddressOf ProcesoOF.CrearComponentesArticuloFantasma, dataChangeRow, services)
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    ' UpdateTable writes the children to the database immediately, separately from
                    ' the document's own save.
                    BusinessHelper.UpdateTable(dt)
                End If
            Next dataChangeRow
        End If

        ' Modificar los componentes de Artículo Fantasma
        dtComponentes = doc.dtComponentes.GetChanges(DataRowState.Modified)
        If Not doc.dtComponentes Is Nothing AndAlso Not dtComponentes Is Nothing AndAlso dtComponentes.Rows.Count > 0 Then
            Dim aDatos As DataRow() = doc.dtComponentes.GetChanges(DataRowState.Modified).Select
            Dim dataChangeRow As DataRow
            For Each dataChangeRow In aDatos
                ' Nz on both versions makes a change from null to a value count. A change in Merma
                ' or QNecesaria alone does not trigger recalculation of the children.
                If Nz(dataChangeRow("Cantidad", DataRowVersion.Original), Nothing) <> Nz(dataChangeRow("Cantidad"), Nothing) _
                    Or Nz(dataChangeRow("secuencia", DataRowVersion.Original), Nothing) <> Nz(dataChangeRow("secuencia"), Nothing) Then
                    ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProcesoOF.ActualizarComponentesArticuloFantasma, dataChangeRow, services)
                End If
            Next dataChangeRow
        End If

    End Sub

    ''' <summary>
    ''' Reads the phantom definition of the row's IDComponente from vNegArticuloFantasmaComponentes.
    ''' A component with no definition returns Nothing; otherwise the result is a new
    ''' OrdenEstructura table with one child row per definition line.
    ''' </summary>
    <Task()> Public Shared Function CrearComponentesArticuloFantasma(ByVal dr As DataRow, ByVal services As ServiceProvider) As DataTable

        Dim dt As DataTable = Nothing
        Dim dtAfcs As DataTable = New DataEngine().Filter("vNegArticuloFantasmaComponentes", New StringFilterItem("IDArticulo", dr("IDComponente")))

        If dtAfcs.Rows.Count > 0 Then

            dt = New OrdenEstructura().AddNew
            Dim drNew As DataRow

            For Each drAfc As DataRow In dtAfcs.Rows

                drNew = dt.NewRow
                ' Each child starts as a full copy of the parent row and then overrides its
                ' identity, parent link, component, quantities and sequence, so columns such as
                ' IDOrden, NOrden and units are inherited.
                drNew.ItemArray = dr.ItemArray
                drNew("IDOrdenEstructura") = AdminData.GetAutoNumeric()
                drNew("HijoDeFantasma") = dr("IDOrdenEstructura")
                drNew("IDEstrComp") = drAfc("IDEstrComp")
                drNew("IDComponente") = drAfc("IDComponente")
                drNew("Cantidad") = Nz(dr("Cantidad"), 0) * drAfc("Cantidad")
                drNew("Merma") = drAfc("Merma")
                drNew("secuencia") = Nz(dr("secuencia"), 0)
                ' A zero or null parent Cantidad is treated as 1, so the division below never
                ' divides by zero.
                Dim dblQC As Double = Nz(dr("Cantidad"), 0) : If dblQC = 0 Then dblQC = 1
                ' dblQCF is the parent's need per unit of Cantidad, grossed up again by the
                ' parent's scrap; the child's need is that figure times the child's Cantidad and
                ' its own scrap. Parent Cantidad 2, QNecesaria 110, Merma 10 and definition
                ' Cantidad 3 with child Merma 5 give dblQCF 55 × 1.10 = 60.5, child Cantidad 6 and
                ' QNecesaria 60.5 × 6 × 1.05 = 381.15.
                Dim dblQCF As Double = (Nz(dr("QNecesaria"), 0) / dblQC) * (1 + (Nz(dr("Merma"), 0) / 100))
                drNew("QNecesaria") = (dblQCF * drNew("Cantidad")) * (1 + (drNew("Merma") / 100))
                drNew("QConsumida") = 0
                ' The definition's warehouse replaces the inherited one only when it has a value.
                If Length(drAfc("IDAlmacen")) > 0 Then drNew("IDAlmacen") = drAfc("IDAlmacen")

                dt.Rows.Add(drNew)

            Next

        End If

        Return dt

    End Function

    ''' <summary>
    ''' Recomputes the saved children of a phantom component, meaning rows with the same IDOrden
    ''' whose HijoDeFantasma is the parent's IDOrdenEstructura. It uses the parent's current
    ''' Cantidad, secuencia and QNecesaria, then saves the children with OrdenEstructura.Update.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarComponentesArticuloFantasma(ByVal dr As DataRow, ByVal services As ServiceProvider)
        Dim f As Filter = New Filter
        f.Add(New NumberFilterItem("IDOrden", dr("IDOrden")))
        f.Add(New NumberFilterItem("HijoDeFantasma", dr("IDOrdenEstructura")))
        Dim ordenEstruc As OrdenEstructura = New OrdenEstructura
        Dim dt As DataTable = ordenEstruc.Filter(f)
        If dt.Rows.Count > 0 Then

            Dim dtAfc As DataTable = New DataEngine().Filter("vNegArticuloFantasmaComponentes", New StringFilterItem("IDArticulo", dr("IDComponente")))
            If dtAfc.Rows.Count > 0 Then

                ' DefaultView.Find searches on the sort column, so the definition must be sorted
                ' by IDComponente before the lookups below.
                dtAfc.DefaultView.Sort = "IDComponente"

                Dim dblQCF, dblQ, dblQC As Double
                Dim iPos As Integer

                For Each drOrdenEstructura As DataRow In dt.Rows
                    dblQC = 0 : dblQCF = 0
                    dblQ = Nz(dr("Cantidad"), 0) : If dblQ = 0 Then dblQ = 1
                    dblQCF = (Nz(dr("QNecesaria"), 0) / dblQ) * (1 + (Nz(dr("Merma"), 0) / 100))
                    iPos = dtAfc.DefaultView.Find(drOrdenEstructura("IDComponente"))
                    ' A child whose component is no longer in the phantom definition keeps dblQC
                    ' at 0, so its Cantidad and QNecesaria become 0; the row stays in place.
                    If iPos >= 0 Then dblQC = dtAfc.DefaultView.Item(iPos).Row("Cantidad")

                    drOrdenEstructura("Cantidad") = dblQC * dr("Cantidad")
                    drOrdenEstructura("secuencia") = Nz(dr("secuencia"), 0)

                    ' Uses the child's own Merma, unchanged here, with the same formula as
                    ' CrearComponentesArticuloFantasma, so both paths give equal figures for equal
                    ' inputs.
                    drOrdenEstructura("QNecesaria") = (dblQCF * drOrdenEstructura("Cantidad")) * (1 + (drOrdenEstructura("Merma") / 100))

                Next

            End If

            ' Update also runs when no definition was found, in which case the children are saved
            ' unchanged.
            ordenEstruc.Update(dt)

        End If
    End Sub

#End Region

#End Region

#Region " Rutas "

    ''' <summary>
    ''' Route assignment at save time: production units are filled before tooling is regenerated for
    ''' operations whose centre changed.
    ''' </summary>
    <Task()> Public Shared Sub ProcesoAsigRutas(ByVal doc As DocumentoOF, ByVal services As ServiceProvider)

        'Asignar UD Producción en las Operaciones
        ProcessServer.ExecuteTask(Of DocumentoOF)(AddressOf AsignarUDProduccion, doc, services)

        'Asignar Utillajes en las Rutas
        ProcessServer.ExecuteTask(Of DocumentoOF)(AddressOf AsignarUtillaje, doc, services)

    End Sub

    ''' <summary>
    ''' Fills an empty IDUDProduccion on added or modified operation rows with the article's
    ''' internal unit from EntityInfoCache. Rows that already have a unit are left untouched.
    ''' </summary>
    <Task()> Public Shared Sub AsignarUDProduccion(ByVal doc As DocumentoOF, ByVal services As ServiceProvider)
        Dim dt As DataTable = doc.dtRutas.GetChanges
        If Not doc.dtRutas Is Nothing AndAlso Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ' ModifiedOriginal selects the modified rows themselves, so the indexer below still
            ' reads and writes their current values.
            Dim aDatos As DataRow() = doc.dtRutas.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)
            Dim dr As DataRow
            For Each dr In aDatos
                If Length(dr("IDUDProduccion")) = 0 Then
                    Dim cache As EntityInfoCache(Of ArticuloInfo) = services.GetService(Of EntityInfoCache(Of ArticuloInfo))()
                    Dim artInfo As ArticuloInfo = cache.GetEntity(doc.HeaderRow("IDArticulo"))
                    dr("IDUDProduccion") = artInfo.IDUDInterna
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' For each modified operation whose IDCentro changed, builds and saves new tooling for that
    ''' operation and its new centre. The operation counts as alternative when the route has no row
    ''' for that operation at the new centre; in that case the ID of a matching RutaAlternativo row,
    ''' when there is one, is passed on.
    ''' </summary>
    <Task()> Public Shared Sub AsignarUtillaje(ByVal doc As DocumentoOF, ByVal services As ServiceProvider)

        'Solo si es diferente la regeneramos
        Dim dt As DataTable = doc.dtRutas.GetChanges
        If Not doc.dtRutas Is Nothing AndAlso Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim aDatos As DataRow() = doc.dtRutas.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)
            Dim dr As DataRow
            For Each dr In aDatos
                If dr.RowState = DataRowState.Modified AndAlso Nz(dr("IDCentro"), Nothing) <> Nz(dr("IDCentro", DataRowVersion.Original), Nothing) Then

                    Dim fFiltro As New Filter
                    fFiltro.Add(New NumberFilterItem("IDRutaOp", dr("IDRutaOp")))
                    fFiltro.Add(New StringFilterItem("IDCentro", dr("IDCentro")))

                    Dim dtUtillaje As DataTable = New Ruta().Filter(fFiltro)

                    Dim oOrdenUtillaje As New OrdenUtillaje
                    Dim dataUtillaje As New OrdenUtillaje.DataCrearOrdenUtillaje
                    dataUtillaje.IDOrden = CInt(dr("IDOrden"))
                    dataUtillaje.NOrden = CStr(dr("NOrden"))
                    dataUtillaje.IDRutaOp = CInt(dr("IDRutaOp"))
                    ' Alternativo is True exactly when the route query found no row for this
                    ' operation at the new centre.
                    dataUtillaje.Alternativo = (dtUtillaje.Rows.Count = 0)
                    dataUtillaje.IDOrdenRuta = CInt(dr("IDOrdenRuta"))
                    If dataUtillaje.Alternativo Then
                        Dim fFiltro2 As New Filter
                        fFiltro2.Add(New NumberFilterItem("IDRutaOp", dr("IDRutaOp")))
                        fFiltro2.Add(New StringFilterItem("IDCentro", dr("IDCentro")))
                        Dim dtRutaAlternativo As DataTable = New RutaAlternativo().Filter(fFiltro)
                        If Not dtRutaAlternativo Is Nothing AndAlso dtRutaAlternativo.Rows.Count > 0 Then
                            dataUtillaje.ID = CInt(dtRutaAlternativo.Rows(0)("ID"))
                        End If
                    End If
                    Dim dtUtillajes As DataTable = ProcessServer.ExecuteTask(Of OrdenUtillaje.DataCrearOrdenUtillaje, DataTable)(AddressOf Produccion.OrdenUtillaje.CrearOrdenUtillaje, dataUtillaje, services)
                    If Not dtUtillajes Is Nothing AndAlso dtUtillajes.Rows.Count > 0 Then
                        ' The created tooling is written directly through OrdenUtillaje.Update,
                        ' not added to doc.dtUtillajes.
                        oOrdenUtillaje.Update(dtUtillajes)
                    End If

                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Decides whether the schedule must be recomputed. If so, it plans the operations from the
    ''' header's FechaInicio and stores the programmed start and end dates in the header.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularProgramacion(ByVal doc As DocumentoOF, ByVal services As ServiceProvider)
        Dim dt As DataTable = doc.dtRutas.GetChanges
        Dim bModif As Boolean = False
        ' A changed header FechaInicio is enough on its own; operation rows are examined only when
        ' it did not change, and any added operation forces planning.
        If doc.HeaderRow.RowState = DataRowState.Modified AndAlso Not AreEquals(doc.HeaderRow("FechaInicio"), doc.HeaderRow("FechaInicio", DataRowVersion.Original)) Then
            bModif = True
        Else
            If Not doc.dtRutas Is Nothing AndAlso Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Dim aDatos As DataRow() = doc.dtRutas.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)
                Dim dr As DataRow
                For Each dr In aDatos
                    If dr.RowState = DataRowState.Added Then
                        bModif = True
                    End If
                    If dr.RowState = DataRowState.Modified Then
                        ' Each empty branch of this chain stands for a scheduling column that
                        ' changed and falls through to set bModif. Only a row whose sequence,
                        ' type, centre, times, units, quantity, cycle data, subcontract lead time
                        ' and overlap percentage all match reaches Continue For. Other columns,
                        ' such as FactorHombre or SolapeLote, do not count.
                        If Not (AreEquals(dr("secuencia"), dr("secuencia", DataRowVersion.Original)) AndAlso AreEquals(dr("TipoOperacion"), dr("TipoOperacion", DataRowVersion.Original))) Then
                        ElseIf Not (AreEquals(dr("IDCentro"), dr("IDCentro", DataRowVersion.Original))) Then
                        ElseIf Not (AreEquals(dr("TiempoPrep"), dr("TiempoPrep", DataRowVersion.Original))) Then
                        ElseIf Not (AreEquals(dr("UdTiempoPrep"), dr("UdTiempoPrep", DataRowVersion.Original))) Then
                        ElseIf Not (AreEquals(dr("TiempoEjecUnit"), dr("TiempoEjecUnit", DataRowVersion.Original))) Then
                        ElseIf Not (AreEquals(dr("UdTiempoEjec"), dr("UdTiempoEjec", DataRowVersion.Original))) Then
                        ElseIf Not (AreEquals(dr("QFabricar"), dr("QFabricar", DataRowVersion.Original))) Then
                        ElseIf Not (AreEquals(dr("TiempoCiclo"), dr("TiempoCiclo", DataRowVersion.Original))) Then
                        ElseIf Not (AreEquals(dr("UDTiempoCiclo"), dr("UDTiempoCiclo", DataRowVersion.Original))) Then
                        ElseIf Not (AreEquals(dr("LoteCiclo"), dr("LoteCiclo", DataRowVersion.Original))) Then
                        ElseIf Not (AreEquals(dr("Ciclo"), dr("Ciclo", DataRowVersion.Original))) Then
                        ElseIf Not (AreEquals(dr("PlazoSub"), dr("PlazoSub", DataRowVersion.Original))) Then
                        ElseIf Not (AreEquals(dr("UdTiempoPlazo"), dr("UdTiempoPlazo", DataRowVersion.Original))) Then
                        ElseIf Not (AreEquals(dr("SolapePor"), dr("SolapePor", DataRowVersion.Original))) Then
                        Else
                            ' Moves on to the next row without setting bModif.
                            Continue For
                        End If
                        bModif = True
                    End If
                Next
            End If
        End If

        If bModif Then
            Dim data As New Programador.DataPlanOperaciones
            data.DtOPs = doc.dtRutas
            ' Every operation row of the document is planned, not only the changed ones, and
            ' FechaInicio must hold a date for CDate to succeed.
            data.DtmFechaIni = CDate(doc.HeaderRow("FechaInicio"))
            Dim Fechas As FechasProgramacion = ProcessServer.ExecuteTask(Of Programador.DataPlanOperaciones, FechasProgramacion)(AddressOf Programador.PlanOperaciones, data, services)
            If Not Fechas Is Nothing Then
                ' The planner returns Date.MinValue for a date it did not produce, in which case
                ' the header keeps its previous value.
                If Fechas.FechaInicioProg <> Date.MinValue Then
                    doc.HeaderRow("FechaInicioProg") = Fechas.FechaInicioProg
                End If
                If Fechas.FechaFinProg <> Date.MinValue Then
                    doc.HeaderRow("FechaFinProg") = Fechas.FechaFinProg
                End If
            End If
        End If
    End Sub

#End Region

#End Region

#Region " Agrupación "

    ''' <summary>
    ''' Orders are grouped on the single column Enlace of the source table; AgruparPorArticulo hands
    ''' these columns to GroupHelper.
    ''' </summary>
    <Task()> Public Shared Function GetGroupColumns(ByVal table As DataTable, ByVal services As ServiceProvider) As DataColumn()
        Dim cols(0) As DataColumn
        cols(0) = table.Columns("Enlace")
        Return cols
    End Function

#End Region

#Region "Metodos de asignación de datos de catalogo"

    ''' <summary>
    ''' Defaults for a new order: the counter marked as default for OrdenFabricacion, the production
    ''' parameters' default management centre, today as creation date, not rework, and state
    ''' Pendiente.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresPredeterminadosGenerales(ByVal doc As DocumentoOF, ByVal services As ServiceProvider)
        Dim dt As DataTable = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf Contador.CounterDefault, "OrdenFabricacion", services)
        If Not dt Is Nothing Then doc.HeaderRow("IDContador") = dt.Rows(0)("IDContador")
        Dim ParamProduccion As ParametroProduccion = services.GetService(Of ParametroProduccion)()
        doc.HeaderRow("IDCentroGestion") = ParamProduccion.CentroGestionDefecto
        doc.HeaderRow("FechaCreacion") = Today.Date
        doc.HeaderRow("Reproceso") = False
        doc.HeaderRow("Estado") = enumofEstado.Pendiente
    End Sub

#Region " Generación desde Documento de Venta"
    ''' <summary>
    ''' Copies priority and article from the source row behind doc.Cabecera into the header.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresOFCab(ByVal data As DocumentoOF, ByVal services As ServiceProvider)

        data.HeaderRow("Prioridad") = data.Cabecera.DrCab("Prioridad")
        data.HeaderRow("IDArticulo") = data.Cabecera.DrCab("IDArticulo")

    End Sub
#End Region

    ''' <summary>
    ''' Tests IDCentroGestion on the OFCab itself but copies the value from its source row DrCab.
    ''' </summary>
    <Task()> Public Shared Sub AsignarCentroGestion(ByVal doc As DocumentoOF, ByVal services As ServiceProvider)
        If Length(doc.Cabecera.IDCentroGestion) > 0 Then doc.HeaderRow("IDCentroGestion") = doc.Cabecera.DrCab("IDCentroGestion")
    End Sub

    ''' <summary>
    ''' Sets QFabricar from the source quantity. With grouping on, AgruparArticuloOF has already
    ''' applied the minimum lot, so the quantity is taken as is. Otherwise, when the source has a
    ''' loteminimo column and the minimum-lot default is active, a smaller quantity is raised to the
    ''' lot, so QAFabricar 30 with LoteMinimo 50 gives 50.
    ''' </summary>
    <Task()> Public Shared Sub AsignarCantidades(ByVal data As DocumentoOF, ByVal services As ServiceProvider)
        Dim ProcessInfo As ProcessInfoOF = services.GetService(Of ProcessInfoOF)()

        If ProcessInfo.AgruparArticuloAlmacen Then
            data.HeaderRow("QFabricar") = data.Cabecera.DrCab("QAFabricar")
        Else
            If data.Cabecera.DrCab.Table.Columns.Contains("loteminimo") Then

                Dim ParamProduccion As ParametroProduccion = services.GetService(Of ParametroProduccion)()
                ' Nz turns a null LoteMinimo into 0, which never raises the quantity.
                If ParamProduccion.LoteMinimoPredeterminado AndAlso data.Cabecera.DrCab("QAFabricar") < Nz(data.Cabecera.DrCab("LoteMinimo"), 0) Then
                    data.HeaderRow("QFabricar") = data.Cabecera.DrCab("LoteMinimo")
                Else
                    data.HeaderRow("QFabricar") = data.Cabecera.DrCab("QAFabricar")
                End If
            Else
                data.HeaderRow("QFabricar") = data.Cabecera.DrCab("QAFabricar")
            End If

        End If
    End Sub

    <Task()> Public Shared Sub AsignarAlmacen(ByVal data As DocumentoOF, ByVal services As ServiceProvider)
        ' The IDArticulo business rule returns a row whose values are copied over the whole
        ' header, filling article-dependent columns. The source's IDAlmacen then overrides any
        ' warehouse the rule set, when the source has one, so these two steps must stay in this
        ' order.
        data.HeaderRow.ItemArray = New OrdenFabricacion().ApplyBusinessRule("IDArticulo", data.Cabecera.DrCab("IDArticulo"), data.HeaderRow).ItemArray
        If Length(data.Cabecera.DrCab("IDAlmacen")) > 0 Then data.HeaderRow("IDAlmacen") = data.Cabecera.DrCab("IDAlmacen")
    End Sub

    <Task()> Public Shared Sub AsignarFechas(ByVal data As DocumentoOF, ByVal services As ServiceProvider)

        ' For a commercial campaign origin, the end date is found by adding PlazoFabricacion to
        ' FechaInicio on the company calendar. Any other origin copies both dates from the source
        ' row.
        If data.Cabecera.DrCab("Origen") = enumofoTipoOrigen.ofCampaniaComercial Then
            data.HeaderRow("FechaInicio") = data.Cabecera.DrCab("FechaInicio")

            Dim DCALEN As New CalendarioEmpresa.DatosOperFechaCalen
            DCALEN.Fecha = data.Cabecera.DrCab("FechaInicio")
            DCALEN.Plazo = data.Cabecera.DrCab("PlazoFabricacion")
            Dim daFinPrevio As Date = ProcessServer.ExecuteTask(Of CalendarioEmpresa.DatosOperFechaCalen, Date)(AddressOf CalendarioEmpresa.SumarFechaCalendario, DCALEN, services)

            data.HeaderRow("FechaFin") = daFinPrevio
        Else
            data.HeaderRow("FechaInicio") = data.Cabecera.DrCab("FechaInicio")
            data.HeaderRow("FechaFin") = data.Cabecera.DrCab("FechaFin")
        End If

    End Sub

    ''' <summary>
    ''' Chooses the header's structure: the article's structure type when the article is flagged
    ''' TipoEstructura, otherwise its principal structure from ArticuloEstructura. With no principal
    ''' structure both fields stay empty, and Materiales then generates nothing.
    ''' </summary>
    <Task()> Public Shared Sub GenerarEstructuraTipo(ByVal data As DocumentoOF, ByVal services As ServiceProvider)
        Dim dt As DataTable = New Articulo().SelOnPrimaryKey(data.Cabecera.DrCab("IDArticulo"))
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            If dt.Rows(0)("TipoEstructura") Then
                data.HeaderRow("IDTipoEstructura") = dt.Rows(0)("IDTipoEstructura")
            Else
                Dim f As New Filter
                f.Add("IDArticulo", FilterOperator.Equal, data.Cabecera.DrCab("IDArticulo"), FilterType.String)
                f.Add("Principal", FilterOperator.Equal, 1)
                Dim dtDefecto As DataTable = New ArticuloEstructura().Filter(f)
                If Not dtDefecto Is Nothing AndAlso dtDefecto.Rows.Count > 0 Then
                    data.HeaderRow("IDEstructura") = dtDefecto.Rows(0)("IDEstructura")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Makes the same choice for the route: the route type when the article is flagged TipoRuta,
    ''' otherwise the principal ArticuloRuta. Without either, Operaciones and OrdenUtillaje generate
    ''' nothing.
    ''' </summary>
    <Task()> Public Shared Sub GenerarRutaTipo(ByVal data As DocumentoOF, ByVal services As ServiceProvider)
        Dim dt As DataTable = New Articulo().SelOnPrimaryKey(data.Cabecera.DrCab("IDArticulo"))
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            If dt.Rows(0)("TipoRuta") Then
                data.HeaderRow("IDTipoRuta") = dt.Rows(0)("IDTipoRuta")
            Else
                Dim f As New Filter
                f.Add("IDArticulo", FilterOperator.Equal, data.Cabecera.DrCab("IDArticulo"), FilterType.String)
                f.Add("Principal", FilterOperator.Equal, 1)
                Dim dtDefecto As DataTable = New ArticuloRuta().Filter(f)
                If Not dtDefecto Is Nothing AndAlso dtDefecto.Rows.Count > 0 Then
                    data.HeaderRow("IDRuta") = dtDefecto.Rows(0)("IDRuta")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the article's material parameter (0 when null) and its plan modification level. The
    ''' finished-product parameter becomes pEntUnidUdFab when the article uses a second unit,
    ''' otherwise the article's own value.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresArticulo(ByVal data As DocumentoOF, ByVal services As ServiceProvider)
        ' Values that come out as 0 here are later filled from the production control setting by
        ' AsignarParametros, which replaces only empty or zero parameters.
        Dim dt As DataTable = New Articulo().SelOnPrimaryKey(data.Cabecera.DrCab("IDArticulo"))
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            data.HeaderRow("ParamMaterial") = Nz(dt.Rows(0)("ParamMaterial"), 0)

            If ProcessServer.ExecuteTask(Of String, Boolean)(AddressOf ProcesoComunes.AplicarSegundaUnidad, data.Cabecera.DrCab("IDArticulo"), services) Then
                data.HeaderRow("ParamTerminado") = enumofParametrosEntrada.pEntUnidUdFab
            Else
                data.HeaderRow("ParamTerminado") = Nz(dt.Rows(0)("ParamTerminado"), 0)
            End If

            data.HeaderRow("NivelPlano") = dt.Rows(0)("NivelModificacionPlan")
        End If
    End Sub

    ''' <summary>
    ''' Adds one origin row per OFOrigen of the header, each with a new identifier, the order's
    ''' IDOrden and the origin type. What goes into IdOrigen, NOrigen and Cantidad depends on that
    ''' type.
    ''' </summary>
    <Task()> Public Shared Sub GenerarOrigenes(ByVal data As DocumentoOF, ByVal services As ServiceProvider)
        Dim ProcessInfo As ProcessInfoOF = services.GetService(Of ProcessInfoOF)()
        Dim ParamProduccion As ParametroProduccion = services.GetService(Of ParametroProduccion)()

        Dim drOrdOrigen As DataRow, dQty As Double

        For Each origen As OFOrigen In data.Cabecera.Origenes
            drOrdOrigen = data.dtOrigenes.NewRow
            drOrdOrigen("IDOrdenOrigen") = AdminData.GetAutoNumeric()
            drOrdOrigen("IDOrden") = data.HeaderRow("IDOrden")
            drOrdOrigen("TipoOrigen") = origen.Origen

            Select Case origen.Origen

                Case enumofoTipoOrigen.ofPreviaMRP

                    If ProcessInfo.AgruparArticuloAlmacen Then
                        ' With grouping, the grouped source row for this origin is found by
                        ' Enlace. If the minimum-lot default is on and that row's QAFabricar
                        ' equals its LoteMinimo, the origin records the row's QDisponible instead
                        ' of its own quantity.
                        Dim aDr() As DataRow = data.Cabecera.DrCab.Table.Select("Enlace=" & origen.Enlace & "")
                        dQty = origen.QAFabricar
                        If aDr.Length > 0 Then
                            If ParamProduccion.LoteMinimoPredeterminado AndAlso aDr(0)("QAFabricar") = aDr(0)("LoteMinimo") Then
                                dQty = aDr(0)("QDisponible")
                            End If
                        End If
                        drOrdOrigen("IdOrigen") = origen.IDLineaOrigen
                        drOrdOrigen("NOrigen") = origen.NOrigen
                        drOrdOrigen("Cantidad") = dQty
                    Else
                        drOrdOrigen("IdOrigen") = origen.IDLineaOrigen
                        drOrdOrigen("NOrigen") = origen.NOrigen
                        drOrdOrigen("Cantidad") = origen.QAFabricar
                    End If

                Case enumofoTipoOrigen.ofPedido

                    ' Order origins store no line identifier, only the order number and the
                    ' quantity.
                    drOrdOrigen("IdOrigen") = DBNull.Value
                    drOrdOrigen("NOrigen") = origen.NOrigen
                    drOrdOrigen("Cantidad") = origen.QAFabricar

                Case enumofoTipoOrigen.ofCampaniaComercial, enumofoTipoOrigen.ofConsultaConsumo, enumofoTipoOrigen.ofObra, enumofoTipoOrigen.ofDirecta, enumofoTipoOrigen.ofPresupuesto, enumofoTipoOrigen.ofMantenimiento

                    ' A zero line identifier leaves IdOrigen null.
                    If origen.IDLineaOrigen <> 0 Then
                        drOrdOrigen("IdOrigen") = origen.IDLineaOrigen
                    End If
                    'Cuando son relacionadas
                    drOrdOrigen("NOrigen") = origen.NOrigen
                    drOrdOrigen("Cantidad") = origen.QAFabricar

                    ' For a commercial campaign, both the header's OFOrigen and the row's IdOrigen
                    ' take IDOrigen, replacing any line identifier set just above.
                    If origen.Origen = enumofoTipoOrigen.ofCampaniaComercial Then
                        'Vamos a colocarle campaña comercial a la OF similar a las Consultas
                        data.HeaderRow("OFOrigen") = origen.IDOrigen
                        drOrdOrigen("IdOrigen") = origen.IDOrigen
                    End If
            End Select

            data.dtOrigenes.Rows.Add(drOrdOrigen)
        Next
    End Sub

    ''' <summary>
    ''' Finds the cached document with this IDOrden and attaches this document's Cabecera to it.
    ''' ComprobarPadresOrigenes relies on this, because it reads the level of cached documents
    ''' through their Cabecera.
    ''' </summary>
    <Task()> Public Shared Sub RegistrarOFS(ByVal data As DocumentoOF, ByVal services As ServiceProvider)
        Dim DocCache As DocumentInfoCache(Of DocumentoOF) = services.GetService(Of DocumentInfoCache(Of DocumentoOF))()
        Dim Doc As DocumentoOF = DocCache.GetDocument(data.HeaderRow("IDOrden"))
        'Proceso de Cabeceras
        Doc.Cabecera = data.Cabecera
    End Sub

    ''' <summary>
    ''' Comprueba que el Padre realmente se corresponde con ese padre.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarPadresOrigenes(ByVal data As DocumentoOF, ByVal services As ServiceProvider)

        ' Runs only when the source rows carry both Nivel and IDArticuloPadre columns.
        If data.Cabecera.DrCab.Table.Columns.Contains("Nivel") AndAlso data.Cabecera.DrCab.Table.Columns.Contains("IDArticuloPadre") Then

            For Each origen As OFOrigen In data.Cabecera.Origenes

                ' At level 1, the origin itself is the parent and its IDOrigen becomes OFOrigen,
                ' except for consumption query, quote and direct origins, which leave it
                ' unchanged. With several qualifying origins, the last one wins.
                If data.Cabecera.Nivel = 1 Then
                    'Ya tiene padre (Listo)
                    If origen.Origen <> enumofoTipoOrigen.ofConsultaConsumo AndAlso origen.Origen <> enumofoTipoOrigen.ofPresupuesto AndAlso origen.Origen <> enumofoTipoOrigen.ofDirecta Then
                        data.HeaderRow("OFOrigen") = origen.IDOrigen
                    End If
                Else

                    ' At deeper levels, the parent is the first cached document, in key order,
                    ' whose article equals this row's IDArticuloPadre and whose level is lower.
                    ' Its IDOrden becomes OFOrigen; with no match, OFOrigen stays as it was.
                    Dim cache As DocumentInfoCache(Of DocumentoOF) = services.GetService(Of DocumentInfoCache(Of DocumentoOF))()
                    If Not cache Is Nothing AndAlso Not cache.Keys Is Nothing Then
                        Dim Id As Integer, docPadre As DocumentoOF
                        For Each Id In cache.Keys
                            docPadre = cache.GetDocument(Id)
                            If docPadre.HeaderRow("IDArticulo") = Nz(data.Cabecera.DrCab("IDArticuloPadre"), String.Empty) _
                            AndAlso docPadre.Cabecera.Nivel < data.Cabecera.Nivel Then
                                data.HeaderRow("OFOrigen") = docPadre.HeaderRow("IDOrden")
                                Exit For
                            End If
                        Next
                    End If

                End If

            Next

        End If

    End Sub

    ''' <summary>
    ''' Merges source rows that share article, warehouse and management centre into one row.
    ''' Quantities add up, the earliest FechaInicio is kept, and FechaFin is recomputed by
    ''' CalcularFecha from the merged quantity and the lead time of the row just merged. Every other
    ''' column comes from the first row of the group in article, warehouse, centre order.
    ''' </summary>
    <Task()> Public Shared Function AgruparArticuloOF(ByVal data As DataPrcCrearOF, ByVal services As ServiceProvider) As DataTable

        Dim dtOrig As DataTable = data.DtNuevaOF
        Dim dtNew As DataTable = data.DtNuevaOF.Clone
        Dim drOrig As DataRow, drDest() As DataRow, drNew As DataRow

        For Each drOrig In dtOrig.Select("", "IDArticulo, IDAlmacen, IDCentroGestion")
            drDest = dtNew.Select("IDArticulo='" & drOrig("IDArticulo") & "' AND IDAlmacen = '" & drOrig("IDAlmacen") & "'" & "AND IDCentroGestion='" & drOrig("IDCentroGestion") & "'")
            If drDest.Length = 0 Then
                drNew = dtNew.NewRow
                drNew("IDArticulo") = drOrig("IDArticulo")
                drNew("IDAlmacen") = drOrig("IDAlmacen")
                drNew("IDCentroGestion") = drOrig("IDCentroGestion")
                drNew("QAFabricar") = drOrig("QAFabricar")
                drNew("FechaInicio") = drOrig("FechaInicio")
                drNew("FechaFin") = drOrig("FechaFin")
                drNew("Prioridad") = drOrig("Prioridad")
                drNew("Origen") = drOrig("Origen")
                drNew("PlazoFabrica") = drOrig("PlazoFabrica")
                drNew("Enlace") = drOrig("Enlace")
                drNew("loteMinimo") = drOrig("LoteMinimo")
                drNew("QDisponible") = drOrig("QDisponible")
                dtNew.Rows.Add(drNew)
            Else
                drDest(0)("QAFabricar") += drOrig("QAFabricar")
                ' FechaInicio can only move earlier; FechaFin is always recomputed from it rather
                ' than compared.
                If drOrig("FechaInicio") < drDest(0)("FechaInicio") Then
                    drDest(0)("FechaInicio") = drOrig("FechaInicio")
                End If
                Dim datacalc As New DatosCalcularFecha
                datacalc.Fecha = drDest(0)("FechaInicio")
                datacalc.Plazo = drOrig("PlazoFabrica")
                datacalc.DblQ = drDest(0)("QAFabricar")
                datacalc.IDArticulo = drDest(0)("IDArticulo")
                datacalc.IDAlmacen = drDest(0)("IDAlmacen")
                drDest(0)("FechaFin") = ProcessServer.ExecuteTask(Of DatosCalcularFecha, Date)(AddressOf ProcesoOF.CalcularFecha, datacalc, services)
            End If
        Next

        Dim params As ParametroProduccion = services.GetService(Of ParametroProduccion)()
        ' With the minimum-lot default on, each merged row's quantity is worked out again from the
        ' raw rows of the same article across all warehouses. The calculation uses the first raw
        ' row's LoteMinimo and the last one's PlazoFabrica.
        If params.LoteMinimoPredeterminado Then

            Dim dr As DataRow
            For Each dr In dtNew.Select
                Dim newQ As Double = 0
                Dim qA As Double = dtOrig.Compute("SUM(QDisponible)", "IDArticulo = '" & dr("IDArticulo") & "'")
                Dim daRows() As DataRow = dtOrig.Select("IDArticulo = '" & dr("IDArticulo") & "'", "IDArticulo, IDAlmacen")
                ' If the absolute sum of QDisponible reaches the lot, it becomes the quantity.
                ' Otherwise the rows are accumulated: a row already at its lot adds its absolute
                ' QDisponible while the total is below the lot, a row above its lot replaces the
                ' total with its QAFabricar, and any other row adds its QAFabricar.
                If Math.Abs(qA) >= daRows(0)("LoteMinimo") Then
                    newQ = Math.Abs(qA)
                Else
                    For Each drLote As DataRow In daRows
                        If drLote("QAFabricar") = drLote("LoteMinimo") AndAlso newQ < drLote("LoteMinimo") Then
                            newQ = newQ + Math.Abs(drLote("QDisponible"))
                        ElseIf drLote("QAFabricar") > drLote("LoteMinimo") Then
                            newQ = drLote("QAFabricar")
                        Else
                            newQ = newQ + drLote("QAFabricar")
                        End If
                    Next
                End If

                Dim datacalc As New DatosCalcularFecha
                datacalc.Fecha = dr("FechaInicio")
                datacalc.Plazo = daRows(daRows.Length - 1)("PlazoFabrica")
                ' The result is never below the lot. With LoteMinimo 100, rows of QAFabricar 40
                ' and 30 and QDisponible summing to −70, 70 is below 100, the running total is 70,
                ' and the final quantity is 100.
                dr("QAFabricar") = IIf(newQ <= daRows(0)("LoteMinimo"), daRows(0)("LoteMinimo"), newQ)
                datacalc.DblQ = dr("QAFabricar")
                datacalc.IDArticulo = dr("IDArticulo")
                datacalc.IDAlmacen = dr("IDAlmacen")
                dr("FechaFin") = ProcessServer.ExecuteTask(Of DatosCalcularFecha, Date)(AddressOf ProcesoOF.CalcularFecha, datacalc, services)
            Next

        End If

        Return dtNew

    End Function


    ''' <summary>
    ''' Turns the source rows into OFCab headers. It optionally merges them by article, warehouse
    ''' and centre, groups them by Enlace through GroupHelper and OrdenFabricacionGroupUser, and
    ''' then attaches to each header the OFOrigen objects from DtNuevaOFOrigen that match it.
    ''' </summary>
    <Task()> Public Shared Function AgruparPorArticulo(ByVal Data As DataPrcCrearOF, ByVal services As ServiceProvider) As OFCab()

        If Data.AgruparPorArticuloAlmacen Then
            Data.DtNuevaOF = ProcessServer.ExecuteTask(Of DataPrcCrearOF, DataTable)(AddressOf AgruparArticuloOF, Data, services)
        End If

        Dim ofPedidoGroupUser As New OrdenFabricacionGroupUser

        Dim cols() As DataColumn = ProcessServer.ExecuteTask(Of DataTable, DataColumn())(AddressOf ProcesoOF.GetGroupColumns, Data.DtNuevaOF, services)
        Dim ofPedidoGroups() As GroupHelper = New GroupHelper() {New GroupHelper(cols, ofPedidoGroupUser)}

        Dim Dr As DataRow, DrFilas As DataRow()

        For Each Dr In Data.DtNuevaOF.Select
            ofPedidoGroups(0).Group(Dr)
        Next Dr
        Dim ofCab As OFCab, strFiltro As String, DrFilasFiltro() As DataRow, DrOrigen As DataRow, origen As OFOrigen
        For Each ofCab In ofPedidoGroupUser.OFs
            ' Without merging, origins match on the header's Enlace. With merging they match on
            ' article, warehouse and centre, so every origin of the merged rows ends up on the one
            ' header.
            strFiltro = "Enlace = " & ofCab.Enlace
            If Data.AgruparPorArticuloAlmacen Then
                strFiltro = "IDArticulo = '" & ofCab.IDArticulo & "' AND IDAlmacen = '" & ofCab.IDAlmacen & "' AND IDCentroGestion = '" & ofCab.IDCentroGestion & "'"
            End If
            DrFilasFiltro = Data.DtNuevaOFOrigen.Select(strFiltro)
            If DrFilasFiltro.Length > 0 Then
                For Each DrOrigen In DrFilasFiltro
                    origen = New OFOrigen(DrOrigen)

                    ' Origenes grows by one slot for each origin, appending origins in the order
                    ' Select returns them.
                    ReDim Preserve ofCab.Origenes(ofCab.Origenes.Length)
                    ofCab.Origenes(ofCab.Origenes.Length - 1) = origen
                Next
            End If
        Next

        Return ofPedidoGroupUser.OFs
    End Function

    'Funciones Auxiliares
    <Task()> Public Shared Function CalcularFecha(ByVal data As DatosCalcularFecha, ByVal services As ServiceProvider) As Date

        ' Scales the lead time by the number of minimum lots needed, rounded up, and then adds it
        ' to the date, or subtracts it when FechaInicio is set. DblQ 250 with LoteMinimo 100 gives
        ' 2.5, rounded up to 3, so a Plazo of 5 days becomes 15. With no article-warehouse row or
        ' a lot of 0, the plazo is used unscaled.
        Dim vLoteMin As Integer
        Dim vDblPorc As Double
        Dim daDatosArtAlm As DataTable
        'LoteMinimo
        Dim olArticuloAlmacen As New ArticuloAlmacen
        daDatosArtAlm = olArticuloAlmacen.SelOnPrimaryKey(data.IDArticulo, data.IDAlmacen)
        If Not daDatosArtAlm Is Nothing AndAlso daDatosArtAlm.Rows.Count > 0 Then
            vLoteMin = CInt(daDatosArtAlm.Rows(0)("LoteMinimo"))
        End If

        If vLoteMin <> 0 Then
            vDblPorc = data.DblQ / vLoteMin
            ' Only a fractional ratio is raised to the next whole number; an exact multiple keeps
            ' its ratio, so 200 over 100 gives 2.
            If vDblPorc <> CInt(vDblPorc) Then
                vDblPorc = Int(vDblPorc) + 1
            End If
            ' Plazo is an Integer, so the scaled value is converted on assignment, and the
            ' caller's DatosCalcularFecha object ends up holding the scaled plazo.
            data.Plazo = vDblPorc * data.Plazo
        End If

        If data.FechaInicio Then
            Return data.Fecha.AddDays(-data.Plazo)
        Else
            Return data.Fecha.AddDays(data.Plazo)
        End If

    End Function
#End Region

    ''' <summary>
    ''' Runs the business-object validation of the header table, then of the components, operations
    ''' and tooling.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDocumento(ByVal Doc As DocumentoOF, ByVal services As ServiceProvider)

        Dim ofBusiness As New OrdenFabricacion
        ofBusiness.Validate(Doc.HeaderRow.Table)

        Dim oeBusiness As New OrdenEstructura
        oeBusiness.Validate(Doc.dtComponentes)

        Dim ortBusiness As New OrdenRuta
        ortBusiness.Validate(Doc.dtRutas)

        Dim ouBusiness As New OrdenUtillaje
        ouBusiness.Validate(Doc.dtUtillajes)

    End Sub

    ''' <summary>
    ''' Sorts the generated headers in place with the OrdenOrdenFabricacion comparer; a Nothing
    ''' array is ignored.
    ''' </summary>
    <Task()> Public Shared Sub Ordenar(ByVal Data As OFCab(), ByVal services As ServiceProvider)
        If Not Data Is Nothing Then Array.Sort(Data, New OrdenOrdenFabricacion)
    End Sub

    ''' <summary>
    ''' Posts the permanent-inventory closing of the order between BeginTx and CommitTx on
    ''' AdminData.
    ''' </summary>
    <Task()> Public Shared Sub ContabilizacionOFCierre(ByVal data As DataCOFCierre, ByVal services As ServiceProvider)

        AdminData.BeginTx()

        Dim Data2 As New InvPermanenteStock.DataContabOFCierre(data.IDOrden, data.Fecha)
        ProcessServer.ExecuteTask(Of InvPermanenteStock.DataContabOFCierre)(AddressOf InvPermanenteStock.ContabilizarOFCierre, Data2, services)

        AdminData.CommitTx()

    End Sub

    ''' <summary>
    ''' Deletes the accounting journal rows whose NDocumento is the order number and whose entry
    ''' type is the production order closing type; when there are no such rows, nothing happens.
    ''' </summary>
    <Task()> Public Shared Sub DesContabilizacionOFCierre(ByVal NOrden As String, ByVal services As ServiceProvider)

        Dim fContabilidad As New Filter
        fContabilidad.Add("NDocumento", FilterOperator.Equal, NOrden)
        fContabilidad.Add("IDTipoApunte", FilterOperator.Equal, enumTipoContabilizacion.tcInvPermanenteStock_CierreOrdFabricacion)

        Dim oBO As New DiarioContable

        Dim dt As DataTable = oBO.Filter(fContabilidad)

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            oBO.Delete(dt)
        End If

    End Sub

End Class
