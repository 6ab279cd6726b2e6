' Drives a maintenance form for cartillista records. On load it reads the most recent Vendimia
' row; its year and per-hectare yields become column defaults and the factors for the maximum
' figures, which are recomputed whenever a municipality or finca grid cell changes. Navigation
' events keep the prvtCV control refreshed for the current cartillista and that latest harvest,
' and they enable the supplier and operator creation actions, which stay disabled from Load until
' the first navigation. Grid and toolbar actions open related maintenance forms through
' AccionAbrirRegistro with a one-key filter. Saving runs the base update, then writes the prvtCV
' harvest row or its NCartilla to BdgCartillistaVendimia before requerying. Option Compare Text
' makes this file's string comparisons, such as command keys and NCartilla checks, ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class BdgCartillista
    Inherits SimpleMnto

    ''' <summary>
    ''' Year of the newest Vendimia row, set in Load. It is the default Vendimia of all three grids
    ''' and the harvest passed to prvtCV and used when saving. It stays 0 if no harvest exists.
    ''' </summary>
    Private mlngUltimaVendimia As Integer
    ''' <summary>
    ''' Per-hectare yield for Tinta varieties from the newest harvest. It multiplies the surface in
    ''' both maximum calculations, so it is 0 (and every maximum is 0) when no harvest row was
    ''' found.
    ''' </summary>
    Private mdblRdtoxHaT As Double
    ''' <summary>
    ''' Per-hectare yield for Blanca varieties, loaded and used like mdblRdtoxHaT.
    ''' </summary>
    Private mdblRdtoxHaB As Double
    ''' <summary>
    ''' RdtoT of the same newest harvest row, read in Load.
    ''' </summary>
    Private mdblRdtoT As Double
    ''' <summary>
    ''' RdtoB of the same newest harvest row, read in Load.
    ''' </summary>
    Private mdblRdtoB As Double

    ''' <summary>
    ''' Mercado parameter read once in Load. When not empty, it limits the supplier search of
    ''' FwiIDProveedor to that market.
    ''' </summary>
    Private mstrIDMercado As String

#Region "Declaraciones de constantes para abrir formularios de mantenimiento"
    ''' <summary>
    ''' Form aliases passed to AccionAbrirRegistro to open the related maintenance forms.
    ''' </summary>
    Const CN_MntoProveedor As String = "MPROV"
    Const CN_MntoExplotador As String = "BDGGESTEXP"
    Const CN_MntoVariedad As String = "BdgVari"
    Const CN_MntoFinca As String = "MntoFinca"
    Const CN_MntoMunicipio As String = "BdgMuni"
    Const CN_MntoVendimia As String = "BdgVendi"
#End Region

    ''' <summary>
    ''' Opens the search dialog preset to the latest harvest. If a code is returned, it loads that
    ''' single record by primary key and moves the form onto it. A cancelled dialog or an empty code
    ''' leaves the current record untouched.
    ''' </summary>
    Private Sub AccionBuscar()
        Dim FrmBusqueda As frmBuscarCartillista
        Dim objCartillista As Business.Bodega.BdgCartillista
        Dim dtCartillista As DataTable
        Dim StrBusqueda As String

        FrmBusqueda = New frmBuscarCartillista
        FrmBusqueda.FwiVendimia.Text = mlngUltimaVendimia
        FrmBusqueda.ShowDialog()
        If Not FrmBusqueda.Cancel Then
            StrBusqueda = FrmBusqueda.Cartillista
            If Len(StrBusqueda) <> 0 Then
                objCartillista = New Business.Bodega.BdgCartillista
                dtCartillista = objCartillista.SelOnPrimaryKey(StrBusqueda)
                GotoRecord(DataProviderActions.moveFirst, Nothing, dtCartillista)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the form has a current row. The function's Boolean result defaults to
    ''' False, so no Else branch is needed.
    ''' </summary>
    Private Function IsValidPrimaryRecordset() As Boolean
        If Not Me.CurrentRow Is Nothing Then
            IsValidPrimaryRecordset = True
        End If
    End Function

    ''' <summary>
    ''' Recomputes Maximo for the current finca line as Superficie × per-hectare yield of the
    ''' variety type × Rdto / 100, then applies xRound with 0. For example, Superficie 1.5 with a
    ''' Blanca yield of 9000 and Rdto 80 gives 1.5 × 9000 × 80 / 100 = 10800. Non-numeric cells
    ''' count as 0.
    ''' </summary>
    Private Function CalcularMaximosDeFinca() As Double
        Dim dblSuperficie As Double
        Dim dtFinca As DataTable
        Dim dtVariedad As DataTable
        Dim objFinca As Business.Bodega.BdgFinca
        Dim dblRendimiento As Double
        Dim objVariedad As Business.Bodega.BdgVariedad

        With jngFinca

            If IsNumeric(.Value("Superficie")) Then dblSuperficie = .Value("Superficie")
            If IsNumeric(.Value("Rdto")) Then dblRendimiento = .Value("Rdto")

            objFinca = New Business.Bodega.BdgFinca
            dtFinca = objFinca.SelOnPrimaryKey(.GetValue("IDFinca"))

            ' The variety type is looked up from the finca's own IDVariedad and written to the
            ' line first, so the Select below branches on the stored type. Types other than Tinta
            ' or Blanca leave Maximo unchanged.
            If dtFinca.Rows.Count > 0 Then
                objVariedad = New Business.Bodega.BdgVariedad
                dtVariedad = objVariedad.SelOnPrimaryKey(dtFinca.Rows(0)("IDVariedad"))
                .SetValue("TipoVariedad", dtVariedad.Rows(0)("TipoVariedad"))
                Select Case .Value("TipoVariedad")
                    Case BdgTipoVariedad.Tinta
                        .Value("Maximo") = xRound(dblSuperficie * mdblRdtoxHaT * dblRendimiento / 100, 0)
                    Case BdgTipoVariedad.Blanca
                        .Value("Maximo") = xRound(dblSuperficie * mdblRdtoxHaB * dblRendimiento / 100, 0)
                End Select
            End If
        End With
    End Function

    ''' <summary>
    ''' Recomputes MaxT and MaxB for the current municipality line, each as hectares × harvest yield
    ''' per hectare × percentage / 100, with xRound and 0 applied. For example, HaT 2, mdblRdtoxHaT
    ''' 8000 and RdtoT 100 give MaxT = 2 × 8000 × 100 / 100 = 16000.
    ''' </summary>
    Private Function CalcularMaximosDeMunicipio() As Double
        Dim dblHaB As Double
        Dim dblHaT As Double
        Dim dblRdtoT As Double
        Dim dblRdtoB As Double
        Dim dblMaxT As Double
        Dim dblMaxB As Double

        With jngMunicipio
            If IsNumeric(.Value("HaT")) Then dblHaT = .Value("HaT")
            If IsNumeric(.Value("HaB")) Then dblHaB = .Value("HaB")
            If IsNumeric(.Value("RdtoT")) Then dblRdtoT = .Value("RdtoT")
            If IsNumeric(.Value("RdtoB")) Then dblRdtoB = .Value("RdtoB")

            .SetValue("MaxT", xRound(dblHaT * mdblRdtoxHaT * dblRdtoT / 100, 0))
            .SetValue("MaxB", xRound(dblHaB * mdblRdtoxHaB * dblRdtoB / 100, 0))
        End With
    End Function

    ''' <summary>
    ''' Turns both creation entries on or off together, in the command bar (AltaProv,
    ''' AltaExplotador) and in the ExecuteActions menu. IIf returns an Object, hence the CInt before
    ''' assigning the InheritableBoolean.
    ''' </summary>
    Private Sub HabilitarAccionesCreacion(ByVal blnEnabled As Boolean)
        Dim ChangeEnabled As Janus.Windows.UI.InheritableBoolean

        ChangeEnabled = CInt(IIf(blnEnabled, Janus.Windows.UI.InheritableBoolean.True, Janus.Windows.UI.InheritableBoolean.False))

        UiCommandManager1.Commands("AltaProv").Enabled = ChangeEnabled
        UiCommandManager1.Commands("AltaExplotador").Enabled = ChangeEnabled

        Me.ExecuteActions.Commands("Crear explotador").Enabled = ChangeEnabled
        Me.ExecuteActions.Commands("Crear proveedor").Enabled = ChangeEnabled
    End Sub

    ''' <summary>
    ''' Shows prvtCV and the quota-basis field with its label only when the GestionCartillistas
    ''' parameter is on.
    ''' </summary>
    Private Sub TratarParametroCartillista()
        Dim objParametro As Business.Bodega.BdgParametro
        Dim fGestionCartillista As Boolean

        objParametro = New Business.Bodega.BdgParametro
        fGestionCartillista = objParametro.GestionCartillistas
        prvtCV.Visible = fGestionCartillista
        lblfwiCupoCartillaPor.Visible = fGestionCartillista
        fwiCupoCartillaPor.Visible = fGestionCartillista
    End Sub

    ''' <summary>
    ''' Registers the creation actions under the names that HabilitarAccionesCreacion enables and
    ''' disables, so the two names must match.
    ''' </summary>
    Private Sub LoadToolbarActions()

        Me.FormActions.Add("Crear proveedor", AddressOf AccionCrearProveedor)
        Me.FormActions.Add("Crear explotador", AddressOf AccionCrearExplotador)
    End Sub

    ''' <summary>
    ''' Collects the new supplier's data in frmAltaProveedor, prefilled with the cartillista
    ''' description, and runs CrearProveedor as a task. Appending String.Empty turns any Nothing
    ''' value into an empty string before it goes into the structure.
    ''' </summary>
    Private Sub AccionCrearProveedor()
        Dim fProveedor As frmAltaProveedor
        Dim ds As DataTable
        Dim stCrearProveedor As Business.Bodega.BdgCartillista.stCrearProveedor

        fProveedor = New frmAltaProveedor
        fProveedor.DescProveedor = fwiDescCartillista.Text

        If fProveedor.ShowDialog = Windows.Forms.DialogResult.OK Then

            stCrearProveedor = New Business.Bodega.BdgCartillista.stCrearProveedor(CStr(fProveedor.IDProveedor) & String.Empty, CStr(fProveedor.IDContador) & String.Empty, CStr(fProveedor.DescProveedor) & String.Empty, CStr(fProveedor.Cif) & String.Empty, CStr(fProveedor.IDGrupoProveedor) & String.Empty, CStr(fProveedor.IDCNAE) & String.Empty, _
            fProveedor.FechaAlta, CStr(fProveedor.IDCentroGestion) & String.Empty, CStr(fProveedor.RazonSocial) & String.Empty, CStr(fProveedor.Direccion) & String.Empty, CStr(fProveedor.CodPostal) & String.Empty, CStr(fProveedor.Poblacion) & String.Empty, CStr(fProveedor.Provincia) & String.Empty, CStr(fProveedor.IDPais) & String.Empty, CStr(fProveedor.IdZona) & String.Empty, CStr(fProveedor.Telefono1) & String.Empty, CStr(fProveedor.Email) & String.Empty, True)

            ds = ExpertisApp.ExecuteTask(Of Business.Bodega.BdgCartillista.stCrearProveedor, DataTable)(AddressOf Business.Bodega.BdgCartillista.CrearProveedor, stCrearProveedor)

            ' On success the new supplier code is written into FwiIDProveedor whether or not the
            ' user opens its maintenance form. A Nothing or empty result only shows an error.
            If Not ds Is Nothing AndAlso ds.Rows.Count > 0 Then
                If ExpertisApp.GenerateMessage(String.Format("Se ha generado el proveedor {0}. ¿Desea abrir su mantenimiento?", ds.Rows(0)("IDProveedor")), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    AbrirProveedor(CStr(ds.Rows(0)("IDProveedor")))
                End If
                FwiIDProveedor.Text = ds.Rows(0)("IDProveedor")
            Else
                ExpertisApp.GenerateMessage("Se ha producido un error en la creación.")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Creates an operator from frmAltaExplotador after checking that its code is not already used.
    ''' The check loads every BdgExplotadorFincas row and compares codes, ignoring case under Option
    ''' Compare Text. A duplicate shows a message and stops before any creation.
    ''' </summary>
    Private Sub AccionCrearExplotador()
        Dim fExplotador As frmAltaExplotador
        Dim dtmExplotadorFincas As DataTable
        Dim dtmNuevoExplotadorFincas As DataTable
        Dim strIDExplotador As String
        Dim strDescExplotador As String
        Dim editables As Boolean
        Dim actualizables As Boolean
        Dim existe As Boolean
        Dim stCrearExplotador As Business.Bodega.BdgCartillista.stCrearExplotador

        fExplotador = New frmAltaExplotador
        fExplotador.DescExplotador = fwiDescCartillista.Text

        If fExplotador.ShowDialog() = Windows.Forms.DialogResult.OK Then

            dtmExplotadorFincas = New Business.Bodega.BdgExplotadorFincas().Filter()
            Dim r As DataRow
            For Each r In dtmExplotadorFincas.Select
                If r("IDExplotadorFincas") = fExplotador.IDExplotador Then
                    ExpertisApp.GenerateMessage("Ya existe un Explotador con ese codigo.")
                    Exit Sub
                End If

            Next
            ' Only the code and the description are passed to CrearExplotador; the returned table
            ' confirms the creation.
            stCrearExplotador = New Business.Bodega.BdgCartillista.stCrearExplotador(CStr(fExplotador.IDExplotador) & String.Empty, CStr(fExplotador.DescExplotador) & String.Empty)
            dtmNuevoExplotadorFincas = ExpertisApp.ExecuteTask(Of Business.Bodega.BdgCartillista.stCrearExplotador, DataTable)(AddressOf Business.Bodega.BdgCartillista.CrearExplotador, stCrearExplotador)

            ' The grower's operator field is set to the chosen code once the creation result
            ' is checked.
            If Not dtmNuevoExplotadorFincas Is Nothing AndAlso dtmNuevoExplotadorFincas.Rows.Count > 0 Then
                Me.advExplotadorFincas.Value = fExplotador.IDExplotador
                If ExpertisApp.GenerateMessage(String.Format("Se ha generado el explotador {0}. ¿Desea abrir su mantenimiento?", dtmNuevoExplotadorFincas.Rows(0)("IDExplotadorFincas")), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    AbrirExplotador(CStr(dtmNuevoExplotadorFincas.Rows(0)("IDExplotadorFincas")))
                End If
            Else
                ExpertisApp.GenerateMessage("Se ha producido un error en la creación.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Attaches to each detail grid an action that opens the harvest of the selected line and
    ''' another that opens its own related record.
    ''' </summary>
    Private Sub LoadGridActions()
        jngMunicipio.Actions.Add("Abrir Vendimia", AddressOf AccionAbrirVendimiaMunicipio)
        jngMunicipio.Actions.Add("Abrir Municipio", AddressOf AccionAbrirMunicipio)


        jngFinca.Actions.Add("Abrir Vendimia", AddressOf AccionAbrirVendimiaFinca)
        jngFinca.Actions.Add("Abrir Finca", AddressOf AccionAbrirFinca)


        jngVariedad.Actions.Add("Abrir Vendimia", AddressOf AccionAbrirVendimiaVariedad)
        jngVariedad.Actions.Add("Abrir Variedad", AddressOf AccionAbrirVariedad)
    End Sub

    ''' <summary>
    ''' Switching to the second tab and back raises selection changes on both tabs and leaves the
    ''' first one showing.
    ''' </summary>
    Private Sub ConfigureGrid()
        TspLineas.SelectedIndex = 1
        TspLineas.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Opens the supplier maintenance form filtered to one supplier code.
    ''' </summary>
    Private Sub AbrirProveedor(ByVal strIDProveedor As String)
        Dim objFilter As Filter

        objFilter = New Filter
        objFilter.Add(New StringFilterItem("IDProveedor", strIDProveedor))

        AccionAbrirRegistro(CN_MntoProveedor, objFilter)
    End Sub

    ''' <summary>
    ''' Opens the operator maintenance form filtered to one IDExplotadorFincas.
    ''' </summary>
    Private Sub AbrirExplotador(ByVal strIDExplotador As String)
        Dim objFilter As Filter

        objFilter = New Filter
        objFilter.Add(New StringFilterItem("IDExplotadorFincas", strIDExplotador))

        AccionAbrirRegistro(CN_MntoExplotador, objFilter)
    End Sub

    ''' <summary>
    ''' These grid actions read the key of the selected line and hand it to the matching Abrir
    ''' method.
    ''' </summary>
    Private Sub AccionAbrirVariedad()
        AbrirVariedad(jngVariedad.GetValue("IDVariedad"))
    End Sub
    Private Sub AccionAbrirVendimiaVariedad()
        AbrirVendimia(jngVariedad.GetValue("Vendimia"))
    End Sub
    Private Sub AccionAbrirVendimiaFinca()
        AbrirVendimia(jngFinca.GetValue("Vendimia"))
    End Sub
    Private Sub AccionAbrirVendimiaMunicipio()
        AbrirVendimia(jngMunicipio.GetValue("Vendimia"))
    End Sub

    Private Sub AccionAbrirFinca()
        AbrirFinca(jngFinca.GetValue("IDFinca"))
    End Sub

    Private Sub AccionAbrirMunicipio()
        AbrirMunicipio(jngMunicipio.GetValue("IDMunicipio"))
    End Sub

    ''' <summary>
    ''' Finca keys are Guids, so this is the only opener that filters with a GuidFilterItem.
    ''' </summary>
    Private Sub AbrirFinca(ByVal IDFinca As Guid)
        Dim objFilter As Filter

        objFilter = New Filter
        objFilter.Add(New GuidFilterItem("IDFinca", IDFinca))

        AccionAbrirRegistro(CN_MntoFinca, objFilter)
    End Sub

    Private Sub AbrirVariedad(ByVal strIDVariedad As String)
        Dim objFilter As Filter

        objFilter = New Filter
        objFilter.Add(New StringFilterItem("IDVariedad", strIDVariedad))

        AccionAbrirRegistro(CN_MntoVariedad, objFilter)
    End Sub

    Private Sub AbrirMunicipio(ByVal strIDMunicipio As String)
        Dim objFilter As Filter

        objFilter = New Filter
        objFilter.Add(New StringFilterItem("IDMunicipio", strIDMunicipio))

        AccionAbrirRegistro(CN_MntoMunicipio, objFilter)
    End Sub

    ''' <summary>
    ''' The harvest year is filtered as a string on the Vendimia column.
    ''' </summary>
    Private Sub AbrirVendimia(ByVal strIDVendimia As String)
        Dim objFilter As Filter

        objFilter = New Filter
        objFilter.Add(New StringFilterItem("Vendimia", strIDVendimia))

        AccionAbrirRegistro(CN_MntoVendimia, objFilter)
    End Sub

    ''' <summary>
    ''' An instance already open is closed first, so that the form reopens with the new filter
    ''' instead of keeping its old one.
    ''' </summary>
    Private Sub AccionAbrirRegistro(ByVal strFormAlias As String, ByVal objFilter As Filter)

        If ExpertisApp.IsFormOpen(strFormAlias) Then
            ExpertisApp.CloseForm(strFormAlias)
        End If

        ExpertisApp.OpenForm(strFormAlias, objFilter, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' After navigating to an existing record, prvtCV is reloaded for that cartillista and the
    ''' latest harvest, with Custom on when the quota is by Cartilla. Adding harvest rows stays off.
    ''' With Action none, prvtCV is cleared and adding is allowed. Either way the creation actions
    ''' become enabled.
    ''' </summary>
    Public Sub BdgCartillista_Navigated(ByVal sender As Object, ByVal e As NavigatedEventArgs) Handles Me.Navigated
        HabilitarAccionesCreacion(True)

        If e.Action <> DataProviderActions.none Then
            prvtCV.Custom = (fwiCupoCartillaPor.Value = BdgCupoCartillaPor.Cartilla)
            prvtCV.RefreshVendimia(FwiIDCartillista.Text & String.Empty, mlngUltimaVendimia, False, False)
            prvtCV.Enabled = True
            Me.RecordsState = RecordsState.Modifying

            prvtCV.AddCartillistaVendimia = False
        ElseIf e.Action = DataProviderActions.none Then
            prvtCV.ClearVendimia()
            prvtCV.Enabled = True
            prvtCV.AddCartillistaVendimia = True
        End If
    End Sub

    ''' <summary>
    ''' Reloads prvtCV after a new record is saved, so it reflects the stored code.
    ''' </summary>
    Private Sub BdgCartillista_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordAdded

        prvtCV.RefreshVendimia(FwiIDCartillista.Text & String.Empty, mlngUltimaVendimia, False, False)

    End Sub

    ''' <summary>
    ''' The order matters: the harvest figures must be loaded before the grids format their default
    ''' columns. prvtCV starts disabled and not addable until the first navigation. The creation
    ''' actions are switched off last, after their registration.
    ''' </summary>
    Private Sub BdgCartillista_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DtVendimia As DataTable

        UiCommandManager1.Commands("ExecuteActions").Enabled = Janus.Windows.UI.InheritableBoolean.True

        ' Only the newest harvest is read (TOP 1 ordered by Vendimia DESC). With no rows, all
        ' harvest fields keep 0.
        DtVendimia = New Business.Bodega.BdgVendimia().Filter("TOP 1 *", , "Vendimia DESC")

        If Not DtVendimia Is Nothing AndAlso DtVendimia.Rows.Count > 0 Then
            mlngUltimaVendimia = DtVendimia.Rows(0)("Vendimia")
            mdblRdtoxHaT = DtVendimia.Rows(0)("RdtoxHaT")
            mdblRdtoxHaB = DtVendimia.Rows(0)("RdtoxHaB")
            mdblRdtoT = DtVendimia.Rows(0)("RdtoT")
            mdblRdtoB = DtVendimia.Rows(0)("RdtoB")
        End If

        Me.FormActions.Add("Búsqueda por Cartilla", AddressOf AccionBuscar)

        fwiCupoCartillaPor.DataSource = EnumData.EnumView("BdgCupoCartillaPor")
        cmbTipoCartillista.DataSource = New EnumData("BdgTipoCartillista")

        ' Both grids show TipoVariedad through the same BdgTipoVariedad value list.
        EnumData.PopulateValueList(GetType(BdgTipoVariedad), jngVariedad.Columns("TipoVariedad"))
        EnumData.PopulateValueList(GetType(BdgTipoVariedad), jngFinca.Columns("TipoVariedad"))


        mstrIDMercado = (New Business.Bodega.BdgParametro).Mercado

        prvtCV.AddCartillistaVendimia = False
        prvtCV.Enabled = False

        TratarParametroCartillista()

        LoadToolbarActions()
        LoadGridActions()

        ConfigureGrid()

        HabilitarAccionesCreacion(False)
    End Sub

    ''' <summary>
    ''' Reloads prvtCV after the record is deleted, using whatever code the field still shows.
    ''' </summary>
    Private Sub BdgCartillista_RecordDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordDeleted

        prvtCV.RefreshVendimia(FwiIDCartillista.Text & String.Empty, mlngUltimaVendimia, False, False)

    End Sub

    ''' <summary>
    ''' After a save, prvtCV is enabled, adding is allowed and it is reloaded. The form stays in
    ''' modifying mode.
    ''' </summary>
    Private Sub BdgCartillista_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated
        Me.prvtCV.Enabled = True
        prvtCV.AddCartillistaVendimia = True
        prvtCV.RefreshVendimia(FwiIDCartillista.Text & String.Empty, mlngUltimaVendimia, False, False)
        RecordsState = RecordsState.Modifying

    End Sub

    ''' <summary>
    ''' Routes the two command-bar buttons to the same creation routines as the form actions.
    ''' </summary>
    Private Sub UICommandManager1_CommandClick(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles UiCommandManager1.CommandClick
        Select Case e.Command.Key
            Case "AltaProv"
                AccionCrearProveedor()
            Case "AltaExplotador"
                AccionCrearExplotador()
        End Select

    End Sub

    ''' <summary>
    ''' New municipality lines start in the latest harvest with 100 percentages and zero hectares.
    ''' With these defaults MaxT and MaxB compute to 0 until hectares are entered.
    ''' </summary>
    Private Sub jngMunicipio_FormattingColumns() Handles jngMunicipio.FormattingColumns
        With jngMunicipio
            .Columns("Vendimia").DefaultValue = mlngUltimaVendimia
            .Columns("RdtoT").DefaultValue = 100
            .Columns("RdtoB").DefaultValue = 100
            .Columns("HaT").DefaultValue = 0
            .Columns("HaB").DefaultValue = 0
            .Columns("MaxT").DefaultValue = 0
            .Columns("MaxB").DefaultValue = 0
        End With
    End Sub

    ''' <summary>
    ''' The municipality key can be chosen (with its search button) only while .Row is -1. On
    ''' existing lines it is locked and the button hidden. The description is never editable.
    ''' </summary>
    Private Sub jngMunicipio_EditingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngMunicipio.EditingCell
        With jngMunicipio
            Select Case e.Column.Key
                Case "IDMunicipio"
                    If .Row = -1 Then
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Image
                    Else
                        e.Cancel = True
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    End If
                Case "DescMunicipio"
                    e.Cancel = True
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Any edited cell triggers a full recalculation of both maxima for the line.
    ''' </summary>
    Private Sub jngMunicipio_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles jngMunicipio.CellUpdated
        CalcularMaximosDeMunicipio()
    End Sub

    ''' <summary>
    ''' Each time the finca grid gets focus, new lines default to the operator of the current header
    ''' record.
    ''' </summary>
    Private Sub jngFinca_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jngFinca.GotFocus
        With jngFinca
            .Columns("IDExplotadorFincas").DefaultValue = Me.CurrentRow("IDExplotadorFincas")
            .Columns("DescExplotadorFincas").DefaultValue = Me.CurrentRow("DescExplotadorFincas")
        End With
    End Sub

    ''' <summary>
    ''' Rdto defaults to 100, so a new line's maximum is Superficie times the per-hectare yield.
    ''' </summary>
    Private Sub jngFinca_FormattingColumns() Handles jngFinca.FormattingColumns
        With jngFinca
            .Columns("Vendimia").DefaultValue = mlngUltimaVendimia
            .Columns("Superficie").DefaultValue = 0
            .Columns("Rdto").DefaultValue = 100
            .Columns("Maximo").DefaultValue = 0
        End With

    End Sub

    ''' <summary>
    ''' As in the municipality grid, CFinca is editable only while .Row is -1. Superficie and
    ''' DescFinca are always locked, so the surface comes from the chosen finca.
    ''' </summary>
    Private Sub jngFinca_EditingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngFinca.EditingCell
        With jngFinca
            Select Case e.Column.Key
                Case "CFinca"
                    If .Row = -1 Then
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Image
                    Else
                        e.Cancel = True
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    End If
                Case "DescFinca"
                    e.Cancel = True
                Case "Superficie"
                    e.Cancel = True
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Recomputes the finca line's maximum after every cell edit.
    ''' </summary>
    Private Sub jngFinca_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles jngFinca.CellUpdated
        CalcularMaximosDeFinca()
    End Sub

    ''' <summary>
    ''' When a finca is chosen in CFinca, its municipality description is copied. If the line
    ''' already has a TipoVariedad, Rdto is taken from the municipality's RdtoT or RdtoB and the
    ''' maximum is recomputed. No selection, a blank IDMunicipio or an unknown municipality leaves
    ''' the line untouched.
    ''' </summary>
    Private Sub jngFinca_AdvSearchSelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchSelectionChangedEventArgs) Handles jngFinca.AdvSearchSelectionChanged
        Dim Citerio As Business.Bodega.BdgMunicipio
        Dim FilaSel As DataRow
        Dim strIDMunicipio As String
        Dim dtMunicipio As DataTable

        If e.Key = "CFinca" Then
            If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then FilaSel = e.Selected.Rows(0)
            If FilaSel Is Nothing Then Exit Sub
            strIDMunicipio = FilaSel("IDMunicipio") & String.Empty 'principio de sentencia que gestiona la finca
            If Len(strIDMunicipio) > 0 Then 'si el IDMunicipio no está en blanco...
                Citerio = New Business.Bodega.BdgMunicipio
                dtMunicipio = Citerio.SelOnPrimaryKey(strIDMunicipio)
                If Not dtMunicipio Is Nothing AndAlso dtMunicipio.Rows.Count > 0 Then 'si tiene municipio...  
                    jngFinca.Value("DescMunicipio") = dtMunicipio.Rows(0)("DescMunicipio")

                    ' Nz maps an empty TipoVariedad to -1, which skips the yield copy and the
                    ' recalculation.
                    If Nz(jngFinca.Value("TipoVariedad"), -1) <> -1 Then
                        Select Case CType(jngFinca.Value("TipoVariedad"), BdgTipoVariedad)
                            Case BdgTipoVariedad.Tinta
                                jngFinca.Value("Rdto") = dtMunicipio.Rows(0)("RdtoT")
                            Case BdgTipoVariedad.Blanca
                                jngFinca.Value("Rdto") = dtMunicipio.Rows(0)("RdtoB")
                        End Select

                        CalcularMaximosDeFinca()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' On this grid only two cells are editable: IDVariedad on a new record, with its search
    ''' button, and Maximo as a text box. Every other cell is cancelled.
    ''' </summary>
    Private Sub jngVariedad_EditingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngVariedad.EditingCell
        Select Case e.Column.Key
            Case "IDVariedad"
                If jngVariedad.GetRow.RowType = Janus.Windows.GridEX.RowType.NewRecord Then
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Image
                Else
                    e.Cancel = True
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If
            Case "Maximo"
                e.Column.EditType = Janus.Windows.GridEX.EditType.TextBox
            Case Else
                e.Cancel = True
        End Select
    End Sub

    ''' <summary>
    ''' New variety lines start in the latest harvest with a Maximo of 0.
    ''' </summary>
    Private Sub jngVariedad_FormattingColumns() Handles jngVariedad.FormattingColumns
        With jngVariedad
            .Columns("Vendimia").DefaultValue = mlngUltimaVendimia
            .Columns("Maximo").DefaultValue = 0
        End With
    End Sub

    ''' <summary>
    ''' Restricts the supplier search to the Mercado parameter. An empty parameter adds no filter.
    ''' </summary>
    Private Sub FwiIDProveedor_SetPredefinedFilter1(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwiIDProveedor.SetPredefinedFilter
        If Len(mstrIDMercado) <> 0 Then e.Filter.Add(New StringFilterItem("IDMercado", FilterOperator.Equal, mstrIDMercado))
    End Sub

    ''' <summary>
    ''' Keeps prvtCV's Custom flag in step with the quota basis as soon as the user leaves that
    ''' field.
    ''' </summary>
    Private Sub fwiCupoCartillaPor_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiCupoCartillaPor.Validated

        prvtCV.Custom = (fwiCupoCartillaPor.Value = BdgCupoCartillaPor.Cartilla)
    End Sub

    ''' <summary>
    ''' Reloads prvtCV for the code just typed.
    ''' </summary>
    Private Sub FwiIDCartillista_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwiIDCartillista.Validated
        prvtCV.RefreshVendimia(FwiIDCartillista.Text & String.Empty, mlngUltimaVendimia, False, False)

    End Sub

    ''' <summary>
    ''' Deleted rows of jngHistorial are captured before MyBase.UpdateData runs, so the check below
    ''' sees the deletions pending at save time.
    ''' </summary>
    Public Overrides Sub UpdateData(Optional ByVal EndCurrentEdit As Boolean = True)

        Dim dtChanges As DataTable

        dtChanges = CType(jngHistorial.DataSource, DataTable).GetChanges(DataRowState.Deleted)

        MyBase.UpdateData(EndCurrentEdit)

        ' With the quota by Cartilla, or after history deletions, the full prvtCV row is written
        ' to the cartillista's row for the latest harvest, which is created if missing. Otherwise
        ' only a changed NCartilla is written to an existing row.
        If fwiCupoCartillaPor.Value = BdgCupoCartillaPor.Cartilla OrElse (Not dtChanges Is Nothing AndAlso dtChanges.Rows.Count > 0) Then
            Dim cartillaVendimia As Business.Bodega.BdgCartillistaVendimia
            Dim dt As DataTable
            Dim f As Filter
            cartillaVendimia = New Business.Bodega.BdgCartillistaVendimia()
            f = New Filter()
            f.Add("IDCartillista", FilterOperator.Equal, FwiIDCartillista.Text)
            f.Add("Vendimia", FilterOperator.Equal, mlngUltimaVendimia)
            dt = cartillaVendimia.Filter(f)


            If IsNothing(dt) OrElse dt.Rows.Count = 0 Then
                dt = cartillaVendimia.AddNewForm
            End If

            ' Only non-null prvtCV values overwrite the stored row (see CopyValues). A new row
            ' takes just the copied values on top of what AddNewForm put there.
            Me.CopyValues(prvtCV.mdttCV.Rows(0), dt.Rows(0))
            Try
                cartillaVendimia.Update(dt)
            Catch ex As Exception
                ExpertisApp.GenerateMessage(ex.Message)
                Exit Sub
            End Try
        Else
            Dim cartillaVendimia As Business.Bodega.BdgCartillistaVendimia
            Dim dt As DataTable
            Dim f As Filter
            cartillaVendimia = New Business.Bodega.BdgCartillistaVendimia()
            f = New Filter()
            f.Add("IDCartillista", FilterOperator.Equal, FwiIDCartillista.Text)
            f.Add("Vendimia", FilterOperator.Equal, mlngUltimaVendimia)
            dt = cartillaVendimia.Filter(f)
            ' The NCartilla comparison treats Nothing as empty and ignores case, so a change only
            ' in letter case is not saved.
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 AndAlso Nz(dt.Rows(0)("NCartilla"), String.Empty) <> Nz(prvtCV.fwiNCartilla.Text, String.Empty) Then
                dt.Rows(0)("NCartilla") = Nz(prvtCV.fwiNCartilla.Text, String.Empty)
                cartillaVendimia.Update(dt)
            End If
        End If
        ' The form is kept in modifying mode and requeried, so the screen shows what was saved.
        Me.RecordsState = RecordsState.Modifying
        Me.Requery.InvokeOnClick()
    End Sub

    ''' <summary>
    ''' Copies every non-null column of the source that also exists in the target, matching by name.
    ''' Null source values and columns missing from the target leave the target unchanged. Returns
    ''' the same target row.
    ''' </summary>
    Public Function CopyValues(ByVal dtrSource As DataRow, ByVal dtrTarget As DataRow) As DataRow
        Dim dccColumn As DataColumn
        For Each dccColumn In dtrSource.Table.Columns
            If Not dtrSource.IsNull(dccColumn.ColumnName) Then
                If dtrTarget.Table.Columns.Contains(dccColumn.ColumnName) Then dtrTarget(dccColumn.ColumnName) = dtrSource(dccColumn.ColumnName)
            End If
        Next
        Return dtrTarget
    End Function
End Class
