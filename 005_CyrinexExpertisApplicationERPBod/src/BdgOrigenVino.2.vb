' A user control that shows where a wine came from. SetIDVino takes one or more wine IDs, binds a
' summary grid, works out the tank, then refreshes the selected tab through tspSuperior_Click. On
' load it reads enum data, parameters and saved options, wires grid actions that open related ERP
' forms, fills the analysis combo and finds the parent container. MostrarOrigen fills the detail
' grid chosen by mEstado. It caches each wine's origin result in mlstOrigenesVino, which SetIDVino
' empties on every call. Grid actions read the current row of their grid, and several close an
' already open form before reopening it with new parameters.
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Bodega
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine.Exceptions
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General

Imports ExpertisConsumosTableAdapters


Imports Cyrinex.Expertis.Business.BusinessEnum


Partial Public Class BdgOrigenVino
    Inherits System.Windows.Forms.UserControl

#Region "Declaraciones"

#End Region

#Region "Eventos"

    Private Sub BdgOrigenVino_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' At design time none of the data loading runs. mblnLoading stays True for the whole load
        ' sequence and is set back to False only after the last step.
        If Not DesignMode Then
            mblnLoading = True
            LoadEnums()
            LoadERPData()
            LoadGridActions()
            CargarComboBoxs()
            ' The factor table is created before LoadParent and LoadFont. By then the combo and
            ' the grid actions are already in place.
            General.CreateDatatableFactores()
            LoadParent()
            LoadFont()
            mblnLoading = False
        End If

    End Sub
#End Region

#Region "Carga inicial del UserControl"

    Private Sub LoadEnums()
        ' Stores the enum view registered under "BdgOrigenVino" in mOrigenVino.
        mOrigenVino = Engine.UI.EnumData.EnumView("BdgOrigenVino")
    End Sub

    Private Sub LoadGraf()
    End Sub

    'Carga variable referentes a los datos del ERP
    Private Sub LoadERPData()

        ' The label's design-time text is upper-cased before translation, so the translation is
        ' looked up by the upper-case key.
        Me.lblVinoSinAnalisis.Text = ExpertisApp.Traslate(Me.lblVinoSinAnalisis.Text.ToUpper)

        'Obtenemos las unidades de medida de Litros
        mstrUDMedidaLitros = (New BdgParametro).UnidadesCampoLitros()

        'Creamos las opciones por defecto
        MyOptions = New DataOpcionesTraza

        'Cargamos las opciones por defecto
        MyOptions = General.GetParameters("frmBdgOrigenVinoOpciones", MyOptions)

    End Sub

    ''' <summary>
    ''' Binds the analysis combo to every analysis row and preselects the analysis named by the
    ''' default-analysis parameter. If there are no analysis rows, the combo is left unbound.
    ''' </summary>
    Private Sub CargarComboBoxs()

        'Para rellenar el combo del los análisis
        Dim odtCampos As DataTable = New Business.Bodega.BdgAnalisis().Filter()
        If Not odtCampos Is Nothing AndAlso odtCampos.Rows.Count > 0 Then
            Dim oRows() As DataRow
            Dim oFil As Filter
            Dim oPar As Parametro
            Dim mvarAnalisis As String
            If odtCampos IsNot Nothing AndAlso odtCampos.Rows.Count > 0 Then
                'Obtener el analsis por defecto
                oPar = New Parametro
                mvarAnalisis = oPar.AnalisiPredeterminadoVino
                oFil = New Filter
                oFil.Add("IdAnalisis", FilterOperator.Equal, mvarAnalisis)
                ' Composes the filter into an ADO expression to check whether the parameter's
                ' analysis exists in the loaded table. The row set is used only for that existence
                ' test.
                oRows = odtCampos.Select(oFil.Compose(New AdoFilterComposer))
                'asigna el Data Source del combo de analisis
                Me.cbxAnalisis.DataSource = odtCampos
                If Not oRows Is Nothing AndAlso oRows.Length > 0 Then
                    'Se asigna el valor por defecto
                    Me.cbxAnalisis.Value = mvarAnalisis
                    ' Both Value and Text are set so the combo shows the default code as well as
                    ' selecting it.
                    Me.cbxAnalisis.Text = mvarAnalisis
                Else
                    ' When the parameter points to an analysis that is not defined, the user gets
                    ' a message and the combo keeps no preselection.
                    ExpertisApp.GenerateMessage("El Análisis Predeterminado que está definido en el Parámetro (ANALISIPRE) no está dado de alta en el mantenimiento de Análisis.")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each action pairs a constant name with a handler and an icon. grdEntradas gets five actions,
    ''' and grdFincas, grdCompras and GridOperacionesPlan get one each.
    ''' </summary>
    Private Sub LoadGridActions()
        Me.grdEntradas.Actions.Add(cnABRIR_ENTRADA_UVA, New ActionProcedure(AddressOf Me.AccionAbrirEntrada), ExpertisApp.GetIcon("xConsumos.ico"))
        Me.grdEntradas.Actions.Add(cnABRIR_TRAZABILIDAD_TRATAMIENTOS, New ActionProcedure(AddressOf Me.AccionAbrirTrazabilidadTratamientos), ExpertisApp.GetIcon("cube_molecule_add.ico"))
        Me.grdEntradas.Actions.Add(cnABRIR_ENTRADA_UVA_DEPOSITO, New ActionProcedure(AddressOf Me.AccionAbrirEntradaUvasDeposito), ExpertisApp.GetIcon("xPrepExpediciones.ico"))
        Me.grdEntradas.Actions.Add(cnABRIR_FINCA, New ActionProcedure(AddressOf Me.AccionAbrirEntradaFinca), ExpertisApp.GetIcon("xElementosAmort.ico"))
        Me.grdEntradas.Actions.Add(cnABRIR_CAMPANIA, New ActionProcedure(AddressOf Me.AccionAbrirCampaña), ExpertisApp.GetIcon("auction_hammer.ico"))
        Me.grdFincas.Actions.Add(cnABRIR_FINCA, New ActionProcedure(AddressOf Me.AccionAbrirFinca), ExpertisApp.GetIcon("xElementosAmort.ico"))
        Me.grdCompras.Actions.Add(cnABRIR_ENTRADA_VINO, New ActionProcedure(AddressOf Me.AccionAbrirCompras), ExpertisApp.GetIcon("data_previous.ico"))
        Me.GridOperacionesPlan.Actions.Add(cnABRIR_OPERACION_PLAN, New ActionProcedure(AddressOf Me.AccionAbrirOperacion), ExpertisApp.GetIcon("data_replace.ico"))
    End Sub

    'Permite realizar operaciones si el control no tiene un padre 
    'que lo mueva dinámicamente
    Private Sub LoadParent()
        ' MyParent is the container that SearchParent returns for this control's parent.
        ' MyParent_Resize relies on it.
        Me.MyParent = SearchParent(Me.Parent)
    End Sub

    Private Sub LoadFont()
        ' The tank label is set to 11 point bold Verdana in blue.
        Dim myFont As System.Drawing.Font = New Font("Verdana", CType(11, Single), FontStyle.Bold)
        Me.LblDescDeposito.Font = myFont
        Me.LblDescDeposito.ForeColor = System.Drawing.Color.Blue
    End Sub
#End Region

#Region "Eventos de pintura del origen"

    ''' <summary>
    ''' Keeps the panel group 20 pixels narrower than its own parent; for example, a parent 800 wide
    ''' gives the group a width of 780. DirectCast throws if MyParent is not a UIPanelGroup.
    ''' </summary>
    Private Sub MyParent_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Grp As Janus.Windows.UI.Dock.UIPanelGroup
        Grp = DirectCast(Me.MyParent, Janus.Windows.UI.Dock.UIPanelGroup)
        Grp.Width = Grp.Parent.Width - 20
    End Sub
#End Region

#Region "Acciones Grid "

#Region "Entradas de uvas-Operaciones"
    Private Sub AccionAbrirEntrada()
        ' Length > 0 means a row with an entry ID is current. Without a value, nothing opens.
        If Length(Me.grdEntradas.Value("IDEntrada")) > 0 Then
            ExpertisApp.OpenForm("BDGENTR", New NumberFilterItem("IDEntrada", FilterOperator.Equal, Me.grdEntradas.Value("IdEntrada")))
        End If
    End Sub
    Private Sub AccionAbrirTrazabilidadTratamientos()
        With Me.grdEntradas
            If Length(.Value("IDEntrada")) > 0 Then
                Dim myHash As New Hashtable
                ' The entry ID and its number go to the treatments traceability form as parameters
                ' in a hashtable, not as a filter.
                myHash.Add("IDEntrada", .Value("IDEntrada"))
                myHash.Add("NEntrada", .Value("Entrada"))

                ExpertisApp.OpenForm("TRAZATRATAMIENTOS", Nothing, myHash)
            End If
        End With
    End Sub
    Private Sub AccionAbrirEntradaUvasDeposito()

        ' Uses mIDVino, the first wine passed to SetIDVino, not any value from the grid row.
        If Not mIDVino.Equals(Guid.Empty) Then
            AbrirEntradaUvasDeposito(mIDVino)
        End If

    End Sub

    Private Sub AbrirEntradaUvasDeposito(ByVal pIDVino As Guid)

        If Not pIDVino.Equals(Guid.Empty) Then
            Dim oHash As Hashtable

            oHash = New Hashtable
            oHash.Add("IDVino", pIDVino)
            Dim strName As String = "ENTRADAUVADEP"
            ' An open instance is closed first, so the form is rebuilt with the new IDVino
            ' parameter instead of keeping the old one.
            If ExpertisApp.IsFormOpen(strName) Then ExpertisApp.CloseForm(strName)
            ExpertisApp.OpenForm(strName, , oHash)
        End If
    End Sub
    Private Sub AccionAbrirEntradaFinca()
        If Length(Me.grdEntradas.GetValue("CFinca")) > 0 Then
            ExpertisApp.OpenForm("MntoFinca", New FilterItem("CFinca", FilterOperator.Equal, Me.grdEntradas.GetValue("CFinca")))
        End If
    End Sub
    Private Sub AccionAbrirFinca()
        If Length(Me.grdFincas.GetValue("CFinca")) > 0 Then
            ExpertisApp.OpenForm("MntoFinca", New FilterItem("CFinca", FilterOperator.Equal, Me.grdFincas.GetValue("CFinca")))
        End If
    End Sub
    ''' <summary>
    ''' Finds the farm of the current entry row and opens the works record valid on the entry's
    ''' date. The date must fall between FechaInicio and Fechafin. The farm's campaign works is
    ''' tried first, then its generic IDObra. If neither gives a match, nothing opens.
    ''' </summary>
    Private Sub AccionAbrirCampaña()
        If Length(Me.grdEntradas.GetValue("CFinca")) > 0 Then
            '1º Buscar el código de campaña asociado a la finca
            Dim odtFinca As DataTable
            Dim oFil As Filter
            Dim oResult As DataTable
            ' The same Filter object is used for both lookups and is cleared before the second
            ' one.
            oFil = New Filter
            odtFinca = New Business.Bodega.BdgFinca().Filter(New FilterItem("CFinca", FilterOperator.Equal, Me.grdEntradas.GetValue("CFinca")), , Nothing)
            If Not odtFinca Is Nothing AndAlso odtFinca.Rows.Count > 0 Then
                If Length(odtFinca.Rows(0)("IDObraCampaña")) > 0 Then
                    'Buscar la obra filtrando por unción del código de campaña, fecha que este en el rango de fechas de la obra y no tenga fecha de vencimiento o esta sea superior a la fecha actual
                    oFil.Add("IDObra", FilterOperator.Equal, odtFinca.Rows(0)("IDObraCampaña"))
                    oFil.Add("FechaInicio", FilterOperator.LessThanOrEqual, Me.grdEntradas.GetValue("Fecha"))
                    oFil.Add("Fechafin", FilterOperator.GreaterThanOrEqual, Me.grdEntradas.GetValue("Fecha"))
                    ' Results are sorted by FechaInicio descending, so when several works ranges
                    ' contain the date, the one that started latest is opened.
                    oResult = New Cyrinex.Expertis.Business.Obra.ObraCabecera().Filter(oFil, "FechaInicio Desc")
                    If Not oResult Is Nothing AndAlso oResult.Rows.Count > 0 Then
                        Dim frmName As String = "OBRAFINCA"
                        If ExpertisApp.IsFormOpen(frmName) Then ExpertisApp.CloseForm(frmName)
                        ExpertisApp.OpenForm(frmName, New FilterItem("IDObra", FilterOperator.Equal, oResult.Rows(0)("IDObra")))
                    Else
                        'IdObra generica
                        If Length(odtFinca.Rows(0)("IDObra")) > 0 Then
                            oFil.Clear()
                            oFil.Add("IDObra", FilterOperator.Equal, odtFinca.Rows(0)("IDObra"))
                            oFil.Add("FechaInicio", FilterOperator.LessThanOrEqual, Me.grdEntradas.GetValue("Fecha"))
                            oFil.Add("Fechafin", FilterOperator.GreaterThanOrEqual, Me.grdEntradas.GetValue("Fecha"))
                            oResult = New Cyrinex.Expertis.Business.Obra.ObraCabecera().Filter(oFil, "FechaInicio Desc")
                            If Not oResult Is Nothing AndAlso oResult.Rows.Count > 0 Then
                                Dim frmName As String = "OBRAFINCA"
                                If ExpertisApp.IsFormOpen(frmName) Then ExpertisApp.CloseForm(frmName)
                                ExpertisApp.OpenForm(frmName, New FilterItem("IDObra", FilterOperator.Equal, oResult.Rows(0)("IDObra")))
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub AccionAbrirCompras()
        ' Opens the wine entry form for the purchase row's NEntrada, closing any open copy first.
        If Length(Me.grdCompras.Value("NEntrada")) > 0 Then
            Dim frmName As String = "BDGENTVIN"
            If ExpertisApp.IsFormOpen(frmName) Then ExpertisApp.CloseForm(frmName)
            ExpertisApp.OpenForm(frmName, New NumberFilterItem("NEntrada", FilterOperator.Equal, Me.grdCompras.Value("NEntrada")))
        End If
    End Sub

    ''' <summary>
    ''' Opens the planned-operation form filtered by the NOperacionPlan of the current row, closing
    ''' any open copy first.
    ''' </summary>
    Private Sub AccionAbrirOperacion()
        Dim frmName As String = "BDGOPERCNPL"
        If ExpertisApp.IsFormOpen(frmName) Then ExpertisApp.CloseForm(frmName)
        ExpertisApp.OpenForm(frmName, New StringFilterItem("NOperacionPlan", Me.GridOperacionesPlan.Value("NOperacionPlan")))
    End Sub

#End Region

#End Region

#Region "Propiedades públicas"

    <Category("Expertis-BdgOrigenVino")> _
    Public Property MaximizeControlEnabled() As Boolean
        Get
            Return BtnMaxCtrl.Visible
        End Get
        Set(ByVal value As Boolean)
            BtnMaxCtrl.Visible = value
            ' Turning maximize off also hides FrmSizes. Turning it on does not show FrmSizes
            ' again; tspSuperior_Click decides that.
            If Not value Then FrmSizes.Visible = False
        End Set
    End Property

    <Category("Expertis-BdgOrigenVino")> _
    Public Property VisibleAbrirLote() As Janus.Windows.UI.InheritableBoolean
        Get
            Return VisibleLote
        End Get
        Set(ByVal value As Janus.Windows.UI.InheritableBoolean)
            VisibleLote = value
        End Set
    End Property

    ''' <summary>
    ''' Setting the tank ID only stores it. The label text is rebuilt only when DescDeposito is set,
    ''' so set IDDeposito first.
    ''' </summary>
    Public Property IDDeposito() As String
        Get
            Return mstrIDDeposito
        End Get
        Set(ByVal value As String)
            mstrIDDeposito = value
        End Set
    End Property

    Public Property DescDeposito() As String
        Get
            Return mDescDeposito
        End Get
        Set(ByVal value As String)
            mDescDeposito = value
            ' Builds "DEPÓSITO: " + ID + separator + description. The separator cS is added only
            ' when both parts are non-empty. For example, ID "D1" with an empty description gives
            ' just "DEPÓSITO: D1".
            Me.LblDescDeposito.Text = ExpertisApp.Traslate("DEPÓSITO: ") & mstrIDDeposito & IIf(Length(mstrIDDeposito) > 0 AndAlso Length(mDescDeposito) > 0, cS, String.Empty) & mDescDeposito
        End Set
    End Property

    Public Function GetIDVino() As Guid
        Return mIDVino
    End Function

    ''' <summary>
    ''' With SoloVinosEnExistencias on, the IDs are reduced to wines in stock before being stored in
    ''' mValue. The empty check below still tests the Value that was passed in, not the filtered
    ''' list.
    ''' </summary>
    Public Sub SetIDVino(ByVal Value As Guid(), Optional ByVal strIDDeposito As String = Nothing)
        If MyOptions.SoloVinosEnExistencias Then
            mValue = Engine.UI.ExpertisApp.ExecuteTask(Of Guid(), Guid())(New Task(Of Guid(), Guid())(AddressOf BdgVino.GetVinosEnExistencias), Value)
        Else
            mValue = Value
        End If
        mstrIDDeposito = strIDDeposito
        ' Both caches are emptied, so MostrarOrigen recomputes the origin explosion for the new
        ' wines instead of reusing old results.
        Me.mlstExplosionArbol.Clear()
        Me.mlstOrigenesVino.Clear()
        ' A null or empty array clears every grid and the tree and resets mIDVino and the tank. No
        ' tab is refreshed in that case.
        If Value Is Nothing OrElse Value.Length = 0 Then
            'Todo vacio
            Me.tvwExplosionTraza.Nodes.Clear()
            Me.grdEntradas.DataSource = Nothing
            Me.grdFincas.DataSource = Nothing
            Me.grdVariedades.DataSource = Nothing
            Me.grdAñadas.DataSource = Nothing
            Me.grdVariables.DataSource = Nothing
            Me.grdCompras.DataSource = Nothing
            Me.GrdUltimoAnalisis.DataSource = Nothing
            Me.grdElaboracion.DataSource = Nothing
            Me.grdEstancia.DataSource = Nothing
            Me.grdDetalle.DataSource = Nothing
            Me.grdVinos.DataSource = Nothing
            Me.GridOperacionesPlan.DataSource = Nothing

            Me.mIDVino = Guid.Empty
            Me.mstrIDDeposito = String.Empty
        Else
            Dim myFilter As New Filter
            ' The IDs are ORed inside one group, which is then ANDed into myFilter. With three
            ' wines this gives (IDVino=a OR IDVino=b OR IDVino=c), plus QUdVino > 0 when only
            ' stock is wanted.
            Dim oFil As New Filter(FilterUnionOperator.Or)
            For i As Integer = 0 To Value.Length - 1
                oFil.Add(New GuidFilterItem("IDVino", Value(i)))
            Next
            myFilter.Add(oFil)
            ' The wine list grid is shown only when more than one wine was passed.
            Me.grdVinos.Visible = (Value.Length > 1)
            If MyOptions.SoloVinosEnExistencias Then myFilter.Add(New FilterItem("QUdVino", FilterOperator.GreaterThan, 0))
            Me.grdVinos.DataSource = New DataEngine().Filter("frmBdgOrigenVinoDetalle", myFilter)
            ' Only the first wine becomes mIDVino. All the single-wine views (origins, analyses,
            ' elaboration, stay) follow that wine.
            Me.mIDVino = Value(0)
            'Si no nos han pasado restringimos la trazabilidad por 
            'deposito, averiguamos el depósito del vino que queremos 
            'trazar

            If Length(mstrIDDeposito) = 0 Then
                ' When no tank was passed, the tank is taken from the wine's own record. An empty
                ' IDDeposito leaves the tank empty.
                Dim odt As DataTable = (New Cyrinex.Expertis.Business.Bodega.BdgVino).SelOnPrimaryKey(Me.mIDVino)
                If Not odt Is Nothing AndAlso odt.Rows.Count > 0 Then
                    mstrIDDeposito = odt.Rows(0)("IDDeposito") & String.Empty
                End If
            End If
            ' The tank label is refreshed only for a single wine. With several wines it keeps its
            ' previous text.
            If Value.Length = 1 Then
                If Length(mstrIDDeposito) > 0 Then
                    Dim odt As DataTable = (New Cyrinex.Expertis.Business.Bodega.BdgDeposito).SelOnPrimaryKey(mstrIDDeposito)
                    If odt.Rows.Count > 0 Then
                        Me.DescDeposito = odt.Rows(0)("DescDeposito")
                    Else
                        Me.DescDeposito = String.Empty
                    End If
                Else
                    Me.DescDeposito = String.Empty
                End If
            End If
            ' Calls the tab handler directly with null event arguments, so whichever tab is
            ' showing reloads for the new wine.
            Me.tspSuperior_Click(Me.tspSuperior, Nothing)
        End If

    End Sub


#End Region

#Region "Eventos UI"
    Private Sub tspSuperior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tspSuperior.Click
        Dim Fil As Filter
        ' Each tab sets its own visibility for the tree-maximize and configuration buttons and
        ' decides whether the right panel is collapsed.
        Select Case Me.tspSuperior.SelectedIndex
            Case tpTrazabilidad.Index
                PintarGrafo()
                Me.BtnMaxTree.Visible = False
                Me.BtnConfig.Visible = False
                ' On the traceability and tree tabs, the right panel is collapsed exactly when
                ' BtnMaxTree is checked.
                Me.SplOrigenVino.Panel2Collapsed = Me.BtnMaxTree.Checked
                Me.FrmSizes.Visible = True
            Case tpOperacionesPrev.Index
                Fil = New Filter()
                Fil.Add(New StringFilterItem("IDDeposito", mstrIDDeposito))
                ' Lists planned operations for the current tank with Estado 0. The right panel is
                ' always collapsed on this tab.
                Fil.Add(New NumberFilterItem("Estado", 0))
                Me.GridOperacionesPlan.DataSource = New DataEngine().Filter("frmBdgOrigenOperPlan", Fil)
                Me.BtnMaxTree.Visible = False
                Me.BtnConfig.Visible = False
                Me.SplOrigenVino.Panel2Collapsed = True
                ' FrmSizes is hidden on this tab only when the maximize button is not shown.
                If Not Me.BtnMaxCtrl.Visible Then Me.FrmSizes.Visible = False

            Case tpArbol.Index
                PintarArbolTrazabilidad()
                Me.BtnMaxTree.Visible = True
                Me.BtnConfig.Visible = True
                Me.SplOrigenVino.Panel2Collapsed = Me.BtnMaxTree.Checked
                Me.FrmSizes.Visible = True
            Case Else
                If Not Me.BtnMaxCtrl.Visible Then Me.FrmSizes.Visible = False
                Me.BtnMaxTree.Visible = False
                Me.BtnConfig.Visible = False
                Me.SplOrigenVino.Panel2Collapsed = False
                ' Any other tab shows the right panel and passes the refresh to the view-tab
                ' handler.
                tspVista_SelectedTabChanged(Me.tspVista, Nothing)
        End Select

    End Sub
#End Region

#Region "Lógica de pintura"
    ''' <summary>
    ''' 1- Llena la estructura del origen del vino
    ''' 2- Carga el árbol de explosión de lote
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub MostrarOrigen()
        ' Nothing is loaded while the right panel is collapsed or no wine is set. This keeps the
        ' detail grids from being filled when they cannot be seen.
        If Not Me.SplOrigenVino.Panel2Collapsed Then
            If Not Me.mIDVino.Equals(Guid.Empty) Then
                Select Case Me.mEstado
                    ' Analysis, elaboration and stay read their own views for mIDVino. Elaboration
                    ' is ordered by Fecha and stay by FechaInicioCosteNave.
                    Case Estado.UltimoAnalisis
                        FiltrarUltimoAnalisis()
                    Case Estado.Elaboracion
                        ' Crear el datadynamics con el consumo valor
                        Dim myMngr As New DataEngine
                        Me.grdElaboracion.DataSource = myMngr.Filter(cstrVIEWELABORACION, New FilterItem("IDVino", FilterOperator.Equal, Me.mIDVino), , "Fecha")
                    Case Estado.Estancia
                        Dim myMngr As New DataEngine
                        Me.grdEstancia.DataSource = myMngr.Filter(cstrVIEWESTANCIA, New FilterItem("IDVino", FilterOperator.Equal, Me.mIDVino), , "FechaInicioCosteNave")
                    ' FinalizarArbol loads nothing.
                    Case Estado.FinalizarArbol
                    Case Else

                        ' For every other state, the origin explosion is computed at most once per
                        ' wine and then kept in mlstOrigenesVino. For example, opening Variedad
                        ' and then Añada for the same wine runs OrigenesVino only the first time.
                        Dim oPC As New DataExplosionVino(Me.mIDVino)
                        Dim oRES As DataExplosionVinoResult
                        If Me.mlstOrigenesVino.ContainsKey(Me.mIDVino) Then
                            oRES = CType(Me.mlstOrigenesVino.Item(Me.mIDVino), DataExplosionVinoResult)
                        Else
                            oRES = Engine.UI.ExpertisApp.ExecuteTask(Of DataExplosionVino, DataExplosionVinoResult)(New Task(Of DataExplosionVino, DataExplosionVinoResult)(AddressOf BdgExplosionVino.OrigenesVino), oPC)
                            Me.mlstOrigenesVino.Item(Me.mIDVino) = oRES
                        End If
                        ' mEstado chooses which list of the cached result is turned into a table
                        ' and bound. A null result leaves the grid with its previous data. States
                        ' not listed here get the computation but bind nothing.
                        If Me.mEstado = Estado.Variedad Then
                            If Not oRES Is Nothing Then
                                Me.grdVariedades.DataSource = General.GenericListToDataTable(oRES.Variedades)
                            End If

                        ElseIf Me.mEstado = Estado.Añada Then
                            If Not oRES Is Nothing Then
                                Me.grdAñadas.DataSource = General.GenericListToDataTable(oRES.Añadas)
                            End If
                        ElseIf Me.mEstado = Estado.Finca Then
                            If Not oRES Is Nothing Then
                                Me.grdFincas.DataSource = General.GenericListToDataTable(oRES.Fincas)
                            End If
                        ElseIf Me.mEstado = Estado.Entrada Then
                            If Not oRES Is Nothing Then
                                Me.grdEntradas.DataSource = General.GenericListToDataTable(oRES.EntradasUVA)
                            End If
                        ElseIf Me.mEstado = Estado.Compra Then
                            If Not oRES Is Nothing Then
                                Me.grdCompras.DataSource = General.GenericListToDataTable(oRES.Compras)
                            End If
                        End If
                End Select
            End If
        End If
    End Sub
#End Region

End Class
