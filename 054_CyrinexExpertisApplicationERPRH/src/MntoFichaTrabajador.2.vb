' Builds and wires up the worker record form. On load it registers the contract and photo child
' data sources keyed by IDOperario, fills enum and dropdown lists, adds toolbar and grid actions,
' shows or hides tabs by user role, program alias and entity security, and docks the contract
' summary panel. Contract fields are bound once, and only when the contract data source first has
' rows. The photo actions edit the photo child table, and the new-contract action checks the
' worker's current contract state before opening the contract dialog and copying its results back
' to the current record. With Option Compare Text, the string equality checks on program alias and
' situation codes here ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE.BusinessEntity
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Janus.Windows.GridEX
Imports Janus.Windows.EditControls
Imports Janus.Windows.UI.Tab
Imports Janus.Windows.UI.Dock
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Janus.Windows.UI.CommandBars
Imports Cyrinex.Expertis.Application.ERP.Oficio
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.GridFormatStyle
Imports Cyrinex.Expertis.Application.ERP.XCalendar
Imports Cyrinex.Expertis.Engine.UI.WinControls
Imports Janus.Windows.CalendarCombo
Imports System.IO
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers


Partial Public Class MntoFichaTrabajador
    Inherits SimpleMnto


#Region "Carga de datos de la ficha del operario"

    ''' <summary>
    ''' Binds every contract detail control to a column of the contract data source. It runs only
    ''' while MakeBinding is False and the contract table has at least one row, then sets
    ''' MakeBinding so later calls do nothing. Binding the same control property twice would make
    ''' DataBindings.Add throw, so the flag is what lets this be called repeatedly. If the table is
    ''' empty, no binding happens and the controls keep their current enabled state until a later
    ''' call finds rows.
    ''' </summary>
    Protected Sub BindingDatosContrato()
        If Not MakeBinding AndAlso Me.ndContratos.Data IsNot Nothing AndAlso Me.ndContratos.Data.Rows.Count > 0 Then
            AddBinding(advIDEmpresaContrato, "Text", "IDEmpresa")
            AddBinding(ulDescEmpresaContrato, "Text", "DescEmpresa")
            AddBinding(advIDSeccionContrato, "Text", "IDSeccion")
            AddBinding(ulDescSeccionContrato, "Text", "DescSeccion")
            AddBinding(advIDContratoSS, "Text", "IDContratoSS")
            AddBinding(ulDescContratoSS, "Text", "DescContratoSS")
            AddBinding(ntbReduccionJornada, "Value", "ReduccionJornada")
            AddBinding(advIdContratoInem, "Text", "IDContratoInem")
            AddBinding(ulDescContratoInem, "Text", "DescContratoInem")
            AddBinding(advIDEstado, "Text", "IDEstado")
            AddBinding(ulDescEstado, "Text", "DescEstado")
            AddBinding(txtRazonContrato, "Text", "RazonContrato")
            AddBinding(txtDuracionContrato, "Text", "DuracionContrato")
            AddBinding(cbxFechaInicioContrato, "BindableValue", "FechaInicio")
            AddBinding(cbxFechaFinContrato, "BindableValue", "FechaFin")
            AddBinding(cbxFechaIngresoContrato, "BindableValue", "FechaIngreso")
            AddBinding(advIDCategoria, "Text", "IDCategoria")
            AddBinding(ulDescCategoria, "Text", "DescCategoria")
            AddBinding(AdvIDOficioContrato, "Text", "IDOficio")
            AddBinding(ulDescOficioContrato, "Text", "DescOficio")
            AddBinding(cbxFechaBajaContrato, "BindableValue", "FechaBaja")
            AddBinding(txtTextoBaja, "Text", "TextoBaja")
            AddBinding(cbxIDTipoBaja, "Value", "IDTipoBaja")
            AddBinding(cbxCausaBaja, "Value", "IDCausaBaja")
            AddBinding(chkSustitucion, "BindableValue", "Sustitucion")

            AddBinding(chbSubvencionado, "BindableValue", "Subvencionado")
            AddBinding(chkContratoActivo, "BindableValue", "Activo")
            AddBinding(chbEnviadoSS, "BindableValue", "EnviadoSS")
            AddBinding(chbTramitadoSS, "BindableValue", "TramitadoSS")
            AddBinding(chbImprimido, "BindableValue", "Imprimido")
            AddBinding(advIdOperarioSustituye, "Text", "IdOperarioSustituye")
            AddBinding(ulDescOperarioSustituye, "Text", "DescOperarioSustituye")
            AddBinding(ulDatosSituacion, "Text", "DatosSituacionSustituido")
            AddBinding(ulDescCategoriaLaboral, "Text", "CategoriaSustituido")
            AddBinding(cbxCausa, "Value", "IDSustitucion")

            AddBinding(chkVigenteSubvencion, "BindableValue", "SubvencionVigente")
            AddBinding(cbxInicioSubvencion, "BindableValue", "FechaInicioSubvencion")
            AddBinding(cbxFinSubvencion, "BindableValue", "FechaFinSubvencion")
            AddBinding(txtTextoSubvencion, "Text", "TextoSubvencion")
            AddBinding(ntbSalario, "Value", "Salario")
            AddBinding(advIdSubvencion, "Text", "IDSubvencion")
            AddBinding(ulDescSubvencion, "Text", "DescSubvencion")

            AddBinding(chbBajoRendimiento, "BindableValue", "BajoRendimiento")

            Me.MakeBinding = True

        End If
    End Sub

    ''' <summary>
    ''' Enables the control before binding it, so a control disabled in the designer becomes
    ''' editable once it has contract data. The binding source is always ndContratos, so dataMember
    ''' must name a column of that source's data.
    ''' </summary>
    Protected Sub AddBinding(ByVal control As Control, ByVal propertyName As String, ByVal dataMember As String)
        control.Enabled = True
        control.DataBindings.Add(propertyName, ndContratos, dataMember)
    End Sub

    ''' <summary>
    ''' Each time the form is activated while showing a single document record, GotoRecord is asked
    ''' to find the current worker again by IDOperario. In any other records state nothing is looked
    ''' up.
    ''' </summary>
    Protected Overridable Sub MntoFichaTrabajador_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated


        If Not DesignMode Then
            If Me.RecordsState = UI.RecordsState.Document Then
                GotoRecord(DataProviderActions.Find, New StringFilterItem("IDOperario", Me.CurrentRow("IDOperario")), Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Startup sequence, skipped in the designer. LoadNeededData must come before
    ''' LoadPermisosContrato, which reads ndContratos.EntityName, and before anything that uses the
    ''' contract or photo data. LoadEnums, LoadGridActions and LoadDatosDropDown expect the grids
    ''' and their named columns to exist already.
    ''' </summary>
    Protected Overridable Sub MntoFichaTrabajador_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Not DesignMode Then
            LoadNeededData()

            LoadEnums()

            LoadToolBarActions()

            LoadGridActions()

            ConfigTab()

            LoadAdicionalPanel()

            LoadGridContratosStyles()
            LoadDatosDropDown()

            Me.ToolBar.Commands("TipoFiltro").Text = "TODOS"
            Me.ToolBar.Commands("btnFiltro").Enabled = Janus.Windows.UI.InheritableBoolean.True

            ' The two checkbox handlers are invoked directly with no event args. Whatever they do
            ' to dependent controls is therefore applied once for the initial checkbox state, not
            ' only when the user toggles them.
            chkSustitucion_CheckedChanged(chkSustitucion, Nothing)
            chbSubvencionado_CheckedChanged(chbSubvencionado, Nothing)

            ConfigResize()
            LoadPermisosContrato()
            LoadParams()
        End If

    End Sub

    ''' <summary>
    ''' Registers two child data sources, each linked to the master record through IDOperario in a
    ''' one-to-many relation. Contracts come from the view vMntoRHOperarioContrato and photos from
    ''' tbOperarioFoto. Both use UpdateOrder ToChild.
    ''' </summary>
    Protected Overridable Sub LoadNeededData()
        Dim masterKey() As String

        ndContratos = New UI.ProviderNeededData

        With ndContratos
            .Name = cnCONTRATOS
            .EntityName = "RHOperarioContrato"
            GridContratos.EntityName = .EntityName
            masterKey = New String() {"IDOperario"}
            .PrimaryDataFields = masterKey
            .SecondaryDataFields = masterKey
            .RelationMode = RelationMode.One_to_Many
            .ViewName = "vMntoRHOperarioContrato"

            .UpdateOrder = EntityUpdateOrder.ToChild
            Me.AddDataItem(ndContratos)
        End With

        ' The photo source reuses the masterKey array built in the contracts block, so this block
        ' must stay after it; moved earlier, its key fields would be Nothing.
        ndFoto = New UI.ProviderNeededData
        With ndFoto
            .Name = "Foto"
            .EntityName = "OperarioFoto"
            .PrimaryDataFields = masterKey
            .SecondaryDataFields = masterKey
            .RelationMode = RelationMode.One_to_Many
            .ViewName = "tbOperarioFoto"
            .UpdateOrder = EntityUpdateOrder.ToChild
            Me.AddDataItem(ndFoto)
        End With

    End Sub

    ''' <summary>
    ''' Fills cmbSexo and the Tipo or Estado value lists of GridSeguimiento, GridSanciones and
    ''' GridEncuesta from the named enums, and cmbTipoDocIdentidad from an enum view. The grid
    ''' column names used here must match the designer's columns.
    ''' </summary>
    Protected Overridable Sub LoadEnums()

        cmbSexo.DataSource = New EnumData("enumSexo")

        EnumData.PopulateValueList("enumComenObser", GridSeguimiento.Columns("Tipo"))


        EnumData.PopulateValueList("enumRHTipoSancion", GridSanciones.Columns("Tipo"))
        EnumData.PopulateValueList("enumRHEstadoEncuesta", GridEncuesta.Columns("Estado"))


        EnumData.PopulateValueList("enumRHTipoEncuesta", GridEncuesta.Columns("Tipo"))

        cmbTipoDocIdentidad.DataSource = EnumData.EnumView("enumTipoDocIdent")
    End Sub

    ''' <summary>
    ''' Adds the form's toolbar actions, grouped by separators: photo add and delete, new contract,
    ''' new IT, the two calendar views and survey generation. LoadPermisosContrato later looks up
    ''' cnADDCONTRATO in ExecuteActions to hide it when inserts are denied.
    ''' </summary>
    Protected Overridable Sub LoadToolBarActions()

        Me.FormActions.Add("Foto Trabajador", New UI.ActionProcedure(AddressOf AccionADDFoto), UI.ExpertisApp.GetIcon("id_card_add.ico"))
        Me.FormActions.Add(cnDELETEFOTO, New UI.ActionProcedure(AddressOf AccionBorrarFoto), UI.ExpertisApp.GetIcon("id_card_delete.ico"))

        AddSeparator()

        Me.FormActions.Add(cnADDCONTRATO, New UI.ActionProcedure(AddressOf AccionGenerarContrato), UI.ExpertisApp.GetIcon("xContratosComer.ico"))
        AddSeparator()
        Me.FormActions.Add(cnADDIT, New UI.ActionProcedure(AddressOf AccionGenerarIT), UI.ExpertisApp.GetIcon("address_book.ico"))
        AddSeparator()
        Me.FormActions.Add("Calendario Operario Partes", New UI.ActionProcedure(AddressOf AccionCargarCalendarioPartes), UI.ExpertisApp.GetIcon("calendar.ico"))
        Me.FormActions.Add("Ver Calendario de Operario", New UI.ActionProcedure(AddressOf AccionVerCalendarioOperario), UI.ExpertisApp.GetIcon("calendar.ico"))
        AddSeparator()
        ' Ver Satisfaccion del Operario
        Me.FormActions.Add("Generar Encuesta", New UI.ActionProcedure(AddressOf AccionGenerarEncuesta), UI.ExpertisApp.GetIcon("form_blue.ico"))

    End Sub

    ''' <summary>
    ''' Adds the per-grid context actions. Each helper is overridable, so a derived form can replace
    ''' one grid's actions without touching the others.
    ''' </summary>
    Protected Overridable Sub LoadGridActions()

        LoadGridITs()
        LoadGridActionsFormacion()
        LoadGridActionsExcedencias()
        LoadGridSatisfaccion()

    End Sub

    Protected Overridable Sub LoadGridITs()

        GridIT.Actions.Add("Ver Partes de IT", New UI.ActionProcedure(AddressOf AccionPartesIT), UI.ExpertisApp.GetIcon("address_book.ico"))
        GridIT.AddSeparator()
        GridIT.Actions.Add("Ver Calendario IT", New UI.ActionProcedure(AddressOf AccionCalendarioIT), UI.ExpertisApp.GetIcon("calendar.ico"))

    End Sub

    Protected Overridable Sub LoadGridActionsFormacion()

        GridFormacion.Actions.Add(cnABRIRACCIONFORMATIVA, New UI.ActionProcedure(AddressOf AccionVerAccionesFormativas), UI.ExpertisApp.GetIcon("xMenuBD.ico"))

    End Sub

    Protected Overridable Sub LoadGridActionsExcedencias()

        GridExcedencias.Actions.Add("Ver Excedencia", New UI.ActionProcedure(AddressOf AccionAbrirExcedencia), UI.ExpertisApp.GetIcon("businessmen.ico"))

    End Sub

    ''' <summary>
    ''' Uses the same action name, cnABRIRACCIONFORMATIVA, as GridFormacion but a different handler,
    ''' AccionVerAccionFormativa, on a different grid.
    ''' </summary>
    Protected Overridable Sub LoadGridSatisfaccion()

        Me.GridEncuesta.Actions.Add(cnABRIRACCIONFORMATIVA, New UI.ActionProcedure(AddressOf AccionVerAccionFormativa), UI.ExpertisApp.GetIcon("xMenuBD.ico"))

    End Sub

#End Region

#Region "Pestañas dinámicas. Oficios del Operario"
    ''' <summary>
    ''' Decides which worker tabs are visible. TabPagePanelesAux is always hidden. Role-specific
    ''' visibility is applied first, when the role query returns rows. The alta and baja program
    ''' aliases are checked afterwards, so they hide their tabs whatever the role allowed.
    ''' </summary>
    Protected Overridable Sub ConfigTab()

        TabPagePanelesAux.TabVisible = False
        'Carga de las pestañas particulares del rol del usuario
        Dim dtPestañasRol As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)( _
                AddressOf Cyrinex.Expertis.Business.General.Operario.PestañasRol, New Object)
        If Not dtPestañasRol Is Nothing AndAlso dtPestañasRol.Rows.Count > 0 Then
            ConfigTab(dtPestañasRol)
        End If

        ' The alta and baja aliases hide the identical set of seven tabs, overriding any role
        ' setting that showed them.
        If Me.ProgramInfo.Alias = cnFICHAALTA Then
            TabPagePersonaContacto.TabVisible = False
            TabPagePerfil.TabVisible = False
            TabPageFormacion.TabVisible = False
            TabPageAbsentismo.TabVisible = False
            TabPageReconocimientos.TabVisible = False
            TabPageSeguimiento.TabVisible = False
            TabPageSatisfaccion.TabVisible = False
        ElseIf Me.ProgramInfo.Alias = cnFICHABAJA Then
            TabPagePersonaContacto.TabVisible = False
            TabPagePerfil.TabVisible = False
            TabPageFormacion.TabVisible = False
            TabPageAbsentismo.TabVisible = False
            TabPageReconocimientos.TabVisible = False
            TabPageSeguimiento.TabVisible = False
            TabPageSatisfaccion.TabVisible = False

        End If

    End Sub

    ''' <summary>
    ''' For each role row, every tab whose Name matches a column of the table is shown or hidden by
    ''' that column's value, converted with CBool. Tabs with no matching column are left unchanged.
    ''' If several rows come back, each later row overwrites the earlier one, so the last row
    ''' decides. Example: a column TabPagePerfil holding 0 hides that tab. A DBNull value would make
    ''' CBool throw.
    ''' </summary>
    Protected Overridable Sub ConfigTab(ByVal dtPestañasRol As DataTable)
        For Each dr As DataRow In dtPestañasRol.Rows
            For Each tbp As UITabPage In TabOperario.TabPages
                If dtPestañasRol.Columns.Contains(tbp.Name) Then
                    tbp.TabVisible = CBool(dr.Item(tbp.Name))
                End If
            Next
        Next
    End Sub

#End Region

#Region "Panel Contrato"

    ''' <summary>
    ''' Creates a side panel named cnCONTRATOS showing the second image of ImageList1. The
    ''' additional panel is made 5 pixels wider than pnlResumenContrato, so a 300-wide summary gives
    ''' 305. The summary panel is then moved into the new panel, set to fill it and made visible,
    ''' and its contract data is loaded last.
    ''' </summary>
    Protected Overridable Sub LoadAdicionalPanel()

        Dim panelContratos As New UIPanel(cnCONTRATOS)

        panelContratos.Image = ImageList1.Images(1)

        Me.AdditionalPanel.Width = pnlResumenContrato.Width + 5
        Me.AdditionalPanel.Panels.Add(panelContratos)

        panelContratos.InnerContainer.Controls.Add(pnlResumenContrato)
        pnlResumenContrato.Dock = DockStyle.Fill
        pnlResumenContrato.Visible = True

        CargarDatosPanelContratos()

    End Sub

    ''' <summary>
    ''' Only sets LoadContratos to True on CtlContrato2; what that triggers is up to that control.
    ''' </summary>
    Protected Overridable Sub CargarDatosPanelContratos()

        Me.CtlContrato2.LoadContratos = True

    End Sub

#End Region

#Region "Configuración de dataGrids"

    ''' <summary>
    ''' Applies FormatoContratos to GridContratos, and FormatoIT and then FormatoImpIT to GridIT.
    ''' The second GridIT call runs after the first, so its settings prevail wherever both formats
    ''' touch the same setting.
    ''' </summary>
    Protected Overridable Sub LoadGridContratosStyles()

        CrearFormatos(Me.GridContratos, TipoFormato.FormatoContratos, True)
        CrearFormatos(Me.GridIT, TipoFormato.FormatoIT, True)
        CrearFormatos(Me.GridIT, TipoFormato.FormatoImpIT, True)

    End Sub

#End Region

#Region "Carga de datos de dropdown"

    ''' <summary>
    ''' A single RHIdiomaNivel table is bound as the dropdown of five GridPerfilIdiomas columns, so
    ''' all of them offer the same level list. GridResultadoEncuesta's IDResultado dropdown is bound
    ''' to the RHEncuestaResultado table. Casting Nothing to IFilter selects the Filter overload
    ''' that takes an IFilter. String.Empty as the data member binds the table itself.
    ''' </summary>
    Protected Overridable Sub LoadDatosDropDown()

        Dim dtDropDown As DataTable
        Dim idiomaNivelBE As New RHIdiomaNivel
        'Establece el combo de selección de Nivel de idiomas en el Grid de idiomas según los datos registrados en Tablas
        dtDropDown = idiomaNivelBE.Filter(CType(Nothing, IFilter))
        GridPerfilIdiomas.Columns("Habla").DropDown.SetDataBinding(dtDropDown, String.Empty)
        GridPerfilIdiomas.Columns("Lee").DropDown.SetDataBinding(dtDropDown, String.Empty)
        GridPerfilIdiomas.Columns("Escribe").DropDown.SetDataBinding(dtDropDown, String.Empty)
        GridPerfilIdiomas.Columns("Traduce").DropDown.SetDataBinding(dtDropDown, String.Empty)
        GridPerfilIdiomas.Columns("IdIdiomaNivel").DropDown.SetDataBinding(dtDropDown, String.Empty)

        'Establece el combo de selección de valoracion en el Grid de encuesta de Satisfacción
        Dim encuestaResultadoBE As New RHEncuestaResultado

        dtDropDown = encuestaResultadoBE.Filter(CType(Nothing, IFilter))
        GridResultadoEncuesta.Columns("IDResultado").DropDown.SetDataBinding(dtDropDown, String.Empty)

    End Sub

#End Region

#Region "Configuracion de tamaño de panels"

    ''' <summary>
    ''' Sizes pnlEncuesta to a third of TabPageSatisfaccion's height and gives pnlResultadoEncuesta
    ''' the same height. For a 600-pixel tab both become 200. The division yields a Double that is
    ''' converted to an Integer on assignment, so 601 / 3 = 200.33 becomes 200.
    ''' </summary>
    Protected Overridable Sub ConfigResize()
        'Se establece el tamaño de los panels
        pnlEncuesta.Height = TabPageSatisfaccion.Height / 3
        pnlResultadoEncuesta.Height = pnlEncuesta.Height

    End Sub

#End Region

#Region "Carga de Parámetros"

    ''' <summary>
    ''' Reads optional open parameters. Params must be a Hashtable, or the cast throws. Only the
    ''' presence of the VerEncuesta key matters, not its value; when present, the Satisfaccion tab
    ''' is selected. With no Params nothing changes.
    ''' </summary>
    Protected Overridable Sub LoadParams()
        If Not IsNothing(Me.Params) Then

            Dim ht As Hashtable = CType(Params, Hashtable)
            If ht.ContainsKey("VerEncuesta") Then
                TabOperario.TabPages.Item("Satisfaccion").Selected = True
            End If
        End If
    End Sub

#End Region

#Region "Configuracion de la seguridad"

    ''' <summary>
    ''' Turns the session's security restriction for the contract entity into four deny flags and
    ''' then applies them. The Select maps each combined restriction to the flags it names; for
    ''' example, DenyReadAndUpdate sets mDenyRead and mDenyUpdate. Flags are only ever set to True
    ''' here, never cleared. When the session has no security entry for the entity, this method
    ''' changes nothing. ndContratos must already exist, which is why this runs after
    ''' LoadNeededData.
    ''' </summary>
    Protected Overridable Sub LoadPermisosContrato()

        Dim es As EntitySecurity = CType( _
            UI.ExpertisApp.SessionDescriptor.Security.Item(ndContratos.EntityName), EntitySecurity)

        If Not (es Is Nothing) Then

            Select Case es.Restriction
                Case EntityRestriction.DenyReadAndWrite
                    mDenyRead = True
                Case EntityRestriction.DenyInsert
                    mDenyInsert = True
                Case EntityRestriction.DenyReadAndInsert
                    mDenyRead = True
                    mDenyInsert = True
                Case EntityRestriction.DenyUpdate
                    mDenyUpdate = True
                Case EntityRestriction.DenyReadAndUpdate
                    mDenyRead = True
                    mDenyUpdate = True
                Case EntityRestriction.DenyInsertAndUpdate
                    mDenyInsert = True
                    mDenyUpdate = True
                Case EntityRestriction.DenyReadAndInsertAndUpdate
                    mDenyRead = True
                    mDenyInsert = True
                    mDenyUpdate = True
                Case EntityRestriction.DenyDelete
                    mDenyDelete = True
                Case EntityRestriction.DenyReadAndDelete
                    mDenyRead = True
                    mDenyDelete = True
                Case EntityRestriction.DenyInsertAndDelete
                    mDenyInsert = True
                    mDenyDelete = True
                Case EntityRestriction.DenyReadAndInsertAndDelete
                    mDenyRead = True
                    mDenyInsert = True
                    mDenyDelete = True
                Case EntityRestriction.DenyUpdateAndDelete
                    mDenyUpdate = True
                    mDenyDelete = True
                Case EntityRestriction.DenyReadAndUpdateAndDelete
                    mDenyRead = True
                    mDenyUpdate = True
                    mDenyDelete = True
                Case EntityRestriction.DenyInsertAndUpdateAndDelete
                    mDenyInsert = True
                    mDenyUpdate = True
                    mDenyDelete = True
                Case EntityRestriction.DenyAll
                    mDenyRead = True
                    mDenyInsert = True
                    mDenyUpdate = True
                    mDenyDelete = True
            End Select

            ' Each flag acts independently. Delete stops row deletion in GridContratos, and insert
            ' hides the cnADDCONTRATO command. Read hides the contracts tab. Update locks
            ' TabPageContratos through BloquearInformacion, together with TabDatosContrato,
            ' TabDetallesContrato, GridExcedencias, GridAnotacionesContrato and GridHistorial.
            If mDenyDelete Then
                Me.GridContratos.AllowDelete = InheritableBoolean.False
            End If

            If mDenyInsert Then
                Me.ExecuteActions.Commands(cnADDCONTRATO).Visible = Janus.Windows.UI.InheritableBoolean.False
            End If

            If mDenyRead Then
                TabOperario.TabPages(cnCONTRATOS).TabVisible = False
            End If

            If mDenyUpdate Then

                BloquearInformacion(TabPageContratos, True, TabDatosContrato, TabDetallesContrato, _
                                    GridExcedencias, GridAnotacionesContrato, GridHistorial)

            End If

        End If

    End Sub

#End Region

#Region "Acciones Foto"

    ''' <summary>
    ''' Lets the user pick an image file, shows it in PicFoto and appends a photo row for the
    ''' current worker. The row holds the image re-encoded as BMP bytes, whatever the source format.
    ''' If the dialog is cancelled nothing changes.
    ''' </summary>
    Protected Overridable Sub AccionADDFoto()

        Dim dlgOpenFile As New System.Windows.Forms.OpenFileDialog
        Dim strFileName As String

        dlgOpenFile.Filter = "Archivos de Imagen BMP(*.bmp)|*.bmp|Archivos de Imagen JPG (*.jpg)|*.jpg|" & _
                "Archivos de Imagen JPEG (*.jpeg)|*.jpeg|Todos los Archivos (*.*)|*.*"
        dlgOpenFile.CheckFileExists = True
        dlgOpenFile.CheckPathExists = True

        If dlgOpenFile.ShowDialog = DialogResult.OK Then

            'Cargamos la imagen en el Picturebox
            strFileName = dlgOpenFile.FileName
            dlgOpenFile.Dispose()
            Dim imgAnterior As Image = PicFoto.Image
            ' The picture is copied into a new Bitmap and the file-backed one is disposed at once,
            ' because a Bitmap built from a file keeps that file locked while it lives.
            Using bmpArchivo As New Bitmap(strFileName)
                PicFoto.Image = New Bitmap(bmpArchivo)
            End Using
            ' The previous image is disposed only after PicFoto holds the new one, so the control
            ' never has a disposed image assigned.
            If imgAnterior IsNot Nothing Then imgAnterior.Dispose()
            Dim memImage As New MemoryStream
            PicFoto.Image.Save(memImage, System.Drawing.Imaging.ImageFormat.Bmp)

            'Insertamos la foto en la tabla.
            Dim dr As DataRow = ndFoto.Data.NewRow
            dr.Item("IDOperario") = Me.CurrentRow("IDOperario")
            dr.Item("Foto") = memImage.GetBuffer
            memImage.Dispose()
            ' The row is added through its ItemArray, which creates a fresh row with the same
            ' values. This method does not remove an earlier photo row from the table.
            ndFoto.Data.Rows.Add(dr.ItemArray)

        End If

    End Sub

    ''' <summary>
    ''' After a Yes confirmation, clears the picture and deletes the first photo row, if there is
    ''' one; only row 0 is affected. DataRow.Delete marks a stored row as deleted so the removal is
    ''' sent on the next update, while a row added since the last load is removed outright.
    ''' </summary>
    Protected Overridable Sub AccionBorrarFoto()

        Dim Resultado As New DialogResult

        Resultado = ExpertisApp.GenerateMessage("¿Desea quitar la foto actual?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Resultado = Windows.Forms.DialogResult.Yes Then
            PicFoto.Image = Nothing
            'Elimina la foto de la tabla
            If ndFoto.Data IsNot Nothing AndAlso ndFoto.Data.Rows.Count > 0 Then
                ndFoto.Data.Rows(0).Delete()
            End If
        End If

    End Sub

#End Region

#Region "Acciones Contrato"

    ''' <summary>
    ''' Generar contrato permite crear un nuevo contrato, además permite crear una nueva contratación si
    ''' día de otro contrato es menor.
    ''' </summary>
    Sub AccionGenerarContrato()
        ' The checks run only when the worker has a contract (IdOpContrato > 0), in priority
        ' order. An open IT blocks the new contract with a warning. Otherwise a current excedencia
        ' asks about reincorporation: Yes opens the excedencia and skips the new contract, and No
        ' continues. Otherwise a contract in alta state asks for confirmation, and No cancels. Any
        ' other state goes straight to the dialog. An empty IDOperario skips everything.
        Dim errorValidacion As Boolean = False

        If Length(Me.CurrentRow("IDOperario")) > 0 Then
            Dim infoContrato As ContratoInfo = ExpertisApp.ExecuteTask(Of String, ContratoInfo)( _
                    AddressOf RHOperarioContrato.GetContratoOperarioInfo, CStr(Me.CurrentRow("IDOperario")))

            If infoContrato.IdOpContrato > 0 Then

                ' Comprobación de si el operario tiene una IT en la fecha actual
                If infoContrato.ITAbierta <> 0 Then
                    ExpertisApp.GenerateMessage("El Operario tiene una IT abierta, primero deberá cerrarla.", _
                                      MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    errorValidacion = True

                    ' Comprobación de si el último contrato de la Ficha del Operario está vigente y es una excedencia
                ElseIf infoContrato.Excedencia And infoContrato.Vigente Then
                    If ExpertisApp.GenerateMessage("¿Desea la reincorporación de la excedencia.?", _
                                MessageBoxButtons.YesNo, MessageBoxIcon.Question) _
                                    = Windows.Forms.DialogResult.Yes Then

                        errorValidacion = True
                        AccionAbrirExcedencia()
                    End If

                    ' Comprobación de si el último contrato de la Ficha del Operario está de Alta
                ElseIf infoContrato.Estado = enumRHEstadoOperario.rhOpAlta Then
                    If ExpertisApp.GenerateMessage("El Operario ya tiene un contrato de alta. El nuevo contrato pasará a ser el contrato activo. ¿Desea continuar?",
                          MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then
                        errorValidacion = True

                    End If
                End If

            End If

            If Not errorValidacion Then
                ' After the dialog's NuevaContratacion call, Requery's click is invoked.
                ' IDSituacion, IDSituacionDetalle and IDOficio from the dialog are then compared
                ' with the current row. Appending String.Empty turns DBNull into an empty string,
                ' so a null field and a blank dialog value compare equal.
                Using frm As New frmNuevoContrato
                frm.NuevaContratacion(CStr(Me.CurrentRow("IDOperario") & String.Empty), _
                                      CStr(Me.CurrentRow("DescOperario") & String.Empty), _
                                      CStr(Me.CurrentRow("DNI") & String.Empty))
                Requery.InvokeOnClick()

                If CBool((Me.CurrentRow("IDSituacion") & String.Empty) <> frm.IDSituacion _
                        Or (Me.CurrentRow("IDSituacionDetalle") & String.Empty) <> frm.IDSituacionDetalle _
                        Or (Me.CurrentRow("IDOficio") & String.Empty) <> frm.IDOficio) Then
                    ' Only non-empty dialog values are copied, so a differing but blank value
                    ' leaves its field as it was, yet UpdateData(True) still runs. Example: the
                    ' row has an empty IDSituacion and the dialog returns a non-empty one; that
                    ' value is written and UpdateData(True) is called.
                    If Length(frm.IDSituacion) > 0 Then Me.CurrentRow("IDSituacion") = frm.IDSituacion
                    If Length(frm.IDSituacionDetalle) > 0 Then Me.CurrentRow("IDSituacionDetalle") = frm.IDSituacionDetalle
                    If Length(frm.IDOficio) > 0 Then Me.CurrentRow("IDOficio") = frm.IDOficio
                    UpdateData(True)
                End If
                End Using
            End If
        End If
    End Sub


#End Region

End Class
