Option Compare Text

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.Shared
Imports Janus.Windows.GridEX

Public Class CIGenerarTransferencia
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Protected WithEvents mLotes As LoteStockableUserDialog

#Region "Inicio pagina"

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada
        InitializeComponent()

        ' The lot dialog works on the grid rows and reads quantities from CantidadATransferir, the
        ' same column the check field fills from CantidadSolicitada.
        Me.mLotes = New LoteStockableUserDialog
        Me.mLotes.Text = "RECEPCION DE PEDIDOS"
        Me.mLotes.ClaseMovimiento = ClaseMovimiento.Solicitado
        Me.mLotes.DataSource = Me.Grid
        Me.mLotes.DataSchema.Cantidad = "CantidadATransferir"
    End Sub

    'Descripción   : Crea las acciones para el toolbar del primer tab
    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Generar Recepción de Transferencia", AddressOf AccionGenerarTransferencia)
    End Sub

    'Descripción   : Crea las acciones para el detalle del grid
    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Solicitud", AddressOf Me.AbrirSolicitud)
    End Sub

    'Descripción   : Carga la información del combo con datos enumerados
    Private Sub LoadEnumData()
        Me.cmbEstadoLinea.DataSource = EnumData.EnumView("enumSTLEstadoLinea")
        Me.cmbEstadoLinea1.DataSource = EnumData.EnumView("enumSTLEstadoLinea")

        ' Lets the grid column show the enum text instead of the raw number.
        EnumData.PopulateValueList("enumSTLEstadoLinea", Me.Grid.Columns("EstadoLinea"))

        Me.FwiFechaAlbaran.Value = Today.Date
    End Sub

    Private Sub InitFilterCriteria()
        ' Default line states to exclude. OnFilterClearing applies them again, so clearing the
        ' filter never removes these exclusions.
        Me.cmbEstadoLinea.Value = 3
        Me.cmbEstadoLinea1.Value = 2
    End Sub

    'Descripción   : Crea un albarán destino para las líneas de solicitud seleccionadas
    Protected Overridable Sub AccionGenerarTransferencia()
        Dim dt As DataTable
        Dim IDAlbaranTransferencia As Integer

        ' Obtenemos las líneas seleccionadas
        dt = Me.CheckedRecords
        ' A null or empty selection only shows a warning and creates nothing.
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            If ExpertisApp.GenerateMessage("Se va a proceder a la Generación de Transferencia de las líneas seleccionadas. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then

                'Si se obtiene todas las lineas de la solicitud completa, habria que chequear las del grid que no estan seleccionadas para agregarlas en el datatable
                'a grabar para que se genere el albaran con lo seleccionado
                'Si no se pasan tdas las líneas aunque no estén seleccionadas, se generará un albarán parcial
                Dim bCompleta As Boolean = New Parametro().GenerarSolicitudTransferenciaCompleta()
                ' When the parameter is off, only the ticked lines are sent and the receipt can be
                ' partial.
                If bCompleta Then

                    Dim filtro As New Filter
                    Dim filterLineasSeleccionadas As Filter = New Filter(FilterUnionOperator.Or)
                    Dim IdSolicitudAnterior As Integer = 0
                    Dim SortSolicitudes As SortedList = New SortedList
                    ' Sorting by IDSolicitud puts equal ids next to each other, so the comparison
                    ' with the previous id adds each request only once; SortedList.Add throws on a
                    ' duplicate key.
                    Dim rowsSolicitudesSeleccionadas() As DataRow = dt.Select(Nothing, "IDSolicitud")
                    For Each row As DataRow In rowsSolicitudesSeleccionadas
                        If IdSolicitudAnterior <> row("IDSolicitud") Then
                            SortSolicitudes.Add(row("IDSolicitud"), row("IDSolicitud"))
                        End If
                        IdSolicitudAnterior = row("IDSolicitud")
                    Next

                    Dim rowsGridLineas() As DataRow = DirectCast(Me.Grid.DataSource, DataTable).Select(Nothing, "IDSolicitud")
                    For Each row As DataRow In rowsGridLineas
                        ' An empty or false check value counts as unticked. Unticked lines of a
                        ' request that has at least one ticked line are added with
                        ' CantidadATransferir 0, so the receipt covers the whole request rather
                        ' than only the ticked lines.
                        If Length(row("Expertis.CheckValue")) <= 0 OrElse Not row("Expertis.CheckValue") Then
                            If SortSolicitudes.ContainsKey(row.Item("IDSolicitud")) Then
                                Dim newRowSelect As DataRow
                                newRowSelect = dt.NewRow()
                                ' ItemArray is copied by position, so dt must have the same
                                ' columns in the same order as the grid table.
                                newRowSelect.ItemArray = row.ItemArray
                                ' The zero is written to the copy only, so the grid row keeps its quantity.
                                newRowSelect("CantidadATransferir") = 0
                                dt.Rows.Add(newRowSelect)
                            End If

                        End If
                    Next
                End If

                ' Creamos las recepciones de transferencia desde las solicitudes de transferencia seleccionadas
                Dim data As RecepcionTransferenciaCabecera.DataCrearAlbTrans = New RecepcionTransferenciaCabecera.DataCrearAlbTrans
                data.DtSolicitudes = dt
                data.IDContador = Me.FwiContador.Text
                data.FechaAlbaran = FwiFechaAlbaran.Value
                Dim output As RecepcionTransferenciaUpdateData = ExpertisApp.ExecuteTask(Of RecepcionTransferenciaCabecera.DataCrearAlbTrans, RecepcionTransferenciaUpdateData) _
                                                (AddressOf RecepcionTransferenciaCabecera.CrearRecepcionTransferencia, data)

                ' Several receipt numbers are shown comma separated, e.g. "A1,A2".
                Dim NAlbaran As String = String.Join(",", output.NAlbaran)

                If output.IDAlbaranTransferencia.Length = 1 Then
                    ExpertisApp.GenerateMessage("Se ha generado la recepción |.", MessageBoxButtons.OK, MessageBoxIcon.Information, NAlbaran)
                Else
                    ExpertisApp.GenerateMessage("Se han generado las recepciones |.", MessageBoxButtons.OK, MessageBoxIcon.Information, NAlbaran)
                End If

                ' Takes the first id returned, so the task must return at least one receipt or
                ' this index throws.
                IDAlbaranTransferencia = CInt(output.IDAlbaranTransferencia(0))
                If ExpertisApp.GenerateMessage("¿Desea abrir la primera recepción generada?", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                    ExpertisApp.OpenForm("ALBTRANS", New NumberFilterItem("IdAlbaranTransferencia", FilterOperator.Equal, IDAlbaranTransferencia), Nothing, Nothing)
                End If
                ' Clears the ticks and runs the query again so the grid shows the lines as they
                ' are after generation.
                Me.UnCheckAllRecords()
                Me.Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar algún registro.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    'Descripción   : Abre la entidad SolicitudTransferencia para la solicitud de la línea que esté seleccionada
    Private Sub AbrirSolicitud()
        ExpertisApp.OpenForm("SOLTRANS", New NumberFilterItem("IdSolicitud", FilterOperator.Equal, Grid.GetValue("IdSolicitud")), Nothing, Nothing)
    End Sub

#End Region

#Region "Eventos Controles"

    'Descripción   : Asigna las acciones del toolbar del primer tab
    Private Sub GenerarTransferencia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadEnumData()
        Me.LoadToolbarActions()
        ' Asignamos las acciones para el detalle del grid
        Me.LoadGridActions()
        ' Inicializamos los criterios del filtro
        Me.InitFilterCriteria()
    End Sub

    'Descripción   : Añadimos los criterios de filtro específicos de la pantalla
    Private Sub GenerarTransferencia_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("IDSolicitud", FilterOperator.Equal, Me.advIdSolicitud.Value, FilterType.Numeric)

        e.Filter.Add("IDCentroGestionDestino", FilterOperator.Equal, Me.advCentroGestionDestino.Value, FilterType.String)
        e.Filter.Add("IDAlmacenDestino", FilterOperator.Equal, Me.advAlmacenDestino.Value, FilterType.String)

        ' Both bounds are inclusive.
        e.Filter.Add("FechaPrevistaNecesidad", FilterOperator.MoreOrEqualThan, Me.clbFechaPrevistaNecesidad.Value, FilterType.Date)
        e.Filter.Add("FechaPrevistaNecesidad", FilterOperator.LessOrEqualThan, Me.clbFechaPrevistaNecesidad1.Value, FilterType.Date)

        ' Each combo adds its own NotIn condition, so up to two states can be excluded. An empty
        ' combo adds nothing.
        If Length(Me.cmbEstadoLinea.Value) > 0 Then
            e.Filter.Add("EstadoLinea", FilterOperator.NotIn, Me.cmbEstadoLinea.Value, FilterType.Numeric)
        End If

        If Length(Me.cmbEstadoLinea1.Value) > 0 Then
            e.Filter.Add("EstadoLinea", FilterOperator.NotIn, Me.cmbEstadoLinea1.Value, FilterType.Numeric)
        End If
    End Sub

    Protected Overrides Sub OnFilterClearing(ByVal e As EventArgs)
        MyBase.OnFilterClearing(e)
        Me.InitFilterCriteria()
    End Sub

#End Region

#Region "Eventos Grid"

    Private Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
        Select Case e.Column.Index
            Case Grid.Columns("CantidadATransferir").Index
                ' An emptied quantity goes back to the value it had before the edit, so the cell
                ' is never left blank.
                If Length(e.Value) = 0 Then
                    e.Value = e.InitialValue
                End If
        End Select
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Me.Grid
            Select Case e.Column.Key
                Case "EstadoLinea"
                    ' No edita lo que no se puede recibir
                    e.Column.EditType = EditType.NoEdit
            End Select
        End With
    End Sub

#End Region

End Class
