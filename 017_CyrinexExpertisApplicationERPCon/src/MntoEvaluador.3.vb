' Maintains an evaluation record for a configurable article, from loading its characteristics and
' conditions/actions through evaluation to generation of the configured article. On load, value
' lists, grid actions, colour styles and optional parameters are set up in a fixed order.
' Parameters can open the form on a new record for a given article and hide navigation. The
' toolbar handlers expect this order: load characteristics, then conditions/actions, then evaluate
' (which fills mdtEstructura and the route grid), then save. Save and the Closing handler set
' mIDArticuloConfigurado, which IDArticuloConfigurado exposes to the caller.
Option Compare Text
Option Strict Off
Option Explicit On 

Imports System.ComponentModel
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Configurador
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.ErrorManager
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE

Partial Public Class MntoEvaluador
    Inherits SimpleMnto

#Region "Propiedades públicas"
    ''' <summary>
    ''' Returns mIDArticuloConfigurado, which this file sets only when an article is generated or
    ''' when the form closes on a record in the GenerarArticulo state; it stays empty otherwise.
    ''' </summary>
    Public ReadOnly Property IDArticuloConfigurado() As String
        Get
            Return mIDArticuloConfigurado
        End Get
    End Property

    ''' <summary>
    ''' Yields the current row's IDEvaluador only when that row is saved and unmodified; for a new,
    ''' edited or missing row the getter ends without Return, so the nullable result is Nothing.
    ''' </summary>
    Public ReadOnly Property IDEvaluacion() As Integer?
        Get
            If CurrentRow IsNot Nothing AndAlso CurrentRow.RowState = DataRowState.Unchanged Then
                Return CType(CurrentRow("IDEvaluador"), Integer?)
            End If
        End Get
    End Property
#End Region

#Region "Manejadores de eventos"

    ''' <summary>
    ''' When the form was opened with parameters and has not loaded records yet, the records state
    ''' is moved from Uninitialized to Detached on activation.
    ''' </summary>
    Private Sub MntoEvaluador_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Me.Params IsNot Nothing And Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Uninitialized Then
            Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Detached
        End If
    End Sub

    Private Sub MntoEvaluador_Load(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) Handles MyBase.Load

        ' LoadParams runs last because it may create a new record, so the value lists, grid
        ' actions and styles are already in place when that record is shown.
        If Not DesignMode Then
            LoadEnums()
            Configure()
            LoadGridActions()
            LoadStyles()
            LoadParams()
        End If
    End Sub

    Private Sub LoadEnums()
        ' The state combo and the two characteristic columns get their values from named
        ' enumerations, so the grid shows enum text rather than raw numbers.
        cbxEstado.DataSource = New EnumData("EnumEstadoEvaluador")
        EnumData.PopulateValueList("enumTipoCaracteristica", GridCaracteristicas.Columns("TipoCaracteristica"))
        EnumData.PopulateValueList("enumTipoValor", GridCaracteristicas.Columns("TipoValor"))

    End Sub

    Private Sub Configure()
        chkNoVerFilasQuitadas.Checked = True
    End Sub

    Private Sub LoadStyles()
        chkVerCondicionesEstructura.ForeColor = cn_COLOR_ESTRUCTURA
        chkVerAccionEstructura.ForeColor = cn_COLOR_ESTRUCTURA

        chkVerCondicionesRuta.ForeColor = cn_COLOR_RUTA
        chkVerAccionRuta.ForeColor = cn_COLOR_RUTA

        ' Condition and action rows are coloured by the keys StyleEstructura and StyleRuta, using
        ' the same colours as the matching filter checkboxes.
        Dim styEstructura As New Janus.Windows.GridEX.GridEXFormatStyle()
        styEstructura.Key = "StyleEstructura"
        styEstructura.BackColor = cn_COLOR_ESTRUCTURA

        Dim styRuta As New Janus.Windows.GridEX.GridEXFormatStyle()
        styRuta.Key = "StyleRuta"
        styRuta.BackColor = cn_COLOR_RUTA

        Me.GridCondiciones.FormatStyles.Add(styEstructura)
        Me.GridCondiciones.FormatStyles.Add(styRuta)

        ' Fresh style objects with the same keys are built for GridAcciones, so each grid holds
        ' its own instances rather than sharing the ones added to GridCondiciones.
        styEstructura = New Janus.Windows.GridEX.GridEXFormatStyle()
        styEstructura.Key = "StyleEstructura"
        styEstructura.BackColor = cn_COLOR_ESTRUCTURA

        styRuta = New Janus.Windows.GridEX.GridEXFormatStyle()
        styRuta.Key = "StyleRuta"
        styRuta.BackColor = cn_COLOR_RUTA

        Me.GridAcciones.FormatStyles.Add(styEstructura)
        Me.GridAcciones.FormatStyles.Add(styRuta)

        ' The evaluation grid's styles are looked up by key here, so styles with these keys must
        ' already exist on that grid; only their colours are set.
        Me.GridEvaluacion.FormatStyles("fmsCaracteristica").BackColor = Color.Gold
        Me.GridEvaluacion.FormatStyles("fmsCondEstruct").BackColor = cn_COLOR_ESTRUCTURA
        Me.GridEvaluacion.FormatStyles("fmsCondRuta").BackColor = cn_COLOR_RUTA
        Me.GridEvaluacion.FormatStyles("fmsAccionEstruct").BackColor = cn_COLOR_ESTRUCTURA
        Me.GridEvaluacion.FormatStyles("fmsAccionRuta").BackColor = cn_COLOR_RUTA
    End Sub

    ''' <summary>
    ''' Each Action instance is shared by the three grids, and its handler works out the source grid
    ''' from keyboard focus. Only the characteristics grid offers the characteristic viewer.
    ''' </summary>
    Private Sub LoadGridActions()
        Dim actAbrirArticulo As New Action("Ver Artículo", AddressOf AccionGridAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico"))
        Dim actAbrirArticuloConfig As New Action("Ver Artículo Configuración", AddressOf AccionGridAbrirArticuloConfig, ExpertisApp.GetIcon("text_tree.ico"))
        Dim actAbrirCaracteristica As New Action("Ver Característica", AddressOf AccionGridAbrirCaracteristica, ExpertisApp.GetIcon("palette.ico"))
        Dim actAbrirFormula As New Action("Ver Fórmula", AddressOf AccionGridAbrirFormula, ExpertisApp.GetIcon("potion_red.ico"))

        GridCaracteristicas.Actions.Add(actAbrirArticulo)
        GridCaracteristicas.Actions.Add(actAbrirArticuloConfig)
        GridCaracteristicas.AddSeparator()
        GridCaracteristicas.Actions.Add(actAbrirCaracteristica)
        GridCaracteristicas.Actions.Add(actAbrirFormula)

        GridCondiciones.Actions.Add(actAbrirArticulo)
        GridCondiciones.Actions.Add(actAbrirArticuloConfig)
        GridCondiciones.AddSeparator()
        GridCondiciones.Actions.Add(actAbrirFormula)

        GridAcciones.Actions.Add(actAbrirArticulo)
        GridAcciones.Actions.Add(actAbrirArticuloConfig)
        GridAcciones.AddSeparator()
        GridAcciones.Actions.Add(actAbrirFormula)
    End Sub

    Private Sub LoadParams()
        ' Params is expected to be a Hashtable; if nothing was passed, no parameter handling
        ' happens.
        Dim data As Hashtable = CType(Me.Params, Hashtable)

        If data IsNot Nothing Then
            If data.ContainsKey("IDArticulo") AndAlso [Global].Length(data("IDArticulo")) > 0 Then
                ' A new record is started before the fields are filled, so the article, structure
                ' and route go into that new record.
                NewRow.InvokeOnClick()

                advIDArticuloConfigurable.Text = data("IDArticulo")
                mIDArticuloConfigurable = data("IDArticulo")
                ' The structure and route fields are filled from the server tasks for the given
                ' article, so the user does not have to pick them.
                AdvIDEstructura.Text = ExpertisApp.ExecuteTask(Of String, String)(AddressOf ArticuloEstructura.EstructuraPpal, mIDArticuloConfigurable)
                AdvIDRuta.Text = ExpertisApp.ExecuteTask(Of String, String)(AddressOf ArticuloRuta.RutaPpal, mIDArticuloConfigurable)

                ' The record-added handler is called directly with Nothing as its event argument,
                ' so that handler must not rely on e.
                MntoEvaluador_RecordAdded(Me, Nothing)
            End If

            ' Nz treats a null NoNavegar value as False, so only an explicit true value locks
            ' navigation.
            If data.ContainsKey("NoNavegar") AndAlso [Global].Nz(data("NoNavegar"), False) Then
                Me.BloquearControlesNavegacion()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hides the navigation, search, new, delete and copy commands so the user stays on the record
    ''' the form was opened with.
    ''' </summary>
    Private Sub BloquearControlesNavegacion()
        Me.UiCommandManager1.Commands("GoFirst").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.Commands("GoPrevious").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.Commands("GoNext").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.Commands("GoLast").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.Commands("Find").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.Commands("FindText").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.Commands("NewRow").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.Commands("Delete").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.Commands("Search").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.Commands("CopiarEvaluacion").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub MntoEvaluador_Closing(ByVal sender As Object, _
                                      ByVal e As CancelEventArgs) Handles Me.Closing
        ' Applies only when the form was opened for a configurable article and no configured
        ' article has been produced yet; answering No cancels the close.
        If [Global].Length(mIDArticuloConfigurable) > 0 AndAlso [Global].Length(mIDArticuloConfigurado) <= 0 Then
            If ExpertisApp.GenerateMessage("No ha configurado el Artículo todavía. ¿Desea salir del Configurador sin configurar el Artículo?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        ElseIf CurrentRow IsNot Nothing Then
            ' On a record whose article is already generated, the ID from the target field is
            ' saved so the caller can read it through IDArticuloConfigurado.
            If [Global].Length(mIDArticuloConfigurado) <= 0 AndAlso CurrentRow("Estado") = EnumEstadoEvaluador.GenerarArticulo Then
                mIDArticuloConfigurado = Me.txtIDArticuloAConfigurar.Text
            End If
        End If
    End Sub

#End Region

#Region "Barra de acciones editar"

#Region "Caracteristicas"
    Private Sub Caracteristicas1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Caracteristicas1.Click
        If [Global].Length(advIDArticuloConfigurable.Text) > 0 AndAlso [Global].Length(AdvIDEstructura.Text) > 0 Then
            If ExpertisApp.GenerateMessage("Puede que existan Características/Condiciones/Acciones cargadas, si realiza la operación indicada se actualizarán. ¿Desea continuar?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                Me.Cursor = Cursors.Default
                ' Appending String.Empty to the route text makes sure a string, never Nothing,
                ' reaches the request, since a route is optional here while article and structure
                ' are required.
                Dim data As CfgEvaluadorCaracteristica.DataGetCaracteristicas = New CfgEvaluadorCaracteristica.DataGetCaracteristicas(CType(CurrentRow("IDEvaluador"), Integer), advIDArticuloConfigurable.Text, AdvIDEstructura.Text, AdvIDRuta.Text + String.Empty)
                ExpertisApp.ExecuteTask(Of CfgEvaluadorCaracteristica.DataGetCaracteristicas)(AddressOf CfgEvaluadorCaracteristica.GetCaracteristicas, data)

                ' After the server task writes the characteristics, the records are reloaded so
                ' the grid shows them.
                Me.RetrieveData(Cyrinex.Expertis.Engine.DataProviderActions.Select)

                Dim arrRows() As DataRow = CType(CType(GridCaracteristicas.DataSource, DataTable).Select, DataRow())
                Dim i As Integer = 0
                While i < arrRows.Length
                    Dim drFila As DataRow = arrRows(i)
                    ' Only boolean-valued characteristics are processed. Under Option Compare Text
                    ' the late-bound comparison ignores case, so "true" or "False" also match.
                    If [Global].Length(drFila("Valor")) > 0 AndAlso (drFila("Valor") = "TRUE" OrElse drFila("Valor") = "FALSE") Then
                        VisilidadCaracteristicas(CType(Me.GridCaracteristicas.DataSource, DataTable), drFila("IDCaracteristica"), drFila("Valor") & String.Empty, CType(drFila("OrdenCaracteristica"), Integer), drFila("Valor"))
                    End If
                    i += 1
                End While

                ' Saves the changes that VisilidadCaracteristicas may have made to the rows, then
                ' reapplies the grid filter and the action locks.
                Me.UpdateData(True)
                FiltrarGridCaracteristicas()
                BloquearAcciones()

                TabEvaluador.TabPages("Caracteristicas").Selected = True

                Me.Cursor = Cursors.Default
            End If
        Else
            ExpertisApp.GenerateMessage("El Artículo Configurable y la Estructura son necesarios para obtener las Características.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
#End Region

#Region "Condiciones/Acciones"
    Private Sub CondicionAccion1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CondicionAccion1.Click
        If [Global].Length(advIDArticuloConfigurable.Text) > 0 AndAlso [Global].Length(AdvIDEstructura.Text) > 0 Then
            ' Loading conditions/actions needs characteristics already present; with an empty
            ' characteristics grid the click does nothing and shows no message.
            If GridCaracteristicas.RowCount > 0 Then
                If ExpertisApp.GenerateMessage("Las Condiciones/Acciones cargadas se actualizarán. ¿Desea continuar?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    Me.Cursor = Cursors.Default

                    Dim data As New CfgEvaluadorCondicion.DataGetCondicionesAcciones(CType(CurrentRow("IDEvaluador"), Integer), advIDArticuloConfigurable.Text, AdvIDEstructura.Text, AdvIDRuta.Text + String.Empty)
                    ExpertisApp.ExecuteTask(Of CfgEvaluadorCondicion.DataGetCondicionesAcciones)(AddressOf CfgEvaluadorCondicion.GetCondicionesAcciones, data)

                    Me.RetrieveData(Cyrinex.Expertis.Engine.DataProviderActions.Select)

                    FiltrarGridCaracteristicas()
                    FiltrarGridCondiciones()
                    FiltrarGridAcciones()
                    BloquearAcciones()

                    TabEvaluador.TabPages("Condiciones").Selected = True

                    Me.Cursor = Cursors.Default
                End If
            End If
        Else
            ExpertisApp.GenerateMessage("El Artículo Configurable y la Estructura son necesarios para obtener las Condiciones/Acciones.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
#End Region

#Region "Ejecutar/Guardar"

    Private Sub Execute1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Execute1.Click
        ' The base price is reset at the start so a refused or failed evaluation never leaves the
        ' previous price behind.
        mdblPrecioBase = 0

        ' Evaluation works from the saved record, so any pending edit (state other than Unchanged)
        ' stops the run.
        If RecordsState <> Cyrinex.Expertis.Engine.UI.RecordsState.Unchanged Then
            ExpertisApp.GenerateMessage("Debe guardar los cambios antes de realizar la evaluación.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' The result grid is cleared first, so it stays empty when the evaluation returns nothing
        ' or reports it was not correct.
        Me.GridEvaluacion.DataSource = Nothing
        Dim data As InfoResultEvaluador = ExpertisApp.ExecuteTask(Of DataEvaluacion, InfoResultEvaluador)(AddressOf cfgEvaluadorCabecera.Evaluar, New DataEvaluacion(CInt(CurrentRow("IDEvaluador")), True))

        If data IsNot Nothing AndAlso data.EvaluacionCorrecta Then
            Me.GridEvaluacion.DataSource = data.Evaluacion
        End If

        ' Records are reloaded whether or not the evaluation succeeded, since the evaluation may
        ' have changed the stored data.
        Me.RetrieveData(Cyrinex.Expertis.Engine.DataProviderActions.Select)

        FiltrarGridCaracteristicas()

        ' mdtEstructura and the route grid are filled only by a correct evaluation with Load
        ' Structure checked; Guardar1_Click refuses to run when both are still empty.
        mdtEstructura = Nothing
        mdblPrecioBase = 0
        If chkLoadEstructura.Checked AndAlso data IsNot Nothing AndAlso data.EvaluacionCorrecta Then
            mdtEstructura = data.EstructuraFinal
            mdblPrecioBase = data.PrecioBase

            LoadEstructura(data.EstructuraFinal)

            BloquearAcciones()

            Me.TabEvaluador.TabPages("Estructura").Selected = True
            ' The route and evaluated-characteristic tables are given as copies, so editing in the
            ' grids does not change the tables held by the result object.
            Me.GridRutas.DataSource = data.RutaFinal.Copy
            Me.GridCaracteristicasEstructura.DataSource = data.CaracteristicasEvaluadas.Copy

            ' For a price of 125.5 the label reads "  PRECIO TOTAL = 125.5", formatted by CStr in
            ' the current culture.
            lblCosteEstructura.Text = "  PRECIO TOTAL = " & CStr(data.Precio)
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Guardar1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Guardar1.Click
        ' The save is blocked only when both the structure table and the route grid are empty;
        ' either one being set lets it go on.
        If IsNothing(mdtEstructura) AndAlso IsNothing(Me.GridRutas.DataSource) Then
            ExpertisApp.GenerateMessage("Antes de guardar la Configuración, debe evaluarla con la marca de Cargar Estructura activada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' A record already in the GenerarArticulo state cannot produce a second article; a new
        ' evaluation is needed.
        If CurrentRow IsNot Nothing AndAlso CurrentRow("Estado") = EnumEstadoEvaluador.GenerarArticulo Then
            ExpertisApp.GenerateMessage("Ya se ha generado el Artículo. Si desea generar un nuevo Artículo, debe crear una nueva evaluación.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If Not IsNothing(CurrentRow) AndAlso [Global].Length(CurrentRow("IDEvaluador")) > 0 Then
            Me.Cursor = Cursors.WaitCursor

            Dim dataRequest As New InfoRequestCrearArticulo()
            dataRequest.IDEvaluador = CType(CurrentRow("IDEvaluador"), Integer)
            dataRequest.IDArticuloConfigurable = advIDArticuloConfigurable.Text
            ' The request carries copies of the characteristics and route tables, so later grid
            ' changes do not affect the data sent.
            dataRequest.CaracteristicasArticulo = CType(GridCaracteristicas.DataSource, DataTable).Copy
            dataRequest.ArticuloConfigurado = Me.txtIdArticuloConfigurado.Text
            dataRequest.ContRadical = CType(ntbContRadical.Value, Integer)

            dataRequest.EstructuraArticulo = mdtEstructura
            dataRequest.RutaArticulo = CType(GridRutas.DataSource, DataTable).Copy

            ' The article is created on the server from the request, then Requery is clicked in
            ' code to reload the current record.
            ExpertisApp.ExecuteTask(Of InfoRequestCrearArticulo, String)(AddressOf cfgEvaluadorCabecera.CrearArticuloConfigurable, dataRequest)
            Me.Requery.InvokeOnClick()

            FiltrarGridCaracteristicas()

            BloquearInformacion()

            Me.TabEvaluador.TabPages("EstructuraFinal").Selected = True

            ' Only when the form was opened for a configurable article is the generated ID
            ' recorded, which also stops the Closing handler from asking for confirmation.
            If [Global].Length(mIDArticuloConfigurable) > 0 AndAlso [Global].Length(Me.txtIDArticuloAConfigurar.Text) > 0 Then
                mIDArticuloConfigurado = Me.txtIDArticuloAConfigurar.Text
            End If

            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the final-structure tree from scratch. Without both an article ID and a structure
    ''' the tree is left empty after clearing.
    ''' </summary>
    Private Sub PintarEstructuraFinal()
        treeEstructuraFinal.Nodes.Clear()
        treeEstructuraFinal.ImageList = ImageList1

        If [Global].Length(Me.txtIDArticuloAConfigurar.Text) > 0 AndAlso [Global].Length(AdvIDEstructura.Text) > 0 Then
            Dim strText As String = "Artículo -> " & Me.txtIDArticuloAConfigurar.Text

            Dim Nodo As TreeNode = treeEstructuraFinal.Nodes.Add(strText)
            ' The root uses image 1 normally and image 0 when selected. Its Tag is False, and
            ' PintarEstructura then fills the children under it.
            Nodo.ImageIndex = 1
            Nodo.SelectedImageIndex = 0
            Nodo.Tag = False

            PintarEstructura(txtIDArticuloAConfigurar.Text, treeEstructuraFinal, Nodo, Nothing)
        End If
    End Sub
#End Region

    Private Sub CopiarEvaluacion1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CopiarEvaluacion1.Click
        ' The copy needs a current record with an IDEvaluador. The cursor is restored before the
        ' question so the wait cursor does not stay up during the dialog.
        If Not IsNothing(CurrentRow) AndAlso [Global].Length(CurrentRow("IDEvaluador")) > 0 Then
            Me.Cursor = Cursors.WaitCursor
            Dim data As InfoResultCopiaEvaluador = ExpertisApp.ExecuteTask(Of Integer, InfoResultCopiaEvaluador)(AddressOf cfgEvaluadorCabecera.CopiarEvaluacion, CType(CurrentRow("IDEvaluador"), Integer))
            Me.Cursor = Cursors.Default

            If Not IsNothing(data) Then
                ' NEvaluador of the new copy is passed to the message as an argument. Answering
                ' Yes searches for the copy by its IDEvaluador and moves to it.
                If ExpertisApp.GenerateMessage("Se ha creado la Evaluación |. ¿Desea ir al Mnto. de la nueva Evaluación?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, data.NEvaluador) = Windows.Forms.DialogResult.Yes Then
                    Me.GotoRecord(DataProviderActions.Search, New NumberFilterItem("IDEvaluador", data.IDEvaluador))
                End If
            End If
        End If
    End Sub

#End Region

#Region "Acciones GRID Caracteristicas'"

    ''' <summary>
    ''' The same action is on three grids, so the IDComponente is read from whichever grid has
    ''' focus; if none has focus the ID stays Nothing and is still passed on.
    ''' </summary>
    Private Sub AccionGridAbrirArticulo()
        Dim strIDArticulo As String
        If GridCaracteristicas.Focused Then
            strIDArticulo = CType(GridCaracteristicas.Value("IDComponente"), String)
        ElseIf GridCondiciones.Focused Then
            strIDArticulo = CType(GridCondiciones.Value("IDComponente"), String)
        ElseIf GridAcciones.Focused Then
            strIDArticulo = CType(GridAcciones.Value("IDComponente"), String)
        End If

        AbrirMntoArticulo(strIDArticulo)
    End Sub

    ''' <summary>
    ''' Works like AccionGridAbrirArticulo, choosing the grid by focus, but opens the article's
    ''' configuration maintenance instead.
    ''' </summary>
    Private Sub AccionGridAbrirArticuloConfig()
        Dim strIDArticulo As String
        If GridCaracteristicas.Focused Then
            strIDArticulo = CType(GridCaracteristicas.Value("IDComponente"), String)
        ElseIf GridCondiciones.Focused Then
            strIDArticulo = CType(GridCondiciones.Value("IDComponente"), String)
        ElseIf GridAcciones.Focused Then
            strIDArticulo = CType(GridAcciones.Value("IDComponente"), String)
        End If

        AbrirMntoArticuloConfiguracion(strIDArticulo)
    End Sub

#End Region


End Class
