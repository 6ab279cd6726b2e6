' Drives a diagram form that paints the deposits of the current diagram record on PaintPanel and
' keeps a set of side panels in step with it. On Load it registers toolbar and grid actions,
' declares three data sources (deposits and wines keyed by IDDiagrama, plus colours) and fills the
' vintage selectors. On the first Navigated it builds the side panels; every navigation or record
' update then runs Refrescar, which configures and repaints PaintPanel and reloads whichever side
' panel is showing. PaintPanel events are routed by operation class to either the planned or the
' real operation control, and the matching side panel is brought forward.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Bodega


Public Class BdgDiagramaDeposito

#Region "Constantes privadas"

  Private Const cnGENERAOPERACIONPREV As String = "Generar Operación Planificada"

  ''' <summary>
  ''' Used both as the detail panel's title and in comparisons against the selected panel's text, so
  ''' the two must stay identical.
  ''' </summary>
  Private Const cnDETALLEVINO As String = "Detalle Vinos"

  Private Const cnCONFIGURADOROPERACIONES As String = "Configurador de Operaciones"
  ''' <summary>
  ''' Compared in Refrescar with the panel created as "Gestión Entradas de UVA"; the match only
  ''' holds because Option Compare Text makes Select Case string comparison case-insensitive.
  ''' </summary>
  Private Const cnDEPOSITOSPENDIENTES As String = "Gestión Entradas de Uva"

  Private Const cnVARIABLES As String = "Variables"

  ''' <summary>
  ''' Caption of the same action added to all three grape-entry grids.
  ''' </summary>
  Private Const CN_DescEntrada As String = "Abrir Entrada"
  ''' <summary>
  ''' Form code that AbrirEntrada closes and reopens.
  ''' </summary>
  Private Const CN_Entrada As String = "BDGENTR"

  ''' <summary>
  ''' Nombre del panel
  ''' </summary>
  ''' <remarks></remarks>
  Private Const cnNAME_SIZE_PANEL As String = "BdgDiagramaDeposito"

#End Region

  ''' <summary>
  ''' Deposits of the current diagram, linked to the form record through IDDiagrama; read by
  ''' AddDeposito, GetInfoDeposito and Refrescar.
  ''' </summary>
  Private mDepositos As NeededData

#Region "Variables privadas para necesidades de datos"

  ''' <summary>
  ''' Each open instance of the form keeps its own wine data.
  ''' </summary>
  Private mVinos As NeededData
  ''' <summary>
  ''' Colour data passed to PaintPanel on every refresh; it is declared with a filter that matches
  ''' no rows, so it starts empty.
  ''' </summary>
  Private mColores As NeededData

#End Region

  Private mMnuCtxVolumen As Volumen

  Private CurrentImage As System.Drawing.Image

#Region "variables privadas para el control de que se ha cargado el panel"

  ''' <summary>
  ''' Booleano para saber si el panel de información del deposito se ha cargado
  ''' </summary>
  ''' <remarks></remarks>
  Protected mblnPanelAditionalLoad As Boolean

  ''' <summary>
  ''' Forzamos que no se cargue el refrescar desde el navigate
  ''' </summary>
  ''' <remarks></remarks>
  Protected mblnRefrescoForzado As Boolean

#End Region

  Private Enum OrigenDragDrop
    OperacionDeposito = 0
    EntradaDepositoPendiente = 1
  End Enum

  ''' <summary>
  ''' Marks txtIDDiagrama as not editable on this form, so the diagram key cannot be typed over.
  ''' </summary>
  Public Sub New()
    MyBase.New()

    'El Diseñador de Windows Forms requiere esta llamada.
    InitializeComponent()

    'Los campos no gestionados no son editables en este formulario
    Me.NoEditableControls.Add(Me.txtIDDiagrama)


  End Sub

  ''' <summary>
  ''' Loads every vintage once and shares the same table as DataSource for the three vintage
  ''' selectors, then preselects the latest vintage returned by the business task. Setting each
  ''' Value raises that selector's ValueChanged, which reloads its grid.
  ''' </summary>
  Private Sub LoadDefaultValues()
    Dim fwiDepData As DataTable = New Business.Bodega.BdgVendimia().Filter()
    ' UltimaVendimia is run through ExecuteTask with no argument; its Integer result is turned
    ' into a String so it can be assigned to the selectors.
    Dim fwiDepValue As String = CStr(ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf Business.Bodega.BdgVendimia.UltimaVendimia, Nothing))
      Me.fwiVendimia.DataSource = fwiDepData
      Me.fwiVendimiaDeposito.DataSource = fwiDepData
      Me.fwiVendimia.Value = fwiDepValue
      Me.fwiVendimiaDeposito.Value = fwiDepValue
      Me.fwiVendimiaAnalitica.DataSource = fwiDepData
      Me.fwiVendimiaAnalitica.Value = fwiDepValue


  End Sub

#Region "Cargar la barra de herramientas"

  ''' <summary>
  ''' Toolbar entries: add a deposit control to the diagram, and set or clear the diagram's
  ''' background image.
  ''' </summary>
  Private Sub LoadToolbarActions()

    Me.FormActions.Add("Añadir Depósito", New ActionProcedure(AddressOf AddDeposito), ExpertisApp.GetIcon("data_add.ico", Nothing))
    Me.AddSeparator()
    Me.FormActions.Add("Asignar imagen de fondo", New ActionProcedure(AddressOf SetImagen))
    Me.FormActions.Add("Eliminar imagen", New ActionProcedure(AddressOf DelImagen))

  End Sub

  ''' <summary>
  ''' Each grid gets an "open entry" action that reads IDEntrada from that grid's current row.
  ''' </summary>
  Private Sub LoadGridActions()

    Me.grdVendimiaAnalitica.Actions.Add(CN_DescEntrada, New ActionProcedure(AddressOf AccionAbrirEntradaAnalitica))
    Me.grdVendimiaDepositos.Actions.Add(CN_DescEntrada, New ActionProcedure(AddressOf AccionAbrirEntradaDepositos))
    Me.grdVendimiaTara.Actions.Add(CN_DescEntrada, New ActionProcedure(AddressOf AccionAbrirEntradaTara))

  End Sub

#End Region

#Region "carga de necesidades de datos"
  ''' <summary>
  ''' Must run before any refresh, because Refrescar, AddDeposito and GetInfoDeposito read the Data
  ''' of these providers.
  ''' </summary>
  Private Sub LoadNeededData()

    mDepositos = New ProviderNeededData
    mDepositos.EntityName = GetType(BdgDiagramaDeposito).Name
    mDepositos.Name = mDepositos.EntityName()
    mDepositos.ViewName = "frmBdgDiagramaDeposito"
    mDepositos.RelationMode = RelationMode.ChildMode
    mDepositos.PrimaryDataFields = New String() {"IDDiagrama"}
    ' Primary and secondary fields are the same array, so the child rows are matched on IDDiagrama
    ' on both sides.
    mDepositos.SecondaryDataFields = mDepositos.PrimaryDataFields
    Me.AddDataItem(mDepositos)

    mVinos = New ProviderNeededData
    mVinos.EntityName = GetType(BdgDepositoVino).Name
    mVinos.Name = mVinos.EntityName()
    mVinos.ViewName = "frmBdgDiagramaDepositoVino"
    mVinos.RelationMode = RelationMode.ChildMode
    mVinos.PrimaryDataFields = New String() {"IDDiagrama"}
    mVinos.SecondaryDataFields = mVinos.PrimaryDataFields
    Me.AddDataItem(mVinos)

    ' A filter holding only NoRowsFilterItem makes the colour provider load empty.
    Dim fNoRows As Filter = New Filter()
    fNoRows.Add(New NoRowsFilterItem())
    mColores = New ProviderNeededData
    mColores.Name = "Colores"
    mColores.ViewName = "frmBdgDiagramaArticuloColor"
    mColores.EntityName = GetType(Articulo).Name
    mColores.Filter = fNoRows
    Me.AddDataItem(mColores)

  End Sub


#End Region

#Region "Cargar paneles laterales"

  ''' <summary>
  ''' Restores the width saved in Closing; a stored value of zero or less leaves the designer width
  ''' untouched.
  ''' </summary>
  Protected Overridable Sub LoadAditionalPanelWidth()

    Dim intWidth As Integer = General.GetSizePanel(cnNAME_SIZE_PANEL)
    If intWidth > 0 Then Me.AdditionalPanel.Width = intWidth

  End Sub

  ''' <summary>
  ''' Builds the four side panels only once per form instance, guarded by mblnPanelAditionalLoad,
  ''' because Navigated calls it on every record change.
  ''' </summary>
  Private Sub LoadAdicionalPanel()

    If Not Me.mblnPanelAditionalLoad Then
      Me.AdditionalPanel.AutoHide = True
      LoadAditionalPanelWidth()
      'hay que cambiar el ancho del panel
      AddHandler Me.AdditionalPanel.SelectedPanelChanged, AddressOf AdditionalPanel_SelectedPanelChanged

      ' This title and "Configurador de Operaciones Reales" below are passed to
      ' SeleccionarPanelInfoExtra by the GoToRecord and ProponerNuevaOperacion handlers, so they
      ' must match exactly.
      Dim PanelModif As New Janus.Windows.UI.Dock.UIPanel("Configurador de Operaciones Planificadas")
      PanelModif.Image = Me.ImageList1.Images(1)
      ' The operation controls use this form as their DataManager.
      Me.BdgCtrlOperacionGraficoPlan.DataManager = Me

      Me.AdditionalPanel.Panels.Add(PanelModif)
      PanelModif.InnerContainer.Controls.Add(Me.pnlctrlOperacionesPlan)
      Me.pnlctrlOperacionesPlan.Dock = DockStyle.Fill
      Me.pnlctrlOperacionesPlan.Visible = True

      PanelModif = New Janus.Windows.UI.Dock.UIPanel("Configurador de Operaciones Reales")
      PanelModif.Image = Me.ImageList1.Images(2)
      Me.BdgCtrlOperacionGraficoReal.DataManager = Me

      Me.AdditionalPanel.Panels.Add(PanelModif)
      PanelModif.InnerContainer.Controls.Add(Me.pnlctrlOperacionesReal)
      Me.pnlctrlOperacionesReal.Dock = DockStyle.Fill
      Me.pnlctrlOperacionesReal.Visible = True

      PanelModif = New Janus.Windows.UI.Dock.UIPanel(cnDETALLEVINO)
      PanelModif.Image = Me.ImageList1.Images(3)
      Me.AdditionalPanel.Panels.Add(PanelModif)
      ' The wine-detail panel is made the selected panel, so Refrescar first takes the
      ' cnDETALLEVINO branch.
      Me.AdditionalPanel.SelectedPanel = PanelModif
      PanelModif.InnerContainer.Controls.Add(Me.pnlCtlOrigenVino)
      Me.pnlCtlOrigenVino.Dock = DockStyle.Fill
      Me.pnlCtlOrigenVino.Visible = True


      PanelModif = New Janus.Windows.UI.Dock.UIPanel("Gestión Entradas de UVA")
      PanelModif.Image = Me.ImageList1.Images(4)
      Me.AdditionalPanel.Panels.Add(PanelModif)
      PanelModif.InnerContainer.Controls.Add(Me.pnlCtlGestionVendimias)

      Me.pnlCtlGestionVendimias.Dock = DockStyle.Fill
      Me.pnlCtlGestionVendimias.Visible = True
      ' Gives the analytics grid a share of the form height, for example (600 - 5) / 2.5 = 238
      ' pixels.
      Me.pnlVendimiasAnalitica.Height = CInt((Me.Height - Me.Splitter2.Height) / 2.5)

      Me.mblnPanelAditionalLoad = True
    End If

  End Sub

#Region "DragDrop"

  ''' <summary>
  ''' Starts a drag only with the left button and only when the current row has an IDEntrada.
  ''' </summary>
  Private Sub grdVendimiaDepositos_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdVendimiaDepositos.MouseDown
    If e.Button = Windows.Forms.MouseButtons.Left Then

      'Fuente de la entrada desde la que se hace drag&drop
      If Length(Me.grdVendimiaDepositos.GetValue("IDEntrada")) > 0 Then
        Dim iDragDrop = New DataOrigenDragDrop
        iDragDrop.Origen = Cyrinex.Lornezo.Application.ERP.Bodega.OrigenDragDrop.EntradaDepositoPendiente
        iDragDrop.ID = CStr(Me.grdVendimiaDepositos.GetValue("IDEntrada"))

        'Buscamos la entrada seleccionada
        Dim fltEntrada As New Filter()
        fltEntrada.Add("IDEntrada", iDragDrop.ID)
        ' Looks the entry up again in the grid's DataTable to fetch its NEntrada. EjecutarProceso
        ' is true only when a row is found, and NOrigen is left unset otherwise.
        Dim arrEntrada() As DataRow = CType(grdVendimiaDepositos.DataSource, DataTable).Select(fltEntrada.Compose(New AdoFilterComposer))
        iDragDrop.EjecutarProceso = (Not arrEntrada Is Nothing AndAlso arrEntrada.Count > 0)
        If iDragDrop.EjecutarProceso Then
          iDragDrop.NOrigen = CStr(arrEntrada(0).Item("NEntrada"))
        End If

        'Hacemos el DragDrop
        Me.DoDragDrop(iDragDrop, DragDropEffects.All)
      End If

    End If

  End Sub

#End Region

#End Region

#Region "Acciones"

  ''' <summary>
  ''' Passes both data tables to General.AddDepositoDiagrama; only a non-Nothing result gets its
  ''' control added to the painted panel.
  ''' </summary>
  Private Sub AddDeposito()
    Dim Deposito As GeneralDepositos.DepositoBase = General.AddDepositoDiagrama(CStr(Me.CurrentRow("IDDiagrama")), mDepositos.Data, mVinos.Data)
    If Not Deposito Is Nothing Then Me.PaintPanel.AddCtrlDeposito(Deposito.ControlDeposito())
  End Sub

  ''' <summary>
  ''' Returns Nothing when the wine data is not loaded yet, otherwise the possibly empty rows for
  ''' that deposit. Rows with a null IDDeposito are skipped, and the object comparison follows
  ''' Option Compare Text, so case is ignored.
  ''' </summary>
  Protected Overridable Function GetVinos(ByVal IDDeposito As String) As DataRow()
    Dim Vinos() As DataRow = Nothing
    If Not mVinos Is Nothing AndAlso Not mVinos.Data Is Nothing Then
      Vinos = (From Vino In mVinos.Data.AsEnumerable() _
               Where Not Vino.IsNull("IDDeposito") AndAlso Vino("IDDeposito") = IDDeposito _
               Select Vino).ToArray()
    End If
    Return Vinos
  End Function

  ''' <summary>
  ''' Stores only the chosen file path in the record's Imagen column, then repaints. Cancelling the
  ''' dialog or having no current row changes nothing.
  ''' </summary>
  Private Sub SetImagen()
    Dim dlgImagen As New OpenFileDialog
    dlgImagen.RestoreDirectory = True
    If dlgImagen.ShowDialog() = Windows.Forms.DialogResult.OK Then
      If Not Me.CurrentRow Is Nothing Then
        Me.CurrentRow("Imagen") = dlgImagen.FileName
        ' Concatenating with String.Empty turns a DBNull column into an empty string before CStr.
        Me.PaintPanel.PathImage = CStr(Me.CurrentRow("Imagen") & String.Empty)
        Me.PaintPanel.Refresh()
      End If
    End If
  End Sub

  Private Sub DelImagen()
    If Not Me.CurrentRow Is Nothing Then
      ' Clearing Imagen to DBNull leaves PathImage as an empty string through the concatenation
      ' below.
      Me.CurrentRow("Imagen") = DBNull.Value
      Me.PaintPanel.PathImage = CStr(Me.CurrentRow("Imagen") & String.Empty)
      Me.PaintPanel.Refresh()
    End If
  End Sub

  Private Sub AccionAbrirEntradaTara()
    AbrirEntrada(CStr(Me.grdVendimiaTara.GetValue("IDEntrada")))
  End Sub

  Private Sub AccionAbrirEntradaDepositos()
    AbrirEntrada(CStr(Me.grdVendimiaDepositos.GetValue("IDEntrada")))
  End Sub

  Private Sub AccionAbrirEntradaAnalitica()
    AbrirEntrada(CStr(Me.grdVendimiaAnalitica.GetValue("IDEntrada")))
  End Sub

  ''' <summary>
  ''' Closing an already open entry form first makes the form reopen filtered to the requested
  ''' IDEntrada alone.
  ''' </summary>
  Private Sub AbrirEntrada(ByVal strIDEntrada As String)
    If ExpertisApp.IsFormOpen(CN_Entrada) Then ExpertisApp.CloseForm(CN_Entrada)
    ExpertisApp.OpenForm(CN_Entrada, New StringFilterItem("IDEntrada", strIDEntrada), Nothing, Nothing)
  End Sub

  ''' <summary>
  ''' Deposit controls are looked up by their Name, so each control's Name has to be its IDDeposito.
  ''' </summary>
  Private Function GetInfoDeposito(ByVal oDep As Control) As DataRow
    Return GetInfoDeposito(oDep.Name)
  End Function

  ''' <summary>
  ''' Returns the first deposit row matching the ID, or Nothing when there is none.
  ''' </summary>
  Private Function GetInfoDeposito(ByVal strIDDeposito As String) As DataRow
    Dim drDeposito As DataRow = Nothing
    Dim adrDeposito() As DataRow = mDepositos.Data.Select(AdoFilterComposer.ComposeStringFilter("IDDeposito", FilterOperator.Equal, strIDDeposito))
    If adrDeposito.Length > 0 Then
      drDeposito = adrDeposito(0)
    End If
    Return drDeposito
  End Function

#End Region

#Region "Recargar grids de entradas"

  ''' <summary>
  ''' Entries of the selected vintage that still have a tare pending.
  ''' </summary>
  Private Sub ReloadGrdVendimiaTaras()
    Dim fltTara As New Filter
    fltTara.Add(New StringFilterItem("Vendimia", Me.fwiVendimia.Value))
    fltTara.Add(New BooleanFilterItem("TaraPendiente", True))
    Me.grdVendimiaTara.DataSource = New DataEngine().Filter(Me.grdVendimiaTara.ViewName, fltTara, Nothing, Nothing, False, False)
  End Sub

  ''' <summary>
  ''' Entries of the selected vintage that are still pending deposit assignment; also reloaded by
  ''' PaintPanel_RefrescarFormulario.
  ''' </summary>
  Private Sub ReloadGridVendimiasDeposito()
    Dim fltDeposito As New Filter
    fltDeposito.Add(New BooleanFilterItem("DepositosPendiente", True))
    fltDeposito.Add(New StringFilterItem("Vendimia", Me.fwiVendimiaDeposito.Value))
    Me.grdVendimiaDepositos.DataSource = New DataEngine().Filter(Me.grdVendimiaDepositos.ViewName, fltDeposito, Nothing, Nothing, False, False)
  End Sub

  ''' <summary>
  ''' Entries of the selected vintage with analysis pending.
  ''' </summary>
  Private Sub ReloadGrdVendimiasAnalitica()
    Dim fltAnalitica As New Filter
    fltAnalitica.Add(New StringFilterItem("Vendimia", Me.fwiVendimiaAnalitica.Value))
    fltAnalitica.Add(New StringFilterItem("AnalisisPendiente", True))
    Me.grdVendimiaAnalitica.DataSource = New DataEngine().Filter(Me.grdVendimiaAnalitica.ViewName, fltAnalitica, Nothing, Nothing, False, False)
  End Sub

#End Region

#Region "Manejar filtros"

  ''' <summary>
  ''' With criteria present, adds the current IDDiagrama and queries the filter view, then hands the
  ''' result to PintarDepositos. With no criteria it passes Nothing, the same call other handlers
  ''' use for a plain repaint.
  ''' </summary>
  Private Sub FiltrarDiagrama()
    Dim Filter As Filter = FilterCriteriaDiagrama1.GetFilterCriteria
    If Filter.Count > 0 Then
      'No puedo hacer aquí la consulta, porque en el filtro puede haber condiciones no restrictivas
      Filter.Add(New StringFilterItem("IDDiagrama", CurrentRow("IDDiagrama")))
      Dim dtTmp As DataTable = New DataEngine().Filter("frmBdgDiagramaDepositoFilterCriteria", Filter, Nothing, Nothing, False, False)
      Me.PaintPanel.PintarDepositos(dtTmp)
    Else
      Me.PaintPanel.PintarDepositos(Nothing)
    End If
  End Sub

#End Region

  ''' <summary>
  ''' Order matters: actions first, then the data providers, then the default values, because
  ''' setting the vintage selectors already triggers grid reloads.
  ''' </summary>
  Private Sub BdgDiagramaDeposito_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    If Not Me.DesignMode Then
      'Preparar las acciones
      Me.LoadToolbarActions()

      Me.LoadGridActions()

      'Cargar la necesidad de datos
      Me.LoadNeededData()

      'Cargar los valores por defecto
      Me.LoadDefaultValues()

      Me.BdgOrigenVino1.tpUltAnalisis.Selected = True


      ' Fills the filter criteria combos: deposit type from an enum, active from the generic
      ' boolean list.
      FilterCriteriaDiagrama1.cbxTipoDep.DataSource = New EnumData(GetType(TipoDeposito))
      FilterCriteriaDiagrama1.cbxActivo.DataSource = New EnumData("enumBoolean")


      Me.cmbVariable.DataSource = New EnumData(GetType(enumBdgVisualizacionDiagrama))
      ' Starts the view in Nominal mode; this raises cmbVariable_ValueChanged, which sets
      ' PaintPanel.Variable.
      Me.cmbVariable.Value = enumBdgVisualizacionDiagrama.Nominal

      'Para que el origen de vinos aparezca maximizado
      Me.BdgOrigenVino1.MaximizeControlEnabled = True

    End If

  End Sub

  Private Sub BdgDiagramaDeposito_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    ' Saves the side-panel width that LoadAditionalPanelWidth reads back next time.
    General.SaveSizePanel(Me.AdditionalPanel.Width, cnNAME_SIZE_PANEL)
  End Sub

  Private Sub BdgDiagramaDeposito_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
    'Cargamos los paneles laterales
    Me.LoadAdicionalPanel()
    ' Skipped while mblnRefrescoForzado is set, so navigations raised inside a forced refresh,
    ' such as GoFirst, don't run Refrescar again.
    If Not mblnRefrescoForzado Then Me.Refrescar()

  End Sub

  ''' <summary>
  ''' Configures PaintPanel for the current diagram, links both operation controls to it, repaints
  ''' the deposits and then refreshes only the visible side panel. It resets mblnRefrescoForzado at
  ''' the end.
  ''' </summary>
  Protected Sub Refrescar()
    Dim IDConfiguracion As Guid
    ' With no design chosen, IDConfiguracion stays Guid.Empty.
    If Length(Me.cmbDiseño.Value) > 0 Then IDConfiguracion = CType(Me.cmbDiseño.Value, Guid)

    If Not Me.CurrentRow Is Nothing Then
      PaintPanel.SettingAparienciaControl(CStr(Me.CurrentRow("IDDiagrama") & String.Empty),
                                          IDConfiguracion,
                                          CType(Me.cmbVariable.Value, enumBdgVisualizacionDiagrama),
                                          mDepositos.Data, mVinos.Data, mColores.Data,
                                          Me.ChkDetalleVar.Checked,
                                          CStr(Nz(Me.CurrentRow("Imagen"), Nothing)))
    Else
      ' With no current record it moves to the first one, which raises Navigated.
      Me.GoFirst.InvokeOnClick()
    End If

    'Laamamos al vínculo entre el botón de la barra y el control al menos una vez
    Me.PaintPanel.SettingVinculoControlOperaciones(Me.BdgCtrlOperacionGraficoPlan.IDTipoOperacion, Me.BdgCtrlOperacionGraficoPlan.FechaOperacion, _
      Me.BdgCtrlOperacionGraficoPlan.GridOrigen, Me.BdgCtrlOperacionGraficoPlan.GridDestino)
    Me.PaintPanel.SettingVinculoControlOperaciones(Me.BdgCtrlOperacionGraficoReal.IDTipoOperacion, Me.BdgCtrlOperacionGraficoReal.FechaOperacion, _
     Me.BdgCtrlOperacionGraficoReal.GridOrigen, Me.BdgCtrlOperacionGraficoReal.GridDestino)

    'Pintamos los depósitos
    If FilterCriteriaDiagrama1.Visible Then
      FiltrarDiagrama()
    Else
      Me.PaintPanel.PintarDepositos(Nothing)
    End If


    Dim strSelectedPanel As String = Me.AdditionalPanel.SelectedPanel.Text
    Select Case strSelectedPanel
      ' The grape-entry panel reloads all three grids. The wine-detail panel resets to the
      ' last-analysis tab and clears the selected wine. Other panels are left as they are.
      Case cnDEPOSITOSPENDIENTES
        Me.ReloadGrdVendimiaTaras()
        Me.ReloadGridVendimiasDeposito()
        Me.ReloadGrdVendimiasAnalitica()
      Case cnDETALLEVINO
        Me.BdgOrigenVino1.tpUltAnalisis.Selected = True
        Me.BdgOrigenVino1.SetIDVino(Nothing, Nothing)
    End Select

    Me.mblnRefrescoForzado = False
  End Sub

  ''' <summary>
  ''' Sets the flag before Refrescar so that navigations raised during the refresh don't trigger a
  ''' second one.
  ''' </summary>
  Protected Sub BdgDiagramaDeposito_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated
    Me.mblnRefrescoForzado = True
    Me.Refrescar()
  End Sub

  ''' <summary>
  ''' Sends the operation number to the planned or real control according to its class, then forces
  ''' the matching side panel into view.
  ''' </summary>
  Private Sub PaintPanel_GoToRecord(ByVal ClaseOperacion As Cyrinex.Expertis.Business.BusinessEnum.BdgClaseOperacion, ByVal NOperacion As String) Handles PaintPanel.GoToRecord
    If Not Me.DesignMode Then
      Select Case ClaseOperacion
        Case Cyrinex.Expertis.Business.BusinessEnum.BdgClaseOperacion.Planificacion
          Me.BdgCtrlOperacionGraficoPlan.GoToRecord(NOperacion)
          Me.PaintPanel_SeleccionarPanelInfoExtra("Configurador de Operaciones Planificadas", True)
        Case Cyrinex.Expertis.Business.BusinessEnum.BdgClaseOperacion.REAL
          Me.BdgCtrlOperacionGraficoReal.GoToRecord(NOperacion)
          Me.PaintPanel_SeleccionarPanelInfoExtra("Configurador de Operaciones Reales", True)
      End Select
    End If

  End Sub

  ''' <summary>
  ''' Loads the proposal produced on the diagram into the control for its class, then shows that
  ''' control's panel.
  ''' </summary>
  Private Sub PaintPanel_ProponerNuevaOperacion(ByVal ClaseOperacion As Cyrinex.Expertis.Business.BusinessEnum.BdgClaseOperacion, ByVal lstPropuesta As Cyrinex.Expertis.Business.Bodega.DataPrcPropuestaOperacionResult) Handles PaintPanel.ProponerNuevaOperacion
    If Not Me.DesignMode Then
      Select Case ClaseOperacion
        Case Cyrinex.Expertis.Business.BusinessEnum.BdgClaseOperacion.Planificacion
          Me.BdgCtrlOperacionGraficoPlan.GetDatosPropuestaOperacion(lstPropuesta)
          Me.PaintPanel_SeleccionarPanelInfoExtra("Configurador de Operaciones Planificadas", True)
        Case Cyrinex.Expertis.Business.BusinessEnum.BdgClaseOperacion.REAL
          Me.BdgCtrlOperacionGraficoReal.GetDatosPropuestaOperacion(lstPropuesta)
          Me.PaintPanel_SeleccionarPanelInfoExtra("Configurador de Operaciones Reales", True)
      End Select
    End If

  End Sub

  ''' <summary>
  ''' Starts a new operation in the control for the given class. Only the planned control has its
  ''' multiple-selection checkbox hidden first.
  ''' </summary>
  Private Sub PaintPanel_SetDatosOperacion(ByVal ClaseOperacion As Cyrinex.Expertis.Business.BusinessEnum.BdgClaseOperacion, ByVal IDTipoOperacion As String, ByVal FechaOperacion As Date, ByVal CrearNuevaOperacion As Boolean) Handles PaintPanel.SetDatosOperacion
    Select Case ClaseOperacion
      Case Cyrinex.Expertis.Business.BusinessEnum.BdgClaseOperacion.Planificacion
        Me.BdgCtrlOperacionGraficoPlan.ChkMultipleVisible = False
        Me.BdgCtrlOperacionGraficoPlan.AddNew(ClaseOperacion, IDTipoOperacion, FechaOperacion, CrearNuevaOperacion)
      Case Cyrinex.Expertis.Business.BusinessEnum.BdgClaseOperacion.REAL
        Me.BdgCtrlOperacionGraficoReal.AddNew(ClaseOperacion, IDTipoOperacion, FechaOperacion, CrearNuevaOperacion)
    End Select
  End Sub

  ''' <summary>
  ''' Called by PaintPanel when it needs the current operation type, date and grids from one of the
  ''' controls.
  ''' </summary>
  Private Sub PaintPanel_GetDatosOperacion(ByVal ClaseOperacion As Cyrinex.Expertis.Business.BusinessEnum.BdgClaseOperacion) Handles PaintPanel.GetDatosOperacion
    'Laamamos al vínculo entre el botón de la barra y el control al menos una vez
    Select Case ClaseOperacion
      Case Cyrinex.Expertis.Business.BusinessEnum.BdgClaseOperacion.Planificacion
        Me.PaintPanel.SettingVinculoControlOperaciones(Me.BdgCtrlOperacionGraficoPlan.IDTipoOperacion, Me.BdgCtrlOperacionGraficoPlan.FechaOperacion, _
          Me.BdgCtrlOperacionGraficoPlan.GridOrigen, Me.BdgCtrlOperacionGraficoPlan.GridDestino)
      Case Cyrinex.Expertis.Business.BusinessEnum.BdgClaseOperacion.REAL
        Me.PaintPanel.SettingVinculoControlOperaciones(Me.BdgCtrlOperacionGraficoReal.IDTipoOperacion, Me.BdgCtrlOperacionGraficoReal.FechaOperacion, _
        Me.BdgCtrlOperacionGraficoReal.GridOrigen, Me.BdgCtrlOperacionGraficoReal.GridDestino)
    End Select
  End Sub

  Private Sub PaintPanel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PaintPanel.MouseDown
    ' Taking focus on mouse down lets the panel receive keyboard input.
    Me.PaintPanel.Focus()
  End Sub

  Private Sub PaintPanel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PaintPanel.Click
    Me.AdditionalPanel.AutoHide = True
  End Sub

  ''' <summary>
  ''' Requeries the form data and also reloads the pending-deposits grid, which Requery doesn't
  ''' cover.
  ''' </summary>
  Private Sub PaintPanel_RefrescarFormulario() Handles PaintPanel.RefrescarFormulario
    Me.Requery.InvokeOnClick()
    Me.ReloadGridVendimiasDeposito()
  End Sub

  ''' <summary>
  ''' Also used internally by the GoToRecord and proposal handlers, which pass Forzar = True.
  ''' </summary>
  Private Sub PaintPanel_SeleccionarPanelInfoExtra(ByVal panel As String, ByVal Forzar As Boolean) Handles PaintPanel.SeleccionarPanelInfoExtra
    GeneralPanelAdicional.SeleccionarPanel(Me.AdditionalPanel, panel, Forzar)
  End Sub

  ''' <summary>
  ''' Acts only when the wine-detail panel is selected. An empty IDDeposito updates the description
  ''' but keeps the previous wines.
  ''' </summary>
  Private Sub PaintPanel_MostarDatosAnalisis(ByVal IDDeposito As String, ByVal DescDeposito As String, ByVal Vinos() As System.Guid) Handles PaintPanel.MostarDatosAnalisis
    If Me.AdditionalPanel.SelectedPanel.Text = cnDETALLEVINO Then
      Me.BdgOrigenVino1.DescDeposito = DescDeposito
      If Length(IDDeposito) > 0 Then Me.BdgOrigenVino1.SetIDVino(Vinos, IDDeposito)
    End If
  End Sub

  Private Sub PaintPanel_OcultarPanelInfoExtra() Handles PaintPanel.OcultarPanelInfoExtra
    Me.AdditionalPanel.AutoHide = True
  End Sub

  ''' <summary>
  ''' On its single run, while the side panel is hidden, it restores the saved width, or half the
  ''' form width when none is stored; for example a 1001-pixel form gives CInt(500.5) = 500 by
  ''' banker's rounding.
  ''' </summary>
  Protected Sub AdditionalPanel_SelectedPanelChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Dock.PanelActionEventArgs)

    'si se esta ocultado no cargamos el tamaño
    RemoveHandler Me.AdditionalPanel.SelectedPanelChanged, AddressOf Me.AdditionalPanel_SelectedPanelChanged
    If Not Me.AdditionalPanel.Visible Then

      Dim intWidth As Integer = General.GetSizePanel(cnNAME_SIZE_PANEL)

      If intWidth > 0 Then
        Me.AdditionalPanel.Width = intWidth
      Else
        Me.AdditionalPanel.Width = CInt(Me.Width / 2)
      End If

    End If
  End Sub

#Region "Eventos para los combos"

  ''' <summary>
  ''' Each vintage selector reloads only its own grid.
  ''' </summary>
  Private Sub fwiVendimia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiVendimia.ValueChanged
    Me.ReloadGrdVendimiaTaras()
  End Sub

  Private Sub fwiVendimiaDepositos_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiVendimiaDeposito.ValueChanged
    Me.ReloadGridVendimiasDeposito()
  End Sub

  Private Sub fwiVendimiaAnalitica_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiVendimiaAnalitica.ValueChanged
    Me.ReloadGrdVendimiasAnalitica()
  End Sub


#End Region

  ''' <summary>
  ''' Changing the displayed variable repaints the deposits without any filter result.
  ''' </summary>
  Private Sub cmbVariable_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVariable.ValueChanged
    PaintPanel.Focus()
    PaintPanel.Variable = CType(cmbVariable.Value, enumBdgVisualizacionDiagrama)
    PaintPanel.PintarDepositos(Nothing)
  End Sub

  ''' <summary>
  ''' Copies the default design into cmbDiseño, which is the value Refrescar reads.
  ''' </summary>
  Private Sub cmbDiseñoPredeterminadoChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDiseñoPredeterminado.TextChanged
    PaintPanel.Focus()
    cmbDiseño.Value = cmbDiseñoPredeterminado.Value
  End Sub

  ''' <summary>
  ''' An empty selection sets Guid.Empty as the design before repainting.
  ''' </summary>
  Private Sub cmbDiseñoChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDiseño.TextChanged
    PaintPanel.Focus()
    If Length(cmbDiseño.Value) > 0 Then
      PaintPanel.Diseño = CType(Me.cmbDiseño.Value, Guid)
    Else
      PaintPanel.Diseño = Guid.Empty
    End If
    PaintPanel.PintarDepositos(Nothing)
  End Sub

  ''' <summary>
  ''' Toggles the criteria panel and shows the execute and clear commands only while it is visible.
  ''' Refrescar checks the same visibility.
  ''' </summary>
  Private Sub ShowFilterCriteria1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ShowFilterCriteria.Click
    Me.FilterCriteriaDiagrama1.Visible = Not Me.FilterCriteriaDiagrama1.Visible
    Me.ExecuteFilter.Visible = If(Me.FilterCriteriaDiagrama1.Visible, Janus.Windows.UI.InheritableBoolean.True, Janus.Windows.UI.InheritableBoolean.False)
    Me.ClearFilter.Visible = If(Me.FilterCriteriaDiagrama1.Visible, Janus.Windows.UI.InheritableBoolean.True, Janus.Windows.UI.InheritableBoolean.False)
  End Sub

  Private Sub ExecuteFilter1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ExecuteFilter.Click
    FiltrarDiagrama()
  End Sub

  Private Sub ClearFilter1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ClearFilter.Click
    ' Only clears the criteria; the diagram stays as painted until the filter is executed again or
    ' a refresh runs.
    FilterCriteriaDiagrama1.ClearFilterCriteria()
  End Sub

  ''' <summary>
  ''' After the real operation control reports a change, the form data is requeried and the deposits
  ''' are repainted.
  ''' </summary>
  Private Sub BdgCtrlOperacionGraficoReal_RefrescarFormulario(ByVal NOperacion As String) Handles BdgCtrlOperacionGraficoReal.RefrescarFormulario
    Me.Requery.InvokeOnClick()
    'Pintamos los depósitos
    Me.PaintPanel.PintarDepositos(Nothing)

  End Sub
End Class
