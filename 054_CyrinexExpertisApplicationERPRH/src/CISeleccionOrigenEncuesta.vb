' Lets the user pick the people or companies a survey will be generated for, then generates those
' surveys. The load handler reads the form's Params to choose one of four origins (customer,
' supplier, account or operator). That choice sets up the grid, shows the matching ID range filter
' and stores the origin in mOrigenEncuesta. Execute then raises QueryExecuting, which filters the
' chosen view and binds it to a checkable grid. The toolbar action turns the checked rows into an
' ID array and passes it, with type, date, objective and origin, to RHEncuesta.GenerarEncuestas.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

Public Class CISeleccionOrigenEncuesta

    ''' <summary>
    ''' Set only by the ConfigConsulta method that runs during load. QueryExecuting reads it to pick
    ''' the filter column, and it is passed to infoEncuesta. If Params holds none of the four origin
    ''' keys, no ConfigConsulta method runs and it keeps the enum's default value.
    ''' </summary>
    Private mOrigenEncuesta As RHEncuesta.infoEncuesta.enumOrigenEncuesta

#Region "Inicialización Consulta"

    ''' <summary>
    ''' LoadConfigConsulta must run before Execute, because the QueryExecuting handler depends on
    ''' Grid.ViewName and mOrigenEncuesta, which it sets.
    ''' </summary>
    Private Sub CISeleccionOrigenEncuesta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadToolbarActions()
        'Hay que configurar la consulta en cuanto a columnas y otros datos
        LoadConfigConsulta()

        ' Mostramos los registros según el entorno de filtrado actual
        Execute()

    End Sub

    Private Sub LoadToolbarActions()
        FormActions.Add("Generar Encuestas", AddressOf AccionGenerarEncuestas, ExpertisApp.GetIcon("book_blue_add.ico", Nothing))
    End Sub

    ''' <summary>
    ''' Params is used as a Hashtable. The survey type, a count of 1 and today's date are set for
    ''' every origin. Without Params the form falls back to operators.
    ''' </summary>
    Private Sub LoadConfigConsulta()
        If Not IsNothing(Params) Then
            Dim ht As Hashtable = Params
            txtIDTipoEncuesta.Text = CStr(ht("IDTipoEncuesta"))
            ulDescTipoEncuesta.Text = CStr(ht("DescTipoEncuesta"))
            txtNumEncuestas.Value = 1
            cbxFecha.Value = Date.Today
            ' Only key presence is tested, in the fixed order Cliente, Proveedor, Empresa,
            ' Operario, and the first match wins. For example, Params holding both Cliente and
            ' Operario gives a customer grid.
            If ht.ContainsKey("Cliente") Then
                ConfigConsultaCliente()
            ElseIf ht.ContainsKey("Proveedor") Then
                ConfigConsultaProveedor()
            ElseIf ht.ContainsKey("Empresa") Then
                ConfigConsultaCuenta()
            ElseIf ht.ContainsKey("Operario") Then
                ConfigConsultaOperario()
            End If
        Else
            ConfigConsultaOperario()
        End If

    End Sub

    ''' <summary>
    ''' Each ConfigConsulta method follows one pattern: an ID column and a description column, the
    ''' entity, key and view, the matching from/to filter controls, then the origin. Grid.EntityName
    ''' must stay equal to a Case label in AccionGenerarEncuestas, or the IDs are never read.
    ''' </summary>
    Private Sub ConfigConsultaCliente()
        ' Columna IDCliente
        Dim columnCliente As New Janus.Windows.GridEX.GridEXColumn("IDCliente")
        columnCliente.Caption = "Cliente"
        columnCliente.Width = 100
        Grid.Columns.Add(columnCliente)

        ' Columna DescCliente
        Dim columnDescCliente As New Janus.Windows.GridEX.GridEXColumn("DescCliente")
        columnDescCliente.Caption = "Desc. Cliente"
        columnDescCliente.Width = 266
        Grid.Columns.Add(columnDescCliente)

        ' Configuración de la Grid
        Grid.EntityName = "Cliente"
        Grid.UseCheck = True
        Grid.KeyField = "IDCliente"
        Grid.ViewName = "tbMaestroCliente"

        'Configuración filtros
        lblClienteDesde.Visible = True
        advIDClienteDesde.Visible = True
        lblClienteHasta.Visible = True
        advIDClienteHasta.Visible = True

        ' Determinamos el origen de la Encuesta
        mOrigenEncuesta = RHEncuesta.infoEncuesta.enumOrigenEncuesta.Cliente

    End Sub

    Private Sub ConfigConsultaProveedor()
        ' Columna IDProveedor
        Dim columnProveedor As New Janus.Windows.GridEX.GridEXColumn("IDProveedor")
        columnProveedor.Caption = "Proveedor"
        columnProveedor.Width = 100
        Grid.Columns.Add(columnProveedor)

        ' Columna DescProveedor
        Dim columnDescProveedor As New Janus.Windows.GridEX.GridEXColumn("DescProveedor")
        columnDescProveedor.Caption = "Desc. Proveedor"
        columnDescProveedor.Width = 266
        Grid.Columns.Add(columnDescProveedor)

        ' Configuración de la Grid
        Grid.EntityName = "Proveedor"
        Grid.UseCheck = True
        Grid.KeyField = "IDProveedor"
        Grid.ViewName = "tbMaestroProveedor"

        'Configuración filtro
        lblProveedorDesde.Visible = True
        advIDProveedorDesde.Visible = True
        lblProveedorHasta.Visible = True
        advIDProveedorHasta.Visible = True

        ' Determinamos el origen de la Encuesta
        mOrigenEncuesta = RHEncuesta.infoEncuesta.enumOrigenEncuesta.Proveedor

    End Sub

    ''' <summary>
    ''' The origin enum value here is Cuenta, but the grid entity is "Empresa".
    ''' AccionGenerarEncuestas matches on that entity name, while QueryExecuting matches on Cuenta.
    ''' </summary>
    Private Sub ConfigConsultaCuenta()
        ' Columna IDEmpresa
        Dim columnCuenta As New Janus.Windows.GridEX.GridEXColumn("IDEmpresa")
        columnCuenta.Caption = "Cuenta"
        columnCuenta.Width = 100
        Grid.Columns.Add(columnCuenta)

        ' Columna DescEmpresa
        Dim columnDescCuenta As New Janus.Windows.GridEX.GridEXColumn("DescEmpresa")
        columnDescCuenta.Caption = "Desc. Cuenta"
        columnDescCuenta.Width = 266
        Grid.Columns.Add(columnDescCuenta)

        ' Configuración de la Grid
        Grid.EntityName = "Empresa"
        Grid.UseCheck = True
        Grid.KeyField = "IDEmpresa"
        Grid.ViewName = "tbMaestroEmpresa"

        'Configuración filtro
        lblEmpresaDesde.Visible = True
        advIDEmpresaDesde.Visible = True
        lblEmpresaHasta.Visible = True
        advIDEmpresaHasta.Visible = True

        ' Determinamos el origen de la Encuesta
        mOrigenEncuesta = RHEncuesta.infoEncuesta.enumOrigenEncuesta.Cuenta

    End Sub


    Private Sub ConfigConsultaOperario()
        ' Columna IDOperario
        Dim columnOperario As New Janus.Windows.GridEX.GridEXColumn("IDOperario")
        columnOperario.Caption = "Operario"
        columnOperario.Width = 100
        Grid.Columns.Add(columnOperario)

        ' Columna DescOperario
        Dim columnDescOperario As New Janus.Windows.GridEX.GridEXColumn("DescOperario")
        columnDescOperario.Caption = "Desc. Operario"
        columnDescOperario.Width = 266
        Grid.Columns.Add(columnDescOperario)

        ' Configuración de la Grid
        Grid.EntityName = "RHOperario"
        ' The entity name "RHOperario" is the label AccionGenerarEncuestas compares against to
        ' read IDOperario.
        Grid.UseCheck = True
        Grid.KeyField = "IDOperario"
        Grid.ViewName = "tbMaestroOperario"

        'Configuración filtro
        lblOperarioDesde.Visible = True
        advIDOperarioDesde.Visible = True
        lblOperarioHasta.Visible = True
        advIDOperarioHasta.Visible = True

        ' Determinamos el origen de la Encuesta
        mOrigenEncuesta = RHEncuesta.infoEncuesta.enumOrigenEncuesta.Operario

    End Sub


#End Region

#Region "Eventos Toolbar"

    ''' <summary>
    ''' Checks run in order: at least one checked row, a date, and confirmation if the objective is
    ''' empty. Answering No to that question leaves the form open with the selection intact.
    ''' </summary>
    Private Sub AccionGenerarEncuestas()

        Dim boSeleccionCancelada As Boolean

        If Grid.CheckedRecordsCount > 0 Then
            If Length(cbxFecha.Value) > 0 Then
                boSeleccionCancelada = False
                ' Comprobación que el campo Objetivo esté informado
                If Length(txtObjetivo.Text) = 0 Then
                    If ExpertisApp.GenerateMessage("El Objetivo está vacío. ¿Desea continuar?", _
                                MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        boSeleccionCancelada = True
                    End If
                End If

                If Not boSeleccionCancelada Then
                    Me.Cursor = Cursors.WaitCursor
                    Dim dtAsigns As DataTable = Grid.CheckedRecords
                    ' Starts as an empty array and grows by one slot per checked row. For three
                    ' checked rows UBound goes -1, 0, 1, 2, giving three IDs in the order of
                    ' Grid.CheckedRecords.
                    Dim arrIDOrigen(-1) As String

                    For Each row As DataRow In dtAsigns.Rows
                        ReDim Preserve arrIDOrigen(UBound(arrIDOrigen) + 1)
                        ' Option Compare Text makes this a case-insensitive match. An entity name
                        ' matching no Case leaves that slot Nothing.
                        Select Case Grid.EntityName
                            Case "Cliente" : arrIDOrigen(UBound(arrIDOrigen)) = row("IDCliente").ToString
                            Case "Proveedor" : arrIDOrigen(UBound(arrIDOrigen)) = row("IDProveedor").ToString
                            Case "Empresa" : arrIDOrigen(UBound(arrIDOrigen)) = row("IDEmpresa").ToString
                            Case "RHOperario" : arrIDOrigen(UBound(arrIDOrigen)) = row("IDOperario").ToString
                        End Select
                    Next

                    ' Values are read from the controls at the moment of generation, so edits made
                    ' after the grid loaded are used.
                    Dim objInfoEncuesta As New RHEncuesta.infoEncuesta(txtIDTipoEncuesta.Text, cbxFecha.Value, txtObjetivo.Text, mOrigenEncuesta, arrIDOrigen)
                    ' The form shows the finished message and closes only after ExecuteTask
                    ' returns.
                    ExpertisApp.ExecuteTask(Of RHEncuesta.infoEncuesta)(AddressOf RHEncuesta.GenerarEncuestas, objInfoEncuesta)
                    Me.Cursor = Cursors.Default
                    ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()

                End If
            Else
                ExpertisApp.GenerateMessage("La Fecha es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ExpertisApp.GenerateMessage("No hay registros seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

#End Region

#Region "Eventos de la Grid"

    ''' <summary>
    ''' Cancelling stops the default query. This handler builds the filter, fetches the data itself
    ''' and binds it. With no view configured it leaves with the cancel already set, so nothing is
    ''' loaded.
    ''' </summary>
    Private Sub CISeleccionOrigenEncuesta_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Cancel = True
        If Length(Grid.ViewName) = 0 Then Exit Sub
        Select Case mOrigenEncuesta
            Case RHEncuesta.infoEncuesta.enumOrigenEncuesta.Cliente
                ' Both bounds are inclusive string comparisons, not numeric ones. For example,
                ' from "C001" to "C100" keeps "C050" but also "C1", since "C1" sorts between them.
                e.Filter.Add("IDCliente", FilterOperator.GreaterThanOrEqual, advIDClienteDesde.Text, FilterType.String)
                e.Filter.Add("IDCliente", FilterOperator.LessThanOrEqual, advIDClienteHasta.Text, FilterType.String)
            Case RHEncuesta.infoEncuesta.enumOrigenEncuesta.Cuenta
                e.Filter.Add("IDEmpresa", FilterOperator.GreaterThanOrEqual, advIDEmpresaDesde.Text, FilterType.String)
                e.Filter.Add("IDEmpresa", FilterOperator.LessThanOrEqual, advIDEmpresaHasta.Text, FilterType.String)
            Case RHEncuesta.infoEncuesta.enumOrigenEncuesta.Operario
                e.Filter.Add("IDOperario", FilterOperator.GreaterThanOrEqual, advIDOperarioDesde.Text, FilterType.String)
                e.Filter.Add("IDOperario", FilterOperator.LessThanOrEqual, advIDOperarioHasta.Text, FilterType.String)
            Case RHEncuesta.infoEncuesta.enumOrigenEncuesta.Proveedor
                e.Filter.Add("IDProveedor", FilterOperator.GreaterThanOrEqual, advIDProveedorDesde.Text, FilterType.String)
                e.Filter.Add("IDProveedor", FilterOperator.LessThanOrEqual, advIDProveedorHasta.Text, FilterType.String)
        End Select

        ' The fetched table gets a check column before it is bound, which the grid's UseCheck and
        ' CheckedRecords rely on. RecordsState is then set to HasRecords however many rows came
        ' back.
        Dim dt As DataTable = New DataEngine().Filter(Grid.ViewName, e.Filter.InnerFilter)
        Grid.AddCheckColumnToDataSource(dt, Nothing)
        Grid.DataSource = dt

        RecordsState = RecordsState.HasRecords
    End Sub

#End Region
End Class
