Option Compare Text
Option Strict Off
Option Explicit On 

Imports Cyrinex.Expertis.Business.Ficheros.XSDToXML
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports System.IO

''' <summary>
''' Maintenance form for one file model: the header row is the model, and the grid holds its
''' template lines ("FicherosModeloDetalle" rows linked by IDTipoFichero).
''' </summary>
Public Class MntoFicheros

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' Rows for the "Filtrar Por" combo. Its columns are added once in LoadDtForm; its rows are
    ''' rebuilt on every navigation.
    ''' </summary>
    Private MDtFiltros As DataTable = New DataTable
    ''' <summary>
    ''' Full, unfiltered template of the current model. FiltrarGrid copies rows out of this
    ''' table; it never removes rows from it.
    ''' </summary>
    Private MDtGrid As DataTable
    ''' <summary>
    ''' Grid row index saved before an update or cancel and restored afterwards, so the cursor
    ''' returns to the line being edited.
    ''' </summary>
    Private MIntRow As Integer = 0

    ' ****** Crear funcionalidad del Formulario
    ' Cargar Enumeraciones
    Private Sub LoadEnums()
        ' The combos and grid dropdowns get their data from named enums. A name must match an
        ' enum known to EnumData or the list comes up empty.
        Me.CmbTipoSalida.DataSource = EnumData.EnumView("enumTipoSalidaFicheroDeclaracion")
        ' Campo Tipo del Grid
        Me.GrdDatosPlantilla.Columns("Tipo").DropDown.SetDataBinding(EnumData.EnumView("enumtbTipoDeclaracion"), Nothing)
        ' Campo TipoDato del Grid
        Me.GrdDatosPlantilla.Columns("TipoDato").DropDown.SetDataBinding(EnumData.EnumView("enumTipoCampoDeclaracion"), Nothing)
    End Sub

    ''' <summary>
    ''' The captions double as command keys. ConfigActions looks up "Administrar Inmuebles" and
    ''' ChkFichero_CheckedChanged looks up "Generar Modelo" by exact text, so renaming a caption
    ''' here breaks those lookups.
    ''' </summary>
    Private Sub LoadFormActions()
        ' Generar Fichero
        Me.FormActions.Add("Generar Modelo", New ActionProcedure(AddressOf GenerarFichero), ExpertisApp.GetIcon("disks.ico"))
        ' Administrar Inmuebles
        Me.FormActions.Add("Administrar Inmuebles", AddressOf AdministrarInmuebles, ExpertisApp.GetIcon("server_client_exchange.ico"))
        Me.AddSeparator()
        ' Ver Fichero
        Me.FormActions.Add("Ver Ficheros", New ActionProcedure(AddressOf VerFichero), ExpertisApp.GetIcon("folder_view.ico"))
        ' Copiar Detalle Modelo
        Me.FormActions.Add("Copiar Detalle Modelo", New ActionProcedure(AddressOf CopiarPlantillaModelo), ExpertisApp.GetIcon("data_copy.ico"))
        Me.AddSeparator()
        'DefinicionFichero
        Me.FormActions.Add("Definición Modelo", New ActionProcedure(AddressOf DefinicionFichero), ExpertisApp.GetIcon("book_blue.ico"))
        ' Parámetros Fichero
        Me.FormActions.Add("Parámetros Modelo", New ActionProcedure(AddressOf ParametrosFichero), ExpertisApp.GetIcon("branch_element.ico"))
        ' DeclaracionesModelo
        Me.FormActions.Add("Declaraciones Modelo", New ActionProcedure(AddressOf DeclaracionesModelo), ExpertisApp.GetIcon("xSolicitudes.ico"))
        Me.AddSeparator()
        ' Generar Plantilla XML
        FormActions.Add("Generar Plantilla XML desde XSD", New ActionProcedure(AddressOf Accion_GenerarPlantillaXMLDesdeXSD), ExpertisApp.GetIcon(""))
        ' Exportar a Excel
        Me.FormActions.Add("Exportar Plantilla a Excel", New ActionProcedure(AddressOf ExportarPlantillaExcel), ExpertisApp.GetIcon("export1.ico"))
        ' Generar scripts
        Me.FormActions.Add("Generar Scripts Plantilla", New ActionProcedure(AddressOf Accion_GenerarScripts), ExpertisApp.GetIcon(""))
        Me.AddSeparator()
        ' Ayuda
        FormActions.Add("Ayuda", New ActionProcedure(AddressOf CargarAyuda), ExpertisApp.GetIcon("help2.ico"))
    End Sub

    ' Permite generar todos los scripts necesarios para generar las views
    Private Sub Accion_GenerarScripts()
        ' Builds SQL scripts from the template shown in the grid. If a filter is active, that
        ' is only the filtered copy.
        Dim FrmScripts As FrmGenScripts
        Dim StrScript As String

        FrmScripts = New FrmGenScripts
        FrmScripts.DtModeloDetalle = Me.GrdDatosPlantilla.DataSource()
        If FrmScripts.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The script text is produced before the save dialog opens. Cancelling the save
            ' discards it.
            StrScript = ExpertisApp.ExecuteTask(Of List(Of DataProcsViews), String)(New Task(Of List(Of DataProcsViews), String)(AddressOf XSDToXML.GenerateScripts), FrmScripts.StDataScripts)
            Dim strAbrirSql As String
            Dim objSave As SaveFileDialog
            Dim objStreamWriter As StreamWriter

            objSave = New SaveFileDialog
            objSave.Title = "Guardar Fichero Script"
            objSave.Filter = "Microsoft SQL Query File(*.sql)|*.sql"

            If objSave.ShowDialog() = DialogResult.OK Then
                'Si existiera algún fichero de extension sql del directorio seleccionado lo borramos
                If File.Exists(objSave.FileName) Then File.Delete(objSave.FileName)
                'Escribimos en el fichero
                objStreamWriter = New StreamWriter(objSave.FileName, True)
                objStreamWriter.Write(StrScript)
                objStreamWriter.Close()
                strAbrirSql = "Se generó el fichero script: |.|¿Desea Abrirlo?"
                'Verifico si se desea Abrir el fichero Script.
                If ExpertisApp.GenerateMessage(strAbrirSql, MessageBoxButtons.YesNo, MessageBoxIcon.Information, objSave.FileName, Chr(13) & Chr(10)) = DialogResult.Yes Then
                    ' Opens the .sql file with whatever program Windows associates with that
                    ' extension.
                    System.Diagnostics.Process.Start(objSave.FileName)
                End If
            End If
        End If
    End Sub

    ' Permite generar la plantilla XML a partir de un fichero XSD y sus correspondientes relaciones
    Private Sub Accion_GenerarPlantillaXMLDesdeXSD()
        Dim strMessage As String
        Dim objSave As OpenFileDialog
        Dim blnRes As Boolean
        Dim objDataGenPlanXML As DataGenPlanXML

        ' The confirmation comes first because generation replaces the model's existing
        ' template.
        strMessage = "Si lleva a cabo este proceso, la plantilla existente en este modelo se borrará.|¿Desea continuar?"
        If ExpertisApp.GenerateMessage(strMessage, MessageBoxButtons.YesNo, MessageBoxIcon.Question, Chr(13) & Chr(10)) = DialogResult.Yes Then
            ' Obtenemos la ruta del fchero desde donde hemos de importar los datos.
            objSave = New OpenFileDialog
            objSave.CheckFileExists = True
            objSave.CheckPathExists = True
            objSave.DefaultExt = ".xsd"
            objSave.Filter = "Ficheros Esquema XML(*.XSD)|*.xsd"
            objSave.Title = "Seleccione un fichero XSD"
            objSave.Multiselect = False
            objSave.InitialDirectory = "Desktop"
            If objSave.ShowDialog() = DialogResult.OK Then
                ' Needs a current header row, since IDModelo is read from CurrentRow.
                objDataGenPlanXML = New DataGenPlanXML(New Parametro().RutaFicherosHacienda(), objSave.FileName, Me.CurrentRow("IDModelo"))
                blnRes = ExpertisApp.ExecuteTask(Of DataGenPlanXML, Boolean)(New Task(Of DataGenPlanXML, Boolean)(AddressOf XSDToXML.GenerarPlantillaXML), objDataGenPlanXML)
                ' A False result shows no message and leaves the grid as it was. The requery
                ' runs only on success, so the new template is loaded from the database.
                If blnRes Then
                    ExpertisApp.GenerateMessage("Se ha generado la plantilla del fichero: |", MessageBoxButtons.OK, MessageBoxIcon.Information, objSave.FileName)
                    Me.Requery.InvokeOnClick()
                End If
            End If
        End If
    End Sub

    ' Cargar Datatable que contendrá los filtros del formulario 
    Private Sub LoadDtForm()
        ' Same Text/Value layout as the other combo sources, matching the
        ' DisplayMember/ValueMember set in the designer.
        MDtFiltros.Columns.Add("Text", GetType(String))
        MDtFiltros.Columns.Add("Value", GetType(String))
    End Sub

    ' ****** Configurar Formulario/Combobox/Datatables
    ' Cargar Consulta de Campos Tabla
    Private Sub ConfigGrid()
        ' Expresion starts with the database-field dropdown. GrdDatosPlantilla_EditingCell
        ' swaps its type and source per row later.
        Me.GrdDatosPlantilla.Columns("Expresion").DropDown = Me.GrdDatosPlantilla.DropDowns("DrpCamposBD")
        Me.GrdDatosPlantilla.Columns("Expresion").DropDown.SetDataBinding(CargarCamposBD(), Nothing)
    End Sub

    ' Permite cargar datos relativos al tipo de modelo (salida) en que nos encontramos
    Private Sub ConfigForm()
        ' A null TipoSalida becomes 0. If 0 matches none of the cases, the column layout from
        ' the previous model stays in place.
        Select Case Nz(Me.CurrentRow("TipoSalida"), 0)
            Case enumTipoSalidaFicheroDeclaracion.NoXML
                Me.GrdDatosPlantilla.Columns("Pagina").Caption = "Pagina"
                ' In sequential (non-XML) output, Posicion is edited by hand. The XML-only
                ' settings below are hidden and locked.
                Me.GrdDatosPlantilla.Columns("Posicion").Visible = True
                Me.GrdDatosPlantilla.Columns("Posicion").EditType = Janus.Windows.GridEX.EditType.TextBox
                Me.GrdDatosPlantilla.Columns("PaginaPadre").Visible = False
                Me.GrdDatosPlantilla.Columns("NombreCampo").Visible = False
                Me.GrdDatosPlantilla.Columns("PaginaPadre").EditType = Janus.Windows.GridEX.EditType.NoEdit
                Me.GrdDatosPlantilla.Columns("NombreCampo").EditType = Janus.Windows.GridEX.EditType.NoEdit
                Me.GrdDatosPlantilla.Columns("IDSub").EditType = Janus.Windows.GridEX.EditType.NoEdit
                Me.GrdDatosPlantilla.Columns("IDSub").Visible = False
                Me.GrdDatosPlantilla.Columns("FiltroFactura").EditType = Janus.Windows.GridEX.EditType.NoEdit
                Me.GrdDatosPlantilla.Columns("FiltroFactura").Visible = False
                Me.GrdDatosPlantilla.Columns("FiltroPeriodo").EditType = Janus.Windows.GridEX.EditType.NoEdit
                Me.GrdDatosPlantilla.Columns("FiltroPeriodo").Visible = False

                Me.GrdDatosPlantilla.Columns("Pagina").Width = 55
                Me.GrdDatosPlantilla.Columns("PaginaPadre").Width = 55
                Me.GrdDatosPlantilla.Columns("CampoAtributoXML").Visible = False
                Me.GrdDatosPlantilla.Columns("ValorAtributoXML").Visible = False
                ' requisitos de modelo347 2010v2
                Me.GrdDatosPlantilla.Columns("OcultarConNulos").Visible = False
                Me.GrdDatosPlantilla.Columns("OcultarConNulos").EditType = Janus.Windows.GridEX.EditType.NoEdit
            Case enumTipoSalidaFicheroDeclaracion.XMLOnlyData ' XML Solo Datos
                ' In XML data-only output, neither Posicion nor Longitud is used, so both are
                ' hidden and read-only.
                Me.GrdDatosPlantilla.Columns("Pagina").Caption = "Pagina"
                ' El campo Posición no se utilizará en la generación
                Me.GrdDatosPlantilla.Columns("Posicion").Visible = False
                Me.GrdDatosPlantilla.Columns("Longitud").Visible = False
                Me.GrdDatosPlantilla.Columns("Posicion").EditType = Janus.Windows.GridEX.EditType.NoEdit
                Me.GrdDatosPlantilla.Columns("Longitud").EditType = Janus.Windows.GridEX.EditType.NoEdit

                Me.GrdDatosPlantilla.Columns("PaginaPadre").Visible = False
                Me.GrdDatosPlantilla.Columns("NombreCampo").Visible = False
                Me.GrdDatosPlantilla.Columns("PaginaPadre").EditType = Janus.Windows.GridEX.EditType.NoEdit
                Me.GrdDatosPlantilla.Columns("NombreCampo").EditType = Janus.Windows.GridEX.EditType.NoEdit
                Me.GrdDatosPlantilla.Columns("IDSub").EditType = Janus.Windows.GridEX.EditType.NoEdit
                Me.GrdDatosPlantilla.Columns("IDSub").Visible = False
                Me.GrdDatosPlantilla.Columns("FiltroPeriodo").EditType = Janus.Windows.GridEX.EditType.NoEdit
                Me.GrdDatosPlantilla.Columns("FiltroPeriodo").Visible = False
                Me.GrdDatosPlantilla.Columns("FiltroFactura").EditType = Janus.Windows.GridEX.EditType.NoEdit
                Me.GrdDatosPlantilla.Columns("FiltroFactura").Visible = False
                Me.GrdDatosPlantilla.Columns("CampoAtributoXML").Visible = False
                Me.GrdDatosPlantilla.Columns("ValorAtributoXML").Visible = False
                ' requisitos de modelo347 2010v2
                Me.GrdDatosPlantilla.Columns("OcultarConNulos").Visible = False
                Me.GrdDatosPlantilla.Columns("OcultarConNulos").EditType = Janus.Windows.GridEX.EditType.NoEdit
            Case enumTipoSalidaFicheroDeclaracion.XMLCompleto
                ' In full XML output, the Pagina column holds a node path, so its caption
                ' changes to "Nodo". The parent-node, attribute and filter columns become
                ' editable.
                Me.GrdDatosPlantilla.Columns("Pagina").Caption = "Nodo"
                Me.GrdDatosPlantilla.Columns("Posicion").Visible = False
                Me.GrdDatosPlantilla.Columns("Posicion").EditType = Janus.Windows.GridEX.EditType.NoEdit
                Me.GrdDatosPlantilla.Columns("Longitud").Visible = True
                Me.GrdDatosPlantilla.Columns("Longitud").EditType = Janus.Windows.GridEX.EditType.TextBox
                Me.GrdDatosPlantilla.Columns("PaginaPadre").Visible = True
                Me.GrdDatosPlantilla.Columns("NombreCampo").Visible = True
                Me.GrdDatosPlantilla.Columns("PaginaPadre").EditType = Janus.Windows.GridEX.EditType.TextBox
                Me.GrdDatosPlantilla.Columns("NombreCampo").EditType = Janus.Windows.GridEX.EditType.TextBox
                Me.GrdDatosPlantilla.Columns("IDSub").EditType = Janus.Windows.GridEX.EditType.TextBox
                Me.GrdDatosPlantilla.Columns("IDSub").Visible = True
                Me.GrdDatosPlantilla.Columns("FiltroFactura").EditType = Janus.Windows.GridEX.EditType.CheckBox
                Me.GrdDatosPlantilla.Columns("FiltroFactura").Visible = True
                Me.GrdDatosPlantilla.Columns("FiltroPeriodo").EditType = Janus.Windows.GridEX.EditType.CheckBox
                Me.GrdDatosPlantilla.Columns("FiltroPeriodo").Visible = True
                Me.GrdDatosPlantilla.Columns("Pagina").Width = 100
                Me.GrdDatosPlantilla.Columns("PaginaPadre").Width = 100
                Me.GrdDatosPlantilla.Columns("CampoAtributoXML").Visible = True
                Me.GrdDatosPlantilla.Columns("ValorAtributoXML").Visible = True
                ' requisitos de modelo347 2010v2
                Me.GrdDatosPlantilla.Columns("OcultarConNulos").Visible = True
                Me.GrdDatosPlantilla.Columns("OcultarConNulos").EditType = Janus.Windows.GridEX.EditType.CheckBox
        End Select
        ' The CampoLectura column is shown and editable only for models marked for file
        ' reading.
        Select Case Me.CurrentRow("LecturaFichero")
            Case True
                Me.GrdDatosPlantilla.Columns("CampoLectura").Visible = True
                Me.GrdDatosPlantilla.Columns("CampoLectura").EditType = Janus.Windows.GridEX.EditType.TextBox
            Case False
                Me.GrdDatosPlantilla.Columns("CampoLectura").Visible = False
                Me.GrdDatosPlantilla.Columns("CampoLectura").EditType = Janus.Windows.GridEX.EditType.NoEdit
        End Select

        ' Eliminar Botones Acciones que no se usarán de cara a este Mantenimiento
        NewRow.Visible = Janus.Windows.UI.InheritableBoolean.False
        Delete.Visible = Janus.Windows.UI.InheritableBoolean.False
        Print.Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    ' Cargar Valores por Defecto del Datatable en base a determinados Controles que hacen 
    ' función de parámetros del formulario/modelo
    Private Sub LoadDefaultValues()
        Dim Dt As DataTable
        Dim ArrRows() As DataRow
        Dim intPos As Integer
        Dim StrPagina As String

        ' These column defaults fill every new grid row. They are recalculated after each add
        ' or update, and after each filter change, so the next new line continues from the
        ' latest data.
        Me.GrdDatosPlantilla.Columns("PaginaActiva").DefaultValue = True
        Me.GrdDatosPlantilla.Columns("TipoDato").DefaultValue = 1
        Me.GrdDatosPlantilla.Columns("Tipo").DefaultValue = 2
        Me.GrdDatosPlantilla.Columns("Importe").DefaultValue = 0
        ' New lines are linked to the current model through IDTipoFichero.
        Me.GrdDatosPlantilla.Columns("IDTipoFichero").DefaultValue = Me.CurrentRow("IDModelo")
        Me.GrdDatosPlantilla.Columns("RutaFichero").DefaultValue = Me.TxtRutaFichero.Text & String.Empty
        Me.GrdDatosPlantilla.Columns("RutaPrograma").DefaultValue = Me.TxtRutaPrograma.Text & String.Empty
        Me.GrdDatosPlantilla.Columns("GenerarFichero").DefaultValue = Me.ChkFichero.Checked
        Me.GrdDatosPlantilla.Columns("Impresion").DefaultValue = Me.ChkLectura.Checked
        Me.GrdDatosPlantilla.Columns("Tiposalida").DefaultValue = Me.CurrentRow("TipoSalida")
        Me.GrdDatosPlantilla.Columns("FiltroFactura").DefaultValue = False
        Me.GrdDatosPlantilla.Columns("FiltroPeriodo").DefaultValue = False
        Dt = Me.GrdDatosPlantilla.DataSource
        If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
            If Me.CurrentRow("TipoSalida") = enumTipoSalidaFicheroDeclaracion.XMLCompleto Then
                ' In full XML output, the "last" line is the highest Numero across all nodes,
                ' with ties broken by Pagina and then Posicion.
                ArrRows = Dt.Select("", "Numero DESC, Pagina DESC, Posicion DESC")
                If ArrRows.Length > 0 Then
                    ' Takes the number after the last dot of Pagina. For example, "2.1.3"
                    ' gives intPos = 3. With no dot, the whole value is used, so "5" gives 5.
                    ' That last segment must convert to an integer.
                    intPos = CInt(Strings.Right(CStr(ArrRows(0)("Pagina")), CStr(ArrRows(0)("Pagina")).Length - (CStr(ArrRows(0)("Pagina")).LastIndexOf(".") + 1)))
                    ' The prefix up to and including the last dot, e.g. "2.1." from "2.1.3",
                    ' or "" when there is no dot. Combined with intPos + 1 the default becomes
                    ' "2.1.4", a sibling node.
                    StrPagina = Strings.Left(CStr(ArrRows(0)("Pagina")), CStr(ArrRows(0)("Pagina")).LastIndexOf(".") + 1)
                    Me.GrdDatosPlantilla.Columns("Pagina").DefaultValue = StrPagina & intPos + 1
                    ' The new sibling keeps the same parent node as the last line.
                    Me.GrdDatosPlantilla.Columns("PaginaPadre").DefaultValue = ArrRows(0)("PaginaPadre")
                    ' Decenas para poder introducir elementos a lo largo de las dos cifras iniciales.
                    Me.GrdDatosPlantilla.Columns("Numero").DefaultValue = ArrRows(0)("Numero") + 10
                    ' Si existe un valor para la longitud, se utiliza, sino, se calcula. Requisito calculado solo en caso de secuenciales.
                    Me.GrdDatosPlantilla.Columns("Longitud").DefaultValue = IIf(Me.CurrentRow("TipoSalida") = enumTipoSalidaFicheroDeclaracion.NoXML, 1, 0)
                    Me.GrdDatosPlantilla.Columns("Posicion").DefaultValue = IIf(Me.CurrentRow("TipoSalida") = enumTipoSalidaFicheroDeclaracion.NoXML, ArrRows(0)("Posicion") + Nz(ArrRows(0)("Longitud"), 0), 0)
                End If
            Else
                ' Uses the Pagina of the table's last row in storage order, then picks that
                ' page's highest Numero. The page value is placed inside quotes in the filter
                ' expression.
                ArrRows = Dt.Select("Pagina = '" & Dt.Rows(Dt.Rows.Count - 1)("Pagina") & "'", "Numero DESC, Pagina DESC, Posicion DESC")
                If ArrRows.Length > 0 Then
                    Me.GrdDatosPlantilla.Columns("Pagina").DefaultValue = ArrRows(0)("Pagina")
                    ' Decenas para poder introducir elementos a lo largo de las dos cifras iniciales.
                    Me.GrdDatosPlantilla.Columns("Numero").DefaultValue = ArrRows(0)("Numero") + 10
                    ' Si existe un valor para la longitud, se utiliza, sino, se calcula. Requisito calculado solo en caso de secuenciales.
                    Me.GrdDatosPlantilla.Columns("Longitud").DefaultValue = IIf(Me.CurrentRow("TipoSalida") = enumTipoSalidaFicheroDeclaracion.NoXML, 1, 0)
                    ' For sequential files, the next field starts where the last one ends. For
                    ' example, Posicion 15 with Longitud 5 gives 20. A null Longitud counts as
                    ' 0.
                    Me.GrdDatosPlantilla.Columns("Posicion").DefaultValue = IIf(Me.CurrentRow("TipoSalida") = enumTipoSalidaFicheroDeclaracion.NoXML, ArrRows(0)("Posicion") + Nz(ArrRows(0)("Longitud"), 0), 0)
                End If
            End If
        Else
            ' With no template lines yet, the model comes from the selector and numbering
            ' starts at page 1, Numero 10.
            Me.GrdDatosPlantilla.Columns("IDTipoFichero").DefaultValue = Me.AdvModelo.Value
            Me.GrdDatosPlantilla.Columns("Pagina").DefaultValue = 1
            Me.GrdDatosPlantilla.Columns("Numero").DefaultValue = 10
            ' Si existe un valor para la longitud, se utiliza, sino, se calcula. Requisito calculado solo en caso de secuenciales.
            Me.GrdDatosPlantilla.Columns("Longitud").DefaultValue = IIf(Me.CurrentRow("TipoSalida") = enumTipoSalidaFicheroDeclaracion.NoXML, 1, 0)
            Me.GrdDatosPlantilla.Columns("Posicion").DefaultValue = IIf(Me.CurrentRow("TipoSalida") = enumTipoSalidaFicheroDeclaracion.NoXML, 1, 0)
        End If
        If Me.CurrentRow("TipoSalida") = enumTipoSalidaFicheroDeclaracion.NoXML OrElse Nz(Me.CurrentRow("TipoSalida"), 0) = enumTipoSalidaFicheroDeclaracion.XMLOnlyData Then
            ' Only the first group is removed before regrouping by Pagina. This keeps exactly
            ' one Pagina group, provided there was at most one group before.
            If CType(Me.GrdDatosPlantilla.RootTable.Groups, Janus.Data.JanusCollectionBase).Count > 0 Then
                ' Si existe un grupo, lo eliminamos, no queremos agrupar aquí, permitiendo un mejor filtrado.
                Me.GrdDatosPlantilla.RootTable.Groups.Remove(Me.GrdDatosPlantilla.RootTable.Groups(0))
            End If
            Dim grupoPagina As New Janus.Windows.GridEX.GridEXGroup
            grupoPagina.Column = Me.GrdDatosPlantilla.Columns("Pagina")
            Me.GrdDatosPlantilla.RootTable.Groups.Add(grupoPagina)

            ' The structure view button is shown only in the full XML branch below.
            Me.BtnEstructura.Visible = False
        Else
            If CType(Me.GrdDatosPlantilla.RootTable.Groups, Janus.Data.JanusCollectionBase).Count > 0 Then
                ' Si existe un grupo, lo eliminamos, no queremos agrupar aquí, permitiendo un mejor filtrado.
                Me.GrdDatosPlantilla.RootTable.Groups.Remove(Me.GrdDatosPlantilla.RootTable.Groups(0))
            End If
            Me.BtnEstructura.Visible = True
        End If

    End Sub

    ' Cargar Filtros del formulario
    Private Sub LoadDtFiltros()
        Dim Row, Row2, Row3 As DataRow
        Dim Dt As DataTable
        Dim ArrRows() As DataRow
        Dim StrPag As String = String.Empty

        ' Vaciar Combo y recargarlo en cada Row_Change sobre la cabecera
        Me.MDtFiltros.Rows.Clear()
        Row = Me.MDtFiltros.NewRow
        Row("Text") = "Sin Filtro"
        ' The negative values and 0 are fixed codes that FiltrarGrid checks for. Page numbers
        ' from the template must not collide with them.
        Row("Value") = -1
        Me.MDtFiltros.Rows.Add(Row)
        Row = Me.MDtFiltros.NewRow
        Row("Text") = "Ver Sólo Tipo Texto"
        Row("Value") = 0
        Me.MDtFiltros.Rows.Add(Row)
        Row = Me.MDtFiltros.NewRow
        Row("Text") = "Ver Sólo Tipo Datos Tabla General"
        Row("Value") = -2
        Me.MDtFiltros.Rows.Add(Row)
        Row = Me.MDtFiltros.NewRow
        Row("Text") = "Ver Sólo Tipo Datos Presentación"
        Row("Value") = -3
        Me.MDtFiltros.Rows.Add(Row)
        If Nz(Me.CurrentRow("TipoSalida"), 0) = enumTipoSalidaFicheroDeclaracion.NoXML OrElse Nz(Me.CurrentRow("TipoSalida"), 0) = enumTipoSalidaFicheroDeclaracion.XMLOnlyData Then
            ' Page entries are added only when MDtGrid is set. Sorting by Pagina places equal
            ' pages next to each other, so comparing with the previous page alone is enough to
            ' add each page only once.
            If Me.MDtGrid IsNot Nothing Then
                ArrRows = Me.MDtGrid.Select("", "Pagina")
                For Each Row2 In ArrRows
                    If StrPag <> Row2("Pagina") Then
                        StrPag = Row2("Pagina")
                        Row3 = Me.MDtFiltros.NewRow
                        Row3("Text") = "Página: " & Row2("Pagina")
                        Row3("Value") = Row2("Pagina")
                        Me.MDtFiltros.Rows.Add(Row3)
                    End If
                Next
            End If
        ElseIf Nz(Me.CurrentRow("TipoSalida"), 0) = enumTipoSalidaFicheroDeclaracion.XMLCompleto Then
            Row3 = Me.MDtFiltros.NewRow
            Row3("Text") = "Ver Sólo Tipo Encabezados XML"
            Row3("Value") = -4
            Me.MDtFiltros.Rows.Add(Row3)
            ' Llamada a obtener los filtros del combo, se hace Asíncronamente
            Dt = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf FicherosModeloDetalle.GetFiltrosFicheroModelo, CStr(Me.CurrentRow("IDModelo")))
            If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
                For Each Row4 As DataRow In Dt.Select()
                    Row2 = Me.MDtFiltros.NewRow
                    Row2("Text") = "Página: " & Row4("Text")
                    Row2("Value") = Row4("Value")
                    Me.MDtFiltros.Rows.Add(Row2)
                Next
            End If
        End If
        ' The combo is rebound and reset to "Sin Filtro" (-1). That value change makes
        ' CmbFiltrarPag_ValueChanged show the full template.
        Me.MDtFiltros.AcceptChanges()
        Me.CmbFiltrarPag.DataSource = Me.MDtFiltros
        Me.CmbFiltrarPag.Value = CStr(-1)
    End Sub

    ' Configurar las acciones en especifico para siertos modelos.
    Private Sub ConfigActions()
        ' The "Administrar Inmuebles" action is available only for models "347" and "347G";
        ' every other model hides it.
        If Me.CurrentRow("IDModelo") = "347" Or Me.CurrentRow("IDModelo") = "347G" Then
            Me.ExecuteActions.Commands("Administrar Inmuebles").Visible = Janus.Windows.UI.InheritableBoolean.True
        Else
            Me.ExecuteActions.Commands("Administrar Inmuebles").Visible = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub

    ' Acción que permite acceder a inmuebles para el modelo 347
    Private Sub AdministrarInmuebles()
        ExpertisApp.OpenForm("INMCAB", Nothing)
    End Sub

    ' Ver Fichero
    Private Sub VerFichero()
        Dim Fichero As FrmVerFichero

        Fichero = New FrmVerFichero
        Fichero.Text &= Me.CurrentRow("IDModelo")
        ' Reads the folder from the first row bound to the grid, so the grid must hold at
        ' least one line.
        Fichero.RutaFicheros = CStr(CType(Me.GrdDatosPlantilla.DataSource, DataTable).Rows(0)("RutaFichero"))
        Fichero.ShowDialog()
    End Sub

    ' Acceso a Definición Fichero
    Private Sub DefinicionFichero()
        ExpertisApp.OpenForm("GRDFICHMOD", Nothing)
    End Sub

    ' Acceso a Parámetros del Fichero
    Private Sub ParametrosFichero()
        Dim FrmParametrosFichero As frmMtoFicheroParametros

        FrmParametrosFichero = New frmMtoFicheroParametros
        FrmParametrosFichero.IDModelo = Me.CurrentRow("IDModelo")
        FrmParametrosFichero.ShowDialog()
    End Sub

    ' Acceso a Declaraciones Modelo
    Private Sub DeclaracionesModelo()
        Dim FicherosModelo As FicherosModelo = New FicherosModelo
        Dim Dt As DataTable

        Dt = FicherosModelo.SelOnPrimaryKey(Me.CurrentRow("IDModelo"))
        ' Only models whose Declaracion flag is set may open the declarations screen.
        If Dt.Rows(0)("Declaracion") Then
            ExpertisApp.OpenForm("MNTOFICHDECLA", New FilterItem("IDModelo", FilterOperator.Equal, Me.CurrentRow("IDModelo")))
        Else
            ExpertisApp.GenerateMessage("El Modelo Seleccionado no es de Declaración. No se puede manejar este modelo en el mantenimiento de Declaraciones.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ' Copiado de Datos desde Otro Modelo
    Private Sub CopiarPlantillaModelo()
        Dim FrmCopiarPlantilla As FrmCopiarPlantilla
        Dim objData As Cyrinex.Expertis.Business.Ficheros.FicherosModeloDetalle.DataCopiarPlantillaModelo

        FrmCopiarPlantilla = New FrmCopiarPlantilla()
        FrmCopiarPlantilla.IDModeloOrigen = Me.CurrentRow("IDModelo")
        FrmCopiarPlantilla.DescModeloOrigen = Me.ULblDescModelo.Text
        If FrmCopiarPlantilla.ShowDialog() = DialogResult.OK Then
            objData = New Cyrinex.Expertis.Business.Ficheros.FicherosModeloDetalle.DataCopiarPlantillaModelo(FrmCopiarPlantilla.IDModeloOrigen, FrmCopiarPlantilla.IDModeloDestino)
            ' After copying, the form moves to the destination model so the copied lines are
            ' loaded and shown.
            ExpertisApp.ExecuteTask(Of Business.Ficheros.FicherosModeloDetalle.DataCopiarPlantillaModelo)(AddressOf Business.Ficheros.FicherosModeloDetalle.CopiarPlantillasModelo, objData)
            ExpertisApp.GenerateMessage("Se han copiado las lineas de la plantilla de origen:| a la plantilla de destino:|.", MessageBoxButtons.OK, MessageBoxIcon.Information, FrmCopiarPlantilla.IDModeloOrigen, FrmCopiarPlantilla.IDModeloDestino)
            Me.GotoRecord(DataProviderActions.GoAny, New FilterItem("IDModelo", FilterOperator.Equal, FrmCopiarPlantilla.IDModeloDestino), Nothing)
        End If
    End Sub

    ' Permite exportar la plantilla actual a Excel
    Private Sub ExportarPlantillaExcel()
        Dim Dt As DataTable = Me.GrdDatosPlantilla.DataSource

        ' Exports whatever is bound to the grid, so an active filter limits the export. An
        ' empty grid exports nothing and shows no prompt.
        If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 AndAlso ExpertisApp.GenerateMessage("¿Desea exportar la plantilla actual a excel?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Util.DataTableToExcel(Dt)
        End If
    End Sub

    ' Carga Ayuda Modelos
    Private Sub CargarAyuda()
        Dim Ayuda As FrmAyuda

        Ayuda = New FrmAyuda
        Ayuda.ShowDialog()
    End Sub

    ' Cargar Datos Tipo Fichero
    Private Sub CargarDatosTipoFichero(ByVal TipoModelo As String)
        Dim Dt As DataTable

        ' The default output folder is built from the model ID. It is set even if the model
        ' lookup below fails.
        Me.TxtRutaFichero.Text = "C:\AEAT\" & TipoModelo
        Dt = New FicherosModelo().SelOnPrimaryKey(TipoModelo)
        If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
            ' The header's output type follows the model definition, and the defaults are
            ' recalculated for it.
            Me.CurrentRow.Item("TipoSalida") = Dt.Rows(0)("TipoSalida")
            Me.TxtRutaPrograma.Text = String.Empty
            LoadDefaultValues()
        Else
            ExpertisApp.GenerateMessage("El Modelo no ha sido configurado con un tipo correspondiente.|Por favor revise el mantenimiento de tipos de Ficheros.", MessageBoxButtons.OK, MessageBoxIcon.Warning, Chr(13) & Chr(10))
            ' An unknown model clears the selector so no unconfigured model stays selected.
            Me.AdvModelo.Value = Nothing
            AdvModelo.Text = String.Empty
        End If
    End Sub

    ' Filtrar Grid
    Private Sub FiltrarGrid(ByVal StrPagFiltro As String)
        Dim strFiltro As String
        Dim Dt As DataTable
        Dim Row As DataRow
        Dim strPlantilla As String

        ' The -1 code binds the full table back. Every other code binds a new table with the
        ' same schema that holds copies of the matching rows.
        If Not Me.GrdDatosPlantilla.DataSource Is Nothing Then
            If StrPagFiltro <> CStr(-1) Then
                Dt = Me.MDtGrid.Clone
                ' Any value other than the fixed codes is taken to be a page.
                If StrPagFiltro <> CStr(0) AndAlso StrPagFiltro <> CStr(-2) AndAlso StrPagFiltro <> CStr(-3) AndAlso StrPagFiltro <> CStr(-4) Then
                    If Me.CurrentRow("TipoSalida") = enumTipoSalidaFicheroDeclaracion.NoXML OrElse Me.CurrentRow("TipoSalida") = enumTipoSalidaFicheroDeclaracion.XMLOnlyData Then
                        strFiltro = "Pagina = '" & StrPagFiltro & "'"
                    Else
                        ' Por página o página padre (Cabecera/detalle)
                        strFiltro = "Pagina = '" & StrPagFiltro & "' OR PaginaPadre = '" & StrPagFiltro & "'"
                    End If
                    For Each Row In Me.MDtGrid.Select(strFiltro)
                        ' ItemArray copies values, so edits made while filtered change this
                        ' copy, not MDtGrid.
                        Dt.Rows.Add(Row.ItemArray)
                    Next
                Else
                    Select Case StrPagFiltro
                        ' Por Texto
                        Case CStr(0)
                            ' The codes filter by the Tipo of a line. -4 (XML headers) is
                            ' offered only for full XML models.
                            strPlantilla = "Tipo = '" & enumtbTipoDeclaracion.Texto & "'"
                            ' Por Datos Tabla General
                        Case CStr(-2)
                            strPlantilla = "Tipo = '" & enumtbTipoDeclaracion.DatosTablaGen & "'"
                            ' Por Datos Presentacion
                        Case CStr(-3)
                            strPlantilla = "Tipo = '" & enumtbTipoDeclaracion.DatosPresentacion & "'"
                            ' Por encabezados XML
                        Case CStr(-4)
                            strPlantilla = "Tipo = '" & enumtbTipoDeclaracion.EncabezadoXML & "'"
                    End Select

                    For Each Row In Me.MDtGrid.Select(strPlantilla)
                        Dt.Rows.Add(Row.ItemArray)
                    Next
                End If
                ' The copied rows become Unchanged, so the copy itself does not count as an
                ' edit.
                Dt.AcceptChanges()
                ' Edit events are rebound to whichever table is being shown, so the base form
                ' tracks changes on the table actually in use.
                Me.BindEditEvents(Dt)
                Me.GrdDatosPlantilla.DataSource = Dt
            Else
                ' Vista de Datos Completa
                If Not Me.MDtGrid Is Nothing AndAlso Me.MDtGrid.Rows.Count > 0 Then
                    Me.BindEditEvents(Me.MDtGrid)
                    Me.GrdDatosPlantilla.DataSource = Me.MDtGrid
                    Me.GrdDatosPlantilla.Row = 0
                End If
            End If
        End If
    End Sub

    ' Permite cargar el combo CmbCamposBD
    Private Function CargarCamposBD() As DataTable
        Dim DtBD As DataTable
        Dim Dt As DataTable
        Dim Row As DataRow
        Dim Campo As DataColumn

        Dt = New DataTable
        Dt.Columns.Add("Text", GetType(String))
        Dt.Columns.Add("Value", GetType(String))
        ' One entry per column of the parameter table, written as "{ColumnName}", e.g.
        ' "{Ejercicio}" for a column named Ejercicio.
        DtBD = New FicheroParametros().Filter()
        For Each Campo In DtBD.Columns
            Row = Dt.NewRow
            Row("Text") = "{" & Campo.ColumnName & "}"
            Row("Value") = "{" & Campo.ColumnName & "}"
            Dt.Rows.Add(Row)
        Next
        Dt.AcceptChanges()
        Return Dt
    End Function

    ' Permite cargar el combo Campospresentación
    Private Function CargarCamposPresentacion() As DataTable
        Dim Row As DataRow
        Dim Dt As DataTable

        Dt = New DataTable
        Dt.Columns.Add("Text", GetType(String))
        Dt.Columns.Add("Value", GetType(String))

        ' Código Administracón tributaria
        Row = Dt.NewRow
        Row("Text") = "[CodAdmon]"
        Row("Value") = "[CodAdmon]"
        Dt.Rows.Add(Row)

        ' Ejercicio
        Row = Dt.NewRow
        Row("Text") = "[Ejercicio]"
        Row("Value") = "[Ejercicio]"
        Dt.Rows.Add(Row)

        ' Periodo
        Row = Dt.NewRow
        Row("Text") = "[Periodo]"
        Row("Value") = "[Periodo]"
        Dt.Rows.Add(Row)

        ' Declaración Complementaria
        Row = Dt.NewRow
        Row("Text") = "[DeclaComplemen]"
        Row("Value") = "[DeclaComplemen]"
        Dt.Rows.Add(Row)

        ' Declaración Sustitutiva
        Row = Dt.NewRow
        Row("Text") = "[DeclaSustit]"
        Row("Value") = "[DeclaSustit]"
        Dt.Rows.Add(Row)

        ' Número Declaración Anterior 
        Row = Dt.NewRow
        Row("Text") = "[NumDeclaAnt]"
        Row("Value") = "[NumDeclaAnt]"
        Dt.Rows.Add(Row)

        Dt.AcceptChanges()
        Return Dt
    End Function

    ' ****** Grabar Actualizaciones del Usuario
    ' Actualizar datos del 1er registro (Posición = 1) del Grid
    Private Sub CheckGridChanges()
        Dim Dt, Dt2 As DataTable
        Dim ArrRows() As DataRow
        Dim Ficheros As FicherosModeloDetalle

        If Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Edit Then
            Dt = Me.GrdDatosPlantilla.DataSource
            Dt2 = Dt.GetChanges
            If Not Dt2 Is Nothing AndAlso Dt2.Rows.Count > 0 Then
                ArrRows = Dt2.Select("Posicion <=1", "", DataViewRowState.ModifiedCurrent)
                If ArrRows.Length > 0 Then
                    Me.CurrentRow.ItemArray = ArrRows(0).ItemArray
                Else
                    Ficheros = New FicherosModeloDetalle
                    Dt = Ficheros.Update(Dt)
                End If
            End If
        ElseIf Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Creating Then
            Me.GrdDatosPlantilla.Enabled = True
        End If
    End Sub

    ' Selección de registros para Grid
    Private Sub GetGridSource()
        Dim Dt As DataTable

        ' Binds the model's lines, even when the model has none, so no previous model's
        ' lines remain in the grid.
        Dt = New FicherosModeloDetalle().Filter(New FilterItem("IDTipoFichero", FilterOperator.Equal, Me.CurrentRow("IDModelo")), Nothing)
        If Not Dt Is Nothing Then Me.GrdDatosPlantilla.DataSource = Dt
    End Sub

    ' Activar Formulario
    Private Sub MntoFicheros_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Eliminar Botones Acciones que no se usarán de cara a este Mantenimiento
        NewRow.Visible = Janus.Windows.UI.InheritableBoolean.False
        Delete.Visible = Janus.Windows.UI.InheritableBoolean.False
        Print.Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    ' ****** Comprobación de Cambios sobre el Usuario
    ' Cargar Enumeraciones
    Private Sub MntoFicheros_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()
        LoadFormActions()
        ' LoadDtForm must run only once, because adding the same columns again to MDtFiltros
        ' throws.
        LoadDtForm()
        ConfigGrid()
    End Sub

    ' ****** Cargar Datos Nueva Búsqueda Efectuada 
    ' Cargar criterio de Búsqueda Realizado
    Private Sub MntoFicheros_Navigated(ByVal sender As Object, ByVal e As Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated
        ' The order matters. The grid source is loaded first, MDtGrid keeps the full table,
        ' the header folder is taken from it, ConfigForm sets the columns, the defaults and
        ' filter list then read the new data, and -1 shows the unfiltered view.
        GetGridSource()
        Me.MDtGrid = Me.GrdDatosPlantilla.DataSource
        ' The output folder shown in the header comes from the first template line. With no
        ' lines it is cleared.
        If Me.MDtGrid IsNot Nothing AndAlso Me.MDtGrid.Rows.Count > 0 Then
            Me.TxtRutaFichero.Text = Nz(Me.MDtGrid.Rows(0)("RutaFichero"), String.Empty)
        Else
            Me.TxtRutaFichero.Text = String.Empty
        End If
        ConfigForm()
        LoadDefaultValues()
        LoadDtFiltros()
        FiltrarGrid(-1)
        ConfigActions()
    End Sub

    ' Grabar la última fila pulsada antes de entrar en modo edición
    Private Sub MntoFicheros_RecordCanceling(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.RecordCanceling
        ' Saved before the base form reloads after a cancel, and restored in RecordCanceled.
        MIntRow = Me.GrdDatosPlantilla.Row
    End Sub

    Private Sub MntoFicheros_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.RecordUpdating
        MIntRow = Me.GrdDatosPlantilla.Row
    End Sub

    ' Redireccionar a la fila pulsada antes de entrar en modo Edición
    Private Sub MntoFicheros_RecordCanceled(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordCanceled
        ' The index is restored by position. If the number of rows changed, it may land on a
        ' different line.
        Me.GrdDatosPlantilla.Row = MIntRow
    End Sub

    Private Sub MntoFicheros_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordUpdated
        Me.GrdDatosPlantilla.Row = MIntRow
    End Sub

    Private Sub MntoFicheros_RecordStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordStateChanged
        ' Activar o desactivar combo dependiendo de edición o no (nuevo o visualizando)
        Me.CmbFiltrarPag.Enabled = IIf(Me.RecordsState = RecordsState.Edit, False, True)
    End Sub

    ' Definir Coloreado del Grid en base al Tipo de Campo
    Private Sub GrdDatosPlantilla_FormattingRow(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GrdDatosPlantilla.FormattingRow
        ' Rows with a Tipo not listed here keep the grid's default style.
        Select Case e.Row.Cells("Tipo").Value
            Case enumtbTipoDeclaracion.Texto
                e.Row.RowStyle = Me.GrdDatosPlantilla.FormatStyles("FmtTexto")
            Case enumtbTipoDeclaracion.DatosTablaGen
                e.Row.RowStyle = Me.GrdDatosPlantilla.FormatStyles("FmtDatosTb")
            Case enumtbTipoDeclaracion.DatosPresentacion
                e.Row.RowStyle = Me.GrdDatosPlantilla.FormatStyles("FmtDatosPresen")
            Case enumtbTipoDeclaracion.EncabezadoXML
                e.Row.RowStyle = Me.GrdDatosPlantilla.FormatStyles("FmtDatosEncabezadoXML")
        End Select
    End Sub

    ' Cargar Valores por Defecto
    Private Sub GrdDatosPlantilla_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdDatosPlantilla.RecordAdded, GrdDatosPlantilla.RecordUpdated
        ' Runs after both adds and updates, so the next new line is numbered from the last one
        ' entered.
        LoadDefaultValues()
    End Sub

    ' Realizar pertinentes cambios si así se requiere a nivel de columnas automaticamente
    Private Sub GrdDatosPlantilla_CellUpdated(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GrdDatosPlantilla.CellUpdated
        Select Case e.Column.Key
            Case "Tipo"
                ' The meaning of an expression depends on Tipo, so changing Tipo clears it.
                Me.GrdDatosPlantilla.SetValue("Expresion", String.Empty)
                ' For these Tipo codes, TipoDato is forced back to 1.
                If Me.GrdDatosPlantilla.GetValue("Tipo") = 16 OrElse Me.GrdDatosPlantilla.GetValue("Tipo") = 17 OrElse Me.GrdDatosPlantilla.GetValue("Tipo") = 23 OrElse Me.GrdDatosPlantilla.GetValue("Tipo") = 24 OrElse Me.GrdDatosPlantilla.GetValue("Tipo") = 22 Then
                    Me.GrdDatosPlantilla.SetValue("TipoDato", 1)
                End If
            Case "Pagina", "PaginaPadre"
                Dim strPagina As String
                Dim strPaginaPadre As String
                ' Si la cadena es diferente de nada entramos.
                If Length(Me.GrdDatosPlantilla.GetValue("Pagina")) > 0 Then
                    ' Formateamos al formato de punto para facilitar su ordenación y posterior cálculos.
                    strPagina = CStr(Me.GrdDatosPlantilla.GetValue("Pagina")).Replace(",", ".")
                    Me.GrdDatosPlantilla.SetValue("Pagina", strPagina)
                End If
                ' Si la cadena es diferente de nada entramos.
                If Length(Me.GrdDatosPlantilla.GetValue("PaginaPadre")) > 0 Then
                    ' Formateamos al formato de punto para facilitar su ordenación y posterior cálculos.
                    strPaginaPadre = CStr(Me.GrdDatosPlantilla.GetValue("PaginaPadre")).Replace(",", ".")
                    Me.GrdDatosPlantilla.SetValue("PaginaPadre", strPaginaPadre)
                End If
        End Select
    End Sub

    ' Gestionar tipos de campos a utilizar para los filtros, en base al paginado seleccionado
    Private Sub GrdDatosPlantilla_EditingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GrdDatosPlantilla.EditingCell
        ' Codes 9 and 8 share the DrpCamposBD dropdown but rebind it to a different list on
        ' every edit. The list shown therefore depends on the row's Tipo, and code 9 queries
        ' the parameter table each time.
        If e.Column.Key = "Expresion" AndAlso Me.GrdDatosPlantilla.GetValue("Tipo") = 9 Then
            e.Column.EditType = Janus.Windows.GridEX.EditType.MultiColumnCombo
            e.Column.DropDown = Me.GrdDatosPlantilla.DropDowns("DrpCamposBD")
            e.Column.DropDown.SetDataBinding(CargarCamposBD(), Nothing)
        ElseIf e.Column.Key = "Expresion" AndAlso Me.GrdDatosPlantilla.GetValue("Tipo") = 8 Then
            e.Column.EditType = Janus.Windows.GridEX.EditType.MultiColumnCombo
            e.Column.DropDown = Me.GrdDatosPlantilla.DropDowns("DrpCamposBD")
            e.Column.DropDown.SetDataBinding(CargarCamposPresentacion(), Nothing)
        Else
            ' Desactivar edición de tipo datos para los tipos Asteriscos(Texto) y BD
            If e.Column.Key = "Expresion" OrElse e.Column.Key = "TipoDato" Then
                ' For codes 16 and 22, both Expresion and TipoDato are read-only.
                If Me.GrdDatosPlantilla.GetValue("Tipo") = 16 OrElse Me.GrdDatosPlantilla.GetValue("Tipo") = 22 Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            If e.Column.Key = "Expresion" Then
                If Me.GrdDatosPlantilla.GetValue("Tipo") = 23 OrElse Me.GrdDatosPlantilla.GetValue("Tipo") = 24 Then
                    ' Codes 23 and 24 edit Expresion as text with an ellipsis button.
                    ' GrdDatosPlantilla_Click opens the text editor from that button.
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                    e.Column.EditType = Janus.Windows.GridEX.EditType.TextBox
                    e.Column.DropDown = Nothing
                    Exit Sub
                End If
            End If
            If e.Column.Key = "CampoAtributoXML" Then ' Campo atributo Xml
                'solo podran realizarse ediciciones para los Modelos 347 que se ha requerido
                If Me.GrdDatosPlantilla.GetValue("Tipo") <> 27 AndAlso Me.GrdDatosPlantilla.GetValue("Tipo") <> 11 AndAlso Me.GrdDatosPlantilla.GetValue("Tipo") <> 15 AndAlso Me.GrdDatosPlantilla.GetValue("Tipo") <> 16 AndAlso Me.GrdDatosPlantilla.GetValue("Tipo") <> 18 AndAlso Me.GrdDatosPlantilla.GetValue("Tipo") <> 19 Then
                    e.Cancel = True
                End If
            ElseIf e.Column.Key = "ValorAtributoXML" Then 'Valor del campo Atributo Xml
                'solo podran realizarse ediciciones para los Modelos 347 que se ha requerido
                If Me.GrdDatosPlantilla.GetValue("Tipo") <> 27 AndAlso Me.GrdDatosPlantilla.GetValue("Tipo") <> 11 AndAlso Me.GrdDatosPlantilla.GetValue("Tipo") <> 15 AndAlso Me.GrdDatosPlantilla.GetValue("Tipo") <> 16 AndAlso Me.GrdDatosPlantilla.GetValue("Tipo") <> 18 AndAlso Me.GrdDatosPlantilla.GetValue("Tipo") <> 19 Then
                    e.Cancel = True
                End If
            ElseIf e.Column.Key = "Expresion" Then
                ' EditType and DropDown are column-wide settings, so they are reset here.
                ' Otherwise a combo set up for a previous row would carry over.
                e.Column.EditType = Janus.Windows.GridEX.EditType.TextBox
                e.Column.DropDown = Nothing
            Else
                ' FiltroFactura is editable only for codes 18, 19, 11, 15, 13, 14, 21 and 20.
                If e.Column.Key = "FiltroFactura" AndAlso Me.GrdDatosPlantilla.GetValue("Tipo") <> 18 AndAlso Me.GrdDatosPlantilla.GetValue("Tipo") <> 19 AndAlso Me.GrdDatosPlantilla.GetValue("Tipo") <> 11 AndAlso Me.GrdDatosPlantilla.GetValue("Tipo") <> 15 AndAlso Me.GrdDatosPlantilla.GetValue("Tipo") <> 13 AndAlso Me.GrdDatosPlantilla.GetValue("Tipo") <> 14 AndAlso Me.GrdDatosPlantilla.GetValue("Tipo") <> 21 AndAlso Me.GrdDatosPlantilla.GetValue("Tipo") <> 20 Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    ' Comprobar si se ha pulsado el botón para visualizar placeholders
    Private Sub GrdDatosPlantilla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdDatosPlantilla.Click
        ' Only a click on a cell button reacts. Clicks anywhere else in the grid do nothing.
        Select Case Me.GrdDatosPlantilla.HitTest()
            ' Botón para definir/ver placeholders
            Case Janus.Windows.GridEX.GridArea.CellButton
                Dim ColHit As Janus.Windows.GridEX.GridEXColumn = Me.GrdDatosPlantilla.ColumnFromPoint()
                Dim FormText As FormularioTexto

                If Not IsNothing(ColHit) Then
                    Select Case ColHit.Key
                        Case "Expresion"
                            FormText = New FormularioTexto
                            ' No Crearemos estructura puesto que en el GirdWithTipo ya se contempla
                            FormText.CrearObservaciones = False
                            FormText.Texto = Me.GrdDatosPlantilla.GetValue("Expresion")
                            ' Cancelling the dialog keeps the previous expression. A null
                            ' result is stored as an empty string.
                            If FormText.ShowDialog() = DialogResult.OK Then Me.GrdDatosPlantilla.SetValue("Expresion", Nz(FormText.Texto, String.Empty))
                    End Select
                End If
        End Select
    End Sub

    ' Permite cargar datos por defecto cuando se tecleen datos sobre este dato concreto
    Private Sub AdvModelo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvModelo.Validated
        ' An empty selector value skips loading the model's defaults.
        If Length(Me.AdvModelo.Value) > 0 Then CargarDatosTipoFichero(Me.AdvModelo.Value)
    End Sub

    ' Recargar grid y campos coloreado de filas en base al tipo de paginado seleccionada
    Private Sub CmbFiltrarPag_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbFiltrarPag.ValueChanged
        ' The filter is applied first and the defaults are recalculated afterwards, from the
        ' rows now shown.
        FiltrarGrid(Me.CmbFiltrarPag.Value)
        LoadDefaultValues()
    End Sub

    Private Sub BtnRutaProg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRutaProg.Click
        Dim Row As DataRow
        Dim Dt As DataTable
        Dim ArrRows() As DataRow

        ' En principio lleva al programa principal. Le podemos añadir luego que lleve al que 
        ' necesitemos en cada modelo.
        If Me.ChkLectura.Checked Then
            Me.OpenDialog.FileName = "MIPF32.exe"
            Me.OpenDialog.Filter = "Archivo MIPF32 |MIPF32.exe"
            If Length(Me.TxtRutaPrograma.Text) = 0 Then
                Me.OpenDialog.InitialDirectory = "C:\"
            Else
                Me.OpenDialog.InitialDirectory = Me.TxtRutaPrograma.Text & String.Empty
            End If
            If Me.OpenDialog.ShowDialog = DialogResult.OK Then
                Me.TxtRutaPrograma.Text = Me.OpenDialog.FileName
                ' Actualizar con la ruta del programa
                Dt = Me.GrdDatosPlantilla.DataSource
                ArrRows = Dt.Select()
                For Each Row In ArrRows
                    ' Every row bound to the grid gets the same program path. Binding the
                    ' table again afterwards refreshes the grid.
                    Row("RutaPrograma") = Me.TxtRutaPrograma.Text
                Next
                Me.GrdDatosPlantilla.DataSource = Dt
            End If
        End If
    End Sub

    Private Sub BtnRutaFich_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRutaFich.Click
        Dim Row As DataRow
        Dim Dt As DataTable
        Dim ArrRows() As DataRow

        ' The dialog opens at the folder currently shown.
        Me.FolderDialog.SelectedPath = Me.TxtRutaFichero.Text
        If Me.FolderDialog.ShowDialog = DialogResult.OK Then
            Me.TxtRutaFichero.Text = Me.FolderDialog.SelectedPath
            ' Actualizar con la ruta del fichero
            Dt = Me.GrdDatosPlantilla.DataSource
            ArrRows = Dt.Select()
            For Each Row In ArrRows
                ' Every row bound to the grid gets the new folder, so all lines share one
                ' output path.
                Row("RutaFichero") = Me.TxtRutaFichero.Text
            Next
            Me.GrdDatosPlantilla.DataSource = Dt
        End If
    End Sub

    ''' <summary>
    ''' This handles both checkboxes, but only ChkFichero decides whether "Generar Modelo" is
    ''' enabled.
    ''' </summary>
    Private Sub ChkFichero_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkLectura.CheckedChanged, ChkFichero.CheckedChanged
        ' No se puede generar el fichero si no está marcado como de lectura 
        ' (La más correcta sería al revés, que no se pudiera marcar de lectura mientras no se haya generado, por las 
        ' modificaciones concretas que sufren pero lo poco que son, no es justificable el desarrollo que eso implicaría)
        Me.ExecuteActions.Commands("Generar Modelo").IsEnabled = Me.ChkFichero.Checked
    End Sub

    ' Ver Estructura Modelo
    Private Sub BtnEstructura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEstructura.Click
        Dim FrmEstructura As FrmEstructuraModelo

        FrmEstructura = New FrmEstructuraModelo
        FrmEstructura.IDModelo = Me.CurrentRow("IDModelo")
        If FrmEstructura.ShowDialog() = DialogResult.OK Then
            ' Setting the combo value raises ValueChanged, which filters the grid to the node
            ' chosen in the structure view.
            Me.CmbFiltrarPag.Value = FrmEstructura.IDPagina
        End If
    End Sub
End Class
