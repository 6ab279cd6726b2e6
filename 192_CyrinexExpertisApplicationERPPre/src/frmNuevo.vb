' Collects the inputs for a new standard-cost version: the source, the destination article, the
' route, the structure, the cost type and a counter. The source is either an article or an
' existing budget/simulation. The two option buttons switch the fwiArticulo lookup between those
' sources and clear the form. Picking an entry copies it into the destination, enables and fills
' the route and structure lookups from the chosen article, and the cost type turns the counter on
' or off. On OK, ValidateOK must pass first, then cmbOK_Click packs the values into a one-row
' DataTable, which the caller reads through ObtenerDatosForm after the dialog closes with OK.
Option Compare Text
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Public Class frmNuevo
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Variables "

    ''' <summary>
    ''' Key of the budget/simulation picked in budget mode, read from the selected row in
    ''' fwiArticulo_SelectionChanged. LimpiarCampos resets it to 0, and cmbOK_Click writes it to
    ''' IDSource only when it is above 0.
    ''' </summary>
    Private mlngIDPresupuesto As Long
    ''' <summary>
    ''' Stays Nothing until cmbOK_Click succeeds, then holds a copy of the one-row result table.
    ''' </summary>
    Private dtPresupuesto As DataTable

#End Region

#Region " Métodos Públicos "

    ''' <summary>
    ''' Returns Nothing if the user cancelled or OK never passed validation, so callers should check
    ''' the dialog result first.
    ''' </summary>
    Public Function ObtenerDatosForm() As DataTable
        Return dtPresupuesto
    End Function

#End Region

#Region " Métodos Privados "

    ''' <summary>
    ''' Returns the form to its initial state after a source switch: real cost type, no article, no
    ''' destination, and empty route and structure lookups with no data source. Both option handlers
    ''' call CargarfwiArticulo right after this, and it re-evaluates the route/structure enable
    ''' state.
    ''' </summary>
    Private Sub LimpiarCampos()
        fwiTipo.Value = CType(enumpceTipoCoste.cReal, Integer)
        EnableControlsRelArticulo()
        EnableControlsRelTipo()
        fwiArticulo.Text = Nothing
        fwiArticulo.Value = Nothing
        mlngIDPresupuesto = 0
        lblcfwiArticulo.Text = Nothing
        fwiDestino.Text = Nothing
        fwiRuta.Value = Nothing
        fwiRuta.Text = Nothing
        fwiRuta.DataSource = Nothing
        fwiEstructura.Value = Nothing
        fwiEstructura.Text = Nothing
        fwiEstructura.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Permite cambiar el origen de datos de la estructura en funcion del tipo de fuente
    ''' </summary>
    ''' <param name="blnTipoEstructura">Identifica si el valor corresponde al tipo de estructura o a una estructura concreta del maestro de articulos</param>
    Private Sub EstructuraSource(ByVal blnTipoEstructura As Boolean)
        ' All four locals are chosen from the single flag so the lookup can be rebound without
        ' recreating its columns. Column 0 is the key, column 1 the description, column 2
        ' Principal and column 3 IDArticulo.
        Dim strColumnKey As String
        Dim strColumText As String
        Dim strColumPrincipal As String
        Dim blnShowPrincipal As Boolean
        Dim strColumnIDArticulo As String
        Dim strEntityName As String
        Dim strPrimaryDataFields As String

        If blnTipoEstructura Then
            strColumnKey = "IDTipoEstructura"
            strColumText = "DescTipoEstructura"
            strColumPrincipal = Nothing
            blnShowPrincipal = False
            strColumnIDArticulo = Nothing
            strEntityName = "TipoEstructura"
            strPrimaryDataFields = "IDTipoEstructura"
        Else
            strColumnKey = "IDEstructura"
            strColumText = "DescEstructura"
            strColumPrincipal = "Principal"
            blnShowPrincipal = True
            strColumnIDArticulo = "IDArticulo"
            strEntityName = "ArticuloEstructura"
            strPrimaryDataFields = "IDEstructura"
        End If
        With fwiEstructura
            .EntityName = strEntityName
            .PrimaryDataFields = strPrimaryDataFields
            .DropDownList.Columns.Item(0).DataMember = strColumnKey
            .DropDownList.Columns.Item(1).DataMember = strColumText
            ' In type mode, columns 2 and 3 keep whatever DataMember they had before; only column
            ' 2 is hidden below.
            If blnShowPrincipal Then
                .DropDownList.Columns.Item(2).DataMember = strColumPrincipal
                .DropDownList.Columns.Item(3).DataMember = strColumnIDArticulo
            End If
            .DropDownList.Columns.Item(2).Visible = blnShowPrincipal
            ' ValueMember follows the key column, so Value holds IDTipoEstructura in type mode and
            ' IDEstructura in article mode.
            .DropDownList.ValueMember = strColumnKey
        End With
    End Sub

    ''' <summary>
    ''' Same rebinding as EstructuraSource, for the route lookup with the TipoRuta/ArticuloRuta
    ''' entities. Column 0 is the key, 1 the description, 2 Principal and 3 IDArticulo.
    ''' </summary>
    Private Sub RutaSource(ByVal blnTipoRuta As Boolean)
        Dim strColumnKey As String
        Dim strColumText As String
        Dim strColumPrincipal As String
        Dim strColumnIDArticulo As String
        Dim blnShowPrincipal As Boolean
        Dim strEntityName As String
        Dim strPrimaryDataFields As String

        If blnTipoRuta Then
            strColumnKey = "IDTipoRuta"
            strColumText = "DescTipoRuta"
            strColumPrincipal = Nothing
            strColumnIDArticulo = Nothing
            blnShowPrincipal = False
            strEntityName = "TipoRuta"
            strPrimaryDataFields = "IDTipoRuta"
        Else
            strColumnKey = "IDRuta"
            strColumText = "DescRuta"
            strColumPrincipal = "Principal"
            strColumnIDArticulo = "IDArticulo"
            blnShowPrincipal = True
            strEntityName = "ArticuloRuta"
            strPrimaryDataFields = "IDRuta"
        End If
        With fwiRuta
            .EntityName = strEntityName
            .PrimaryDataFields = strPrimaryDataFields
            .DropDownList.Columns.Item(0).DataMember = strColumnKey
            .DropDownList.Columns.Item(1).DataMember = strColumText
            If blnShowPrincipal Then
                .DropDownList.Columns.Item(2).DataMember = strColumPrincipal
                .DropDownList.Columns.Item(3).DataMember = strColumnIDArticulo
            End If
            .DropDownList.Columns.Item(2).Visible = blnShowPrincipal
            .DropDownList.ValueMember = strColumnKey
        End With
    End Sub

    ''' <summary>
    ''' Carga los datos del tipo de estructura o la estructura, para un articulo.
    ''' </summary>
    ''' <param name="blnTipoEstructura">Identifica si el valor corresponde al tipo de estructura o a una estructura concreta del maestro de articulos</param>
    ''' <param name="strID">El valor a cargar</param>
    Private Sub cargarEstructura(ByVal blnTipoEstructura As Boolean, Optional ByVal strID As String = Nothing)
        Dim objDE As New DataEngine
        Dim objFilter As New Filter
        Dim dtDatos As DataTable

        ' Type mode with an ID loads only that type row and shows the ID itself as value and text.
        ' Type mode without an ID clears the lookup; this is the path taken when no article row is
        ' available.
        If blnTipoEstructura Then
            If strID Is Nothing Then
                fwiEstructura.DataSource = Nothing
                fwiEstructura.Value = Nothing
                fwiEstructura.Text = Nothing
            Else
                objFilter.Add("IDTipoEstructura", strID)
                fwiEstructura.DataSource = objDE.Filter("tbTipoEstructura", objFilter, Nothing, Nothing, False, False)
                fwiEstructura.Value = strID
                fwiEstructura.Text = strID
            End If
        Else
            ' Article mode: strID is an article ID, and the full list of that article's structures
            ' becomes the drop-down source.
            objFilter.Add("IDArticulo", strID)
            fwiEstructura.DataSource = objDE.Filter("tbArticuloEstructura", objFilter, Nothing, Nothing, False, False)
            ' The same filter object now carries both IDArticulo and Principal = 1, so the second
            ' query returns only the article's principal structures. The data source bound above
            ' is not affected.
            objFilter.Add("Principal", 1)
            dtDatos = objDE.Filter("tbArticuloEstructura", objFilter, Nothing, Nothing, False, False)
            ' The first principal row is preselected; with no principal structure the value is
            ' left as the caller cleared it.
            If Not dtDatos Is Nothing AndAlso dtDatos.Rows.Count > 0 Then
                fwiEstructura.Value = dtDatos.Rows(0)("IDEstructura")
                fwiEstructura.Text = CStr(dtDatos.Rows(0)("IDEstructura"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Carga los datos del tipo de ruta o la ruta, para un articulo.
    ''' </summary>
    ''' <param name="blnTipoRuta">Identifica si el valor corresponde al tipo de ruta o a una ruta concreta del maestro de articulos</param>
    ''' <param name="strID">El valor a cargar</param>
    Private Sub cargarRuta(ByVal blnTipoRuta As Boolean, Optional ByVal strID As String = Nothing)
        Dim objDE As New DataEngine
        Dim objFilter As New Filter
        Dim dtDatos As DataTable
        ' Mirrors cargarEstructura: a route type is shown directly, while an article ID lists that
        ' article's routes and preselects the first one marked Principal.
        If blnTipoRuta Then
            If strID Is Nothing Then
                fwiRuta.DataSource = Nothing
                fwiRuta.Value = Nothing
                fwiRuta.Text = Nothing
            Else
                objFilter.Add("IDTipoRuta", strID)
                fwiRuta.DataSource = objDE.Filter("tbTipoRuta", objFilter, Nothing, Nothing, False, False)
                fwiRuta.Value = strID
                fwiRuta.Text = strID
            End If
        Else
            objFilter.Add("IDArticulo", strID)
            fwiRuta.DataSource = objDE.Filter("tbArticuloRuta", objFilter, Nothing, Nothing, False, False)
            objFilter.Add("Principal", 1)
            dtDatos = objDE.Filter("tbArticuloRuta", objFilter, Nothing, Nothing, False, False)
            If Not dtDatos Is Nothing AndAlso dtDatos.Rows.Count > 0 Then
                fwiRuta.Value = dtDatos.Rows(0)("IDRuta")
                fwiRuta.Text = CStr(dtDatos.Rows(0)("IDRuta"))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Works only on lookups that EnableControlsRelArticulo has enabled, and reads only the first
    ''' selected row. Its TipoRuta/TipoEstructura flags choose the mode and which ID is passed on.
    ''' Example: a row with TipoRuta = False and IDArticulo = A1 binds the ArticuloRuta columns,
    ''' lists the tbArticuloRuta rows for A1 and preselects the one with Principal = 1.
    ''' </summary>
    Private Sub CargarRutaEstructura(ByVal dtArticulo As DataTable)
        If fwiRuta.Enabled Then
            If Not dtArticulo Is Nothing AndAlso dtArticulo.Rows.Count > 0 Then
                RutaSource(CBool(dtArticulo.Rows(0)("TipoRuta")))
                If CBool(dtArticulo.Rows(0)("TipoRuta")) Then
                    cargarRuta(CBool(dtArticulo.Rows(0)("TipoRuta")), CStr(dtArticulo.Rows(0)("IDTipoRuta")))
                Else
                    cargarRuta(CBool(dtArticulo.Rows(0)("TipoRuta")), CStr(dtArticulo.Rows(0)("IDArticulo")))
                End If
            Else
                RutaSource(True)
                cargarRuta(True)
            End If
        End If

        If fwiEstructura.Enabled Then
            If Not dtArticulo Is Nothing AndAlso dtArticulo.Rows.Count > 0 Then
                EstructuraSource(CBool(dtArticulo.Rows(0)("TipoEstructura")))
                If CBool(dtArticulo.Rows(0)("TipoEstructura")) Then
                    cargarEstructura(CBool(dtArticulo.Rows(0)("TipoEstructura")), CStr(dtArticulo.Rows(0)("IDTipoEstructura")))
                Else
                    cargarEstructura(CBool(dtArticulo.Rows(0)("TipoEstructura")), CStr(dtArticulo.Rows(0)("IDArticulo")))
                End If
            Else
                EstructuraSource(True)
                cargarEstructura(True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The counter is enabled only when the cost type is theoretical. An empty type value leaves
    ''' blnEnable False, so the counter is disabled.
    ''' </summary>
    Private Sub EnableControlsRelTipo()
        Dim blnEnable As Boolean
        If Length(fwiTipo.Value & "") > 0 Then
            blnEnable = CLng(fwiTipo.Value) = enumpceTipoCoste.cTeórico
        End If
        fwiContador.Enabled = blnEnable
    End Sub
    ''' <summary>
    ''' Route and structure can only be chosen when an article is entered and the article option is
    ''' active. In budget mode both stay disabled.
    ''' </summary>
    Private Sub EnableControlsRelArticulo()
        Dim blnEnable As Boolean

        blnEnable = Length(fwiArticulo.Value & "") > 0 And fwiOptArticulo.Checked

        fwiRuta.Enabled = blnEnable
        fwiEstructura.Enabled = blnEnable
    End Sub

    ''' <summary>
    ''' Repoints the single lookup at either the article master or the budget table. In budget mode
    ''' the key is IDPresupuesto while IDArticulo is displayed, which is why
    ''' fwiArticulo_SelectionChanged reads IDPresupuesto from the selected row.
    ''' </summary>
    Private Sub CargarfwiArticulo()
        If Me.fwiOptArticulo.Checked Then
            Me.fwiArticulo.EntityName = "Articulo"
            Me.fwiArticulo.ViewName = "tbMaestroArticulo"
            Me.fwiArticulo.PrimaryDataFields = "IDArticulo"
            Me.fwiArticulo.SecondaryDataFields = "IDArticulo"
        Else
            Me.fwiArticulo.EntityName = "PresupuestoCosteEstandar"
            Me.fwiArticulo.ViewName = "tbPresupuestoCosteEstandar"
            Me.fwiArticulo.PrimaryDataFields = "IDPresupuesto"
            Me.fwiArticulo.SecondaryDataFields = "IDPresupuesto"
            Me.fwiArticulo.DisplayField = "IDArticulo"
        End If
        EnableControlsRelArticulo()
    End Sub

    ''' <summary>
    ''' Checks run in this order and stop at the first failure, which shows a message and moves
    ''' focus: destination, then route and structure (article mode only), then cost type, then
    ''' counter.
    ''' </summary>
    Private Function ValidateOK() As Boolean
        Dim blnOK As Boolean

        If Length(Me.fwiDestino.Text + String.Empty) = 0 Then
            ExpertisApp.GenerateMessage("El Artículo de Destino es obligatorio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.fwiDestino.Focus()
            ' Exit Function returns the default False.
            Exit Function
        End If

        If Me.fwiOptArticulo.Checked Then

            ' Route and structure are required only when an article is entered. With the article
            ' field empty, article mode passes this stage.
            If Length(Me.fwiRuta.Value & String.Empty) = 0 AndAlso Length(Me.fwiArticulo.Value & String.Empty) > 0 Then
                ExpertisApp.GenerateMessage("La ruta es obligatoria", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                If Me.fwiRuta.Enabled Then
                    Me.fwiRuta.Focus()
                Else
                    Me.fwiArticulo.Focus()
                End If
            ElseIf Length(Me.fwiEstructura.Value & String.Empty) = 0 AndAlso Length(Me.fwiArticulo.Value & String.Empty) > 0 Then
                ExpertisApp.GenerateMessage("La estructura es obligatoria", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                If Me.fwiEstructura.Enabled Then
                    Me.fwiEstructura.Focus()
                Else
                    Me.fwiArticulo.Focus()
                End If
            Else
                blnOK = True
            End If
        Else
            blnOK = True
        End If

        If blnOK Then
            ' Reset so the type/counter stage has to pass on its own before True is returned.
            blnOK = False
            If Not IsNumeric(Me.fwiTipo.Value) Then
                ExpertisApp.GenerateMessage("El tipo de la versión (simulación o presupuesto) no es válido.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.fwiTipo.Focus()
            ElseIf CInt(Me.fwiTipo.Value) = enumpceTipoCoste.cTeórico Then
                ' A theoretical cost type needs a counter; other numeric types skip this check.
                If Length(Me.fwiContador.Text + String.Empty) = 0 Then
                    ExpertisApp.GenerateMessage("El contador no existe o no está correctamente configurado", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    If Me.fwiContador.Enabled Then Me.fwiContador.Focus()
                Else
                    blnOK = True
                End If
            Else
                blnOK = True
            End If
        End If
        Return blnOK
    End Function
    ''' <summary>
    ''' Schema of the result the caller reads. Source holds an enumpceFuente value, Tipo holds an
    ''' enumpceTipoCoste value, and the ID columns are strings.
    ''' </summary>
    Private Function CreateReturnDatatable() As DataTable
        Dim dt As New DataTable
        With dt
            .Columns.Add("Source", GetType(Integer))
            .Columns.Add("IDSource", GetType(String))
            .Columns.Add("IDDestino", GetType(String))
            .Columns.Add("IDRuta", GetType(String))
            .Columns.Add("IDEstructura", GetType(String))
            .Columns.Add("Tipo", GetType(Integer))
            .Columns.Add("IDContador", GetType(String))
        End With
        Return dt
    End Function
#End Region

#Region " Eventos Controles "

    ''' <summary>
    ''' Cancel leaves dtPresupuesto untouched.
    ''' </summary>
    Private Sub cmbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmbOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOK.Click
        Dim drDatos As DataRow
        Dim dt As DataTable
        If ValidateOK() Then
            dt = CreateReturnDatatable()
            If Not dt Is Nothing Then
                With dt
                    drDatos = .NewRow
                    ' Article mode stores the article key as IDSource; budget mode stores the
                    ' remembered budget key instead.
                    If Me.fwiOptArticulo.Checked Then
                        drDatos("Source") = enumpceFuente.Articulos
                        drDatos("IDSource") = Me.fwiArticulo.Value & String.Empty
                    Else
                        drDatos("Source") = enumpceFuente.PresupuestoSimulacion
                        ' With no budget picked, IDSource is left DBNull.
                        If Me.mlngIDPresupuesto > 0 Then
                            drDatos("IDSource") = Me.mlngIDPresupuesto
                        End If
                    End If
                    drDatos("IDDestino") = Me.fwiDestino.Text
                    ' An empty route or structure is stored as an empty string rather than DBNull.
                    drDatos("IDRuta") = IIf(Length(Me.fwiRuta.Value & "") > 0, Me.fwiRuta.Value, String.Empty)
                    drDatos("IDEstructura") = IIf(Length(Me.fwiEstructura.Value & String.Empty) > 0, Me.fwiEstructura.Value, String.Empty)
                    drDatos("Tipo") = CInt(Me.fwiTipo.Value)
                    ' IDContador is filled only for the theoretical type with counter text;
                    ' otherwise it stays DBNull.
                    If Me.fwiTipo.Value = enumpceTipoCoste.cTeórico AndAlso Length(Me.fwiContador.Text) > 0 Then
                        drDatos("IDContador") = IIf(Length(Me.fwiContador.Text + String.Empty) > 0, Me.fwiContador.Text, String.Empty)
                    End If
                    .Rows.Add(drDatos)
                End With
            End If
            ' The caller receives a copy; setting DialogResult then ends the modal ShowDialog call
            ' with OK.
            Me.dtPresupuesto = dt.Copy
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Fills the type list from the enum and starts in article mode with the real cost type. If
    ''' checking the option changes its state, fwiOptArticulo_CheckedChanged also runs LimpiarCampos
    ''' and CargarfwiArticulo.
    ''' </summary>
    Private Sub frmNuevo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fwiTipo.DataSource = New EnumData("enumpceTipoCoste")
        Me.fwiOptArticulo.Checked = True
        Me.fwiTipo.Value = CType(enumpceTipoCoste.cReal, Integer)
        EnableControlsRelArticulo()
        EnableControlsRelTipo()
    End Sub

    ''' <summary>
    ''' Both option handlers do the same work, so switching source always clears the form and
    ''' reconfigures the lookup.
    ''' </summary>
    Private Sub fwiOptArticulo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fwiOptArticulo.CheckedChanged
        LimpiarCampos()
        CargarfwiArticulo()
    End Sub

    Private Sub fwiOptPreSim_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fwiOptPreSim.CheckedChanged
        LimpiarCampos()
        CargarfwiArticulo()
    End Sub

    ''' <summary>
    ''' Each new selection first clears route, structure and destination. Otherwise values from the
    ''' previous article would remain when the new one has no principal route or structure.
    ''' </summary>
    Private Sub fwiArticulo_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles fwiArticulo.SelectionChanged
        'en este punto los está vaciando
        fwiRuta.Value = String.Empty
        Me.fwiRuta.Text = String.Empty
        fwiRuta.DataSource = Nothing
        fwiEstructura.Value = String.Empty
        Me.fwiEstructura.Text = String.Empty
        fwiDestino.Text = String.Empty
        fwiEstructura.DataSource = Nothing


        ' The enable state must be refreshed before CargarRutaEstructura, which only loads lookups
        ' that are enabled.
        EnableControlsRelArticulo()
        CargarRutaEstructura(e.Selected)
        ' The destination defaults to the selected entry's text and can still be edited before OK.
        fwiDestino.Text = fwiArticulo.Text
        If Me.fwiOptPreSim.Checked Then
            ' In budget mode the lookup's key is IDPresupuesto, and this key is what cmbOK_Click
            ' later writes as IDSource.
            Me.mlngIDPresupuesto = CLng(Me.fwiArticulo.SelectedRow()("IDPresupuesto"))
        End If
        Me.lblcfwiArticulo.Text = CStr(Me.fwiArticulo.SelectedRow()("DescArticulo") & String.Empty)
    End Sub

    Private Sub fwiTipo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiTipo.ValueChanged
        EnableControlsRelTipo()
    End Sub

    ''' <summary>
    ''' Limits the counter search to counters defined for the PresupuestoCosteEstandar entity.
    ''' </summary>
    Private Sub fwiContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles fwiContador.SetPredefinedFilter
        e.Filter.Add("Entidad", FilterOperator.Equal, "PresupuestoCosteEstandar")
    End Sub

#End Region
End Class
