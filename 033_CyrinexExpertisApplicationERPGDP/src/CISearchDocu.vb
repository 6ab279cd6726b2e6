' Runs a document search form. On load it reads an external entity and a primary-key table from
' the form parameters, then adds toolbar actions for saving and printing, plus linking when an
' entity is given. QueryExecuting turns the active filter tab into an engine filter. On the
' property tab, when property criteria are given, it cancels the standard query and fills the grid
' itself, with one text column per matching property. Saving and printing both go through
' PreparaDocumentos, which sets a Correcto flag on each checked row; GuardarDocumentos and
' ImprimirDocumentos then act only on rows where that flag is True. Option Compare Text makes
' every string = and <> in this class case-insensitive, including the extension, column-name and
' path checks.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class CISearchDocu

    ''' <summary>
    ''' Caption of the toolbar action that links checked documents to the external entity.
    ''' </summary>
    Const cnVINCULAR As String = "Vincular a Origen"

#Region " Enumeraciones "
    ''' <summary>
    ''' Guardar and Imprimir are the actions PreparaDocumentos dispatches on and ComprobarFicheros
    ''' validates for. The alias member has the same value, 1001, so it passes every Imprimir
    ''' comparison.
    ''' </summary>
    Enum EnumAccion
        Guardar = 1000
        Imprimir = 1001
        ' The purchase order's "Imprimir Documento" (046) checks its items' documents for printing.
        vfrmPedidoCompraDocumentosAsociadosArticulo = Imprimir
    End Enum
#End Region

#Region " Declaraciones "

    ''' <summary>
    ''' Filled from the "Entidad" parameter. A non-empty value adds the link action and is sent with
    ''' the links.
    ''' </summary>
    Private mstrEntidadExterna As String = String.Empty

    ''' <summary>
    ''' Primary keys of the external entity's rows, passed unchanged to the linking task.
    ''' </summary>
    Private mdtPK As DataTable
    ''' <summary>
    ''' Rows with IDDocumento, IDPropiedad and Valor, sorted by IDPropiedad. AddColumnaPropiedad
    ''' fills it and DatosDocumentosConPropiedades reads property values from it.
    ''' </summary>
    Private mdtPropiedadValor As DataTable
    ''' <summary>
    ''' Grid column count captured on load, before any property columns exist. The property-tab
    ''' query removes every column past this index.
    ''' </summary>
    Private mintColumnsGrid As Integer

    ''' <summary>
    ''' Only files whose extension is in this list pass the print check; saving ignores it. Matching
    ''' is case-insensitive, so ".PDF" passes.
    ''' </summary>
    Private Extensiones() As String = {".txt", ".doc", ".pdf", ".docx", ".xls", ".xlsx"}

#End Region


#Region " Funciones Auxiliares "

    ''' <summary>
    ''' Runs after LoadFormParams, because the link action appears only if a non-empty entity was
    ''' read.
    ''' </summary>
    Private Sub LoadToolbarActions()
        FormActions.Add("Guardar Documentos", AddressOf PreparaGuardarDocumentos, ExpertisApp.GetIcon("disk_blue.ico"))
        FormActions.Add("Imprimir Documentos", AddressOf PreparaImprimirDocumentos, ExpertisApp.GetIcon("printer.ico"))
        If Len(mstrEntidadExterna) > 0 Then
            FormActions.Add(cnVINCULAR, AddressOf Vincular, ExpertisApp.GetIcon("data_ok.ico"))
        End If
    End Sub

    ''' <summary>
    ''' Params must be a Hashtable. If "Entidad" is absent, the entity stays empty and no link
    ''' action is added.
    ''' </summary>
    Private Sub LoadFormParams()
        If Not IsNothing(Params) Then
            Dim tbParams As Hashtable
            tbParams = CType(Params, Hashtable)
            mstrEntidadExterna = CStr(tbParams.Item("Entidad"))
            mdtPK = CType(tbParams.Item("dtPK"), DataTable)
        End If
    End Sub

    ''' <summary>
    ''' Builds the grid data when the property tab has criteria. First it fetches an empty table
    ''' with the view's schema. AddColumnaPropiedad then adds one string column per property and an
    ''' OR filter of matching document IDs. Finally it fetches those documents and copies each one
    ''' into the schema table.
    ''' </summary>
    Private Sub DatosDocumentosConPropiedades(ByVal f As Filter)

        Dim fTemp As New Filter(FilterUnionOperator.Or)
        Dim deDocus As New DataEngine
        ' NoRowsFilterItem returns only the view's columns, giving a schema that property columns
        ' can be added to.
        Dim dtDocusPropsPre As DataTable = deDocus.Filter("vFrmGDProgramasSearchDocus", New NoRowsFilterItem, , , False, False)

        AddColumnaPropiedad(f, dtDocusPropsPre, fTemp)

        'el fTemp ya incluye los docs del filtro general
        Dim dtDocus As DataTable = deDocus.Filter("vFrmGDProgramasSearchDocus", fTemp, , , False, False)

        If Not IsNothing(dtDocus) AndAlso dtDocus.Rows.Count > 0 Then
            For Each dr As DataRow In dtDocus.Rows
                Dim r = dtDocusPropsPre.NewRow
                ' Columns that exist in the view are copied directly. Any other column is a
                ' property ID whose value is looked up in mdtPropiedadValor. Example: column "3"
                ' for document 7 uses the filter "IDPropiedad=3 AND IDDocumento=7" and takes the
                ' first match's Valor; with no match the cell stays empty.
                For Each c As DataColumn In dtDocusPropsPre.Columns
                    If dr.Table.Columns.Contains(c.ColumnName) Then
                        r(c.ColumnName) = dr(c.ColumnName)
                    Else
                        Dim dw As New DataView(mdtPropiedadValor)
                        dw.RowFilter = "IDPropiedad=" & c.ColumnName & " AND IDDocumento=" & dr("IDDocumento")
                        If dw.Count > 0 Then
                            r(c.ColumnName) = dw(0).Row("Valor")
                        End If
                    End If
                Next

                dtDocusPropsPre.Rows.Add(r)
            Next
        End If

        BindEditEvents(dtDocusPropsPre)

        ' The check column is added before binding, so the save, print and link actions can read
        ' CheckedRecords from this table.
        UsrPanelPpal1.Grid.AddCheckColumnToDataSource(dtDocusPropsPre, Nothing)

        UsrPanelPpal1.Grid.DataSource = dtDocusPropsPre
    End Sub

    ''' <summary>
    ''' Fetches property/value rows matching f, sorted by IDPropiedad. The sort puts equal IDs next
    ''' to each other, so comparing with the previous ID adds each property column once. Example:
    ''' IDs 2, 2, 5 add columns "2" and "5", captioned "Propiedad 2" and "Propiedad 5" and
    ''' read-only.
    ''' </summary>
    Private Sub AddColumnaPropiedad(ByVal f As Filter, ByRef dtDocusNew As DataTable, ByRef fDocs As Filter)

        Dim dePropiedades As New DataEngine
        mdtPropiedadValor = dePropiedades.Filter("vFrmGDProgramasSearchDocusConPropiedad", f, , "IDPropiedad", False, False)

        If Not IsNothing(mdtPropiedadValor) AndAlso mdtPropiedadValor.Rows.Count > 0 Then
            Dim idPropiedad As Integer = -1
            For Each drPropiedad As DataRow In mdtPropiedadValor.Rows
                ' Every matching row adds its document to the OR filter, so a document matching
                ' several properties is listed more than once, with no effect on the result.
                fDocs.Add(New StringFilterItem("IDDocumento", drPropiedad("IDDocumento")))
                If Length(drPropiedad("IDPropiedad")) > 0 AndAlso (idPropiedad <> drPropiedad("IDPropiedad")) Then
                    dtDocusNew.Columns.Add(CStr(drPropiedad("IDPropiedad")), GetType(String))
                    UsrPanelPpal1.Grid.Columns.Add(CStr(drPropiedad("IDPropiedad")), Janus.Windows.GridEX.ColumnType.Text)
                    UsrPanelPpal1.Grid.Columns(CStr(drPropiedad("IDPropiedad"))).Caption = "Propiedad " & drPropiedad("IDPropiedad")
                    UsrPanelPpal1.Grid.Columns(CStr(drPropiedad("IDPropiedad"))).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    UsrPanelPpal1.Grid.Columns(CStr(drPropiedad("IDPropiedad"))).ColumnType = Janus.Windows.GridEX.ColumnType.Text
                    idPropiedad = CInt(drPropiedad("IDPropiedad"))
                End If
            Next
        Else
            ' With no matching properties, the document query must return nothing, not every
            ' document.
            fDocs.Add(New NoRowsFilterItem)
        End If
    End Sub


    Private Sub PreparaGuardarDocumentos()
        PreparaDocumentos(CISearchDocu.EnumAccion.Guardar)
    End Sub

    ''' <summary>
    ''' Runs after PreparaDocumentos has set Correcto. Each flagged row is written to the chosen
    ''' folder under its own file name. Minutas files are copied from disk and Servidor files are
    ''' downloaded as bytes. If nothing is counted, the method returns without a message.
    ''' </summary>
    Private Sub GuardarDocumentos(ByVal dt As DataTable)
        ' Guardar un Documento en un Directorio
        Dim intDocumentosConcopiados As Integer = 0
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim strPath As String = String.Empty

            If ElegirDir(strPath) Then
                For Each dr As DataRow In dt.Rows
                    If CBool(dr("Correcto")) Then
                        Dim NuevaRuta As String = System.IO.Path.Combine(strPath, System.IO.Path.GetFileName(CStr(dr("URL"))))
                        ' Skips a file whose source path already equals the target path, compared
                        ' case-insensitively.
                        If dr("URL") <> NuevaRuta Then
                            Select Case CType(dr("Estado"), enumEstadoDoc)
                                Case enumEstadoDoc.Minutas
                                    FileSystem.FileCopy(CType(dr("URL"), String), NuevaRuta)
                                Case enumEstadoDoc.Servidor
                                    IO.File.WriteAllBytes(NuevaRuta, ModGDProgramas.GetDocumentoServidor(CType(dr("URL"), String)))
                            End Select
                            intDocumentosConcopiados += 1
                        End If
                    End If
                Next
            End If

            If intDocumentosConcopiados = 0 Then
                Exit Sub
            End If

        End If

        ' The copy count is passed as the message argument.
        ExpertisApp.GenerateMessage("Se han copiado | ficheros correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information, intDocumentosConcopiados)
    End Sub

    ''' <summary>
    ''' Returns True only if the user picks a folder and CrearDirectorio succeeds. A trailing
    ''' backslash is appended so the path always ends in a separator.
    ''' </summary>
    Private Function ElegirDir(ByRef strPath As String) As Boolean
        ' Seleccionar donde grabar los ficheros
        Dim dlgCarpeta As New FolderBrowserDialog()
        ElegirDir = False
        If dlgCarpeta.ShowDialog() = DialogResult.OK Then
            strPath = dlgCarpeta.SelectedPath
            ElegirDir = ModGDProgramas.CrearDirectorio(strPath, False)
            If ElegirDir Then
                If Microsoft.VisualBasic.Right(strPath, 1) <> "\" Then
                    strPath = strPath & "\"
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Needs at least one checked row and user confirmation. It sends the checked rows, mdtPK and
    ''' the entity name to VinculaDocumentosConEntidad through ExecuteTask. It then clears the
    ''' checks and runs the query again so the grid is refreshed.
    ''' </summary>
    Private Sub Vincular()
        ' Vincula documentos con las claves primarias de la tabla externa.
        Dim dt As DataTable
        Dim obj As Cyrinex.Expertis.Business.GD.DcmMaestroDocumento

        If UsrPanelPpal1.Grid.RecordCount > 0 Then
            If UsrPanelPpal1.Grid.CheckedRecordsCount > 0 Then
                If ExpertisApp.GenerateMessage("Se vincularán las líneas seleccionadas con la entidad -|-. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question, mstrEntidadExterna) = DialogResult.Yes Then
                    Me.Cursor = Cursors.WaitCursor

                    dt = UsrPanelPpal1.Grid.CheckedRecords
                    obj = New Cyrinex.Expertis.Business.GD.DcmMaestroDocumento

                    Dim oData As New Cyrinex.Expertis.Business.GD.DcmMaestroDocumento.DataVinculaDoc(dt, mdtPK, mstrEntidadExterna)
                    ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.GD.DcmMaestroDocumento.DataVinculaDoc)(AddressOf Cyrinex.Expertis.Business.GD.DcmMaestroDocumento.VinculaDocumentosConEntidad, oData)

                    UsrPanelPpal1.Grid.UnCheckAllRecords()
                    Execute()

                    Me.Cursor = Cursors.Default
                    ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                ExpertisApp.GenerateMessage("No hay líneas a vincular.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub PreparaImprimirDocumentos()
        PreparaDocumentos(CISearchDocu.EnumAccion.Imprimir)
    End Sub

    ''' <summary>
    ''' Shared path for save and print. ComprobarColumnCorrecto flags each checked row and returns
    ''' the usable count in i and the failing URLs in strNomFichError. If none are usable, a warning
    ''' is shown. If only some fail, the user decides whether to go on with the usable ones. If the
    ''' grid is empty, nothing is shown.
    ''' </summary>
    Private Sub PreparaDocumentos(ByVal intAccion As EnumAccion)
        ' Copiar o Imprimir documentos seleccionado en el Mantenimiento 
        Dim bolContinuar As Boolean = True
        Dim strNomFichError As String = String.Empty
        Dim i As Integer
        If UsrPanelPpal1.Grid.RecordCount > 0 Then
            If UsrPanelPpal1.Grid.CheckedRecordsCount > 0 Then
                ' i must start at zero because ComprobarFicheros only ever increments it.
                i = 0
                Dim dt As DataTable = UsrPanelPpal1.Grid.CheckedRecords
                ComprobarColumnCorrecto(dt, intAccion, strNomFichError, i)

                If i > 0 Then
                    If Length(strNomFichError) > 0 Then ' Se han encontrado errores
                        bolContinuar = ExpertisApp.GenerateMessage("Algunos ficheros no existen, ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes
                    End If

                    If bolContinuar Then
                        If intAccion = EnumAccion.Imprimir Then
                            ImprimirDocumentos(dt)
                        End If
                        If intAccion = EnumAccion.Guardar Then
                            GuardarDocumentos(dt)
                        End If
                    End If
                Else
                    If intAccion = EnumAccion.Imprimir Then
                        ExpertisApp.GenerateMessage("No se puede imprimir ningún Documento.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                    If intAccion = EnumAccion.Guardar Then
                        ExpertisApp.GenerateMessage("No se puede copiar ningún Documento.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
            Else
                ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Server documents are first downloaded to the temp folder under their file name. Each file is
    ''' then handed to the shell "Printto" verb with the quoted printer name, so printing depends on
    ''' the file type's registered handler. The count is of processes started; the code does not
    ''' wait for them.
    ''' </summary>
    Public Sub ImprimirDocumentos(ByVal dt As DataTable)
        Dim pd As PrintDialog
        Dim i As Integer = 0
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            pd = ConfigurarImpresora()
            If pd.ShowDialog = Windows.Forms.DialogResult.OK Then
                For Each dr As DataRow In dt.Rows
                    If CBool(dr("Correcto")) Then
                        If Length(dr("URL")) > 0 Then
                            Dim strPathfichero As String = CType(dr("URL"), String)
                            If enumEstadoDoc.Servidor = CType(dr("Estado"), enumEstadoDoc) Then
                                strPathfichero = System.IO.Path.Combine(System.IO.Path.GetTempPath, (System.IO.Path.GetFileName(strPathfichero)))
                                IO.File.WriteAllBytes(strPathfichero, ModGDProgramas.GetDocumentoServidor(CType(dr("URL"), String)))
                            End If

                            Dim myProcess As New Process
                            myProcess.StartInfo.FileName = strPathfichero
                            myProcess.StartInfo.Verb = "Printto"
                            myProcess.StartInfo.Arguments = """" & pd.PrinterSettings.PrinterName & """"
                            myProcess.StartInfo.CreateNoWindow = True
                            myProcess.Start()
                            i += 1
                        End If
                    End If
                Next
                ExpertisApp.GenerateMessage("Se han impreso " & i & " ficheros correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ExpertisApp.GenerateMessage("Se ha cancelado la impresion.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The printer dialog comes from a new UsrPanelPpal whose print document is attached. This lets
    ''' the dialog's PrinterSettings supply the printer name.
    ''' </summary>
    Private Function ConfigurarImpresora() As PrintDialog
        ' Creamos un nuevo FORM que solo es para pasar el documento y obtener la impresora 
        ' para poder leer sus propiedadaes (Página Horizontal, Vertical,...)
        Dim frm As New UsrPanelPpal
        frm.PrintDialog1.Document = frm.docToPrint
        Return frm.PrintDialog1
    End Function


#End Region

#Region " Funciones de Ficheros"

    ''' <summary>
    ''' Adds a Boolean Correcto column when none exists; the name check is case-insensitive. It then
    ''' validates every row, adding each usable one to i.
    ''' </summary>
    Public Sub ComprobarColumnCorrecto(ByRef DtMarcado As DataTable, ByVal intaccion As EnumAccion, ByRef strNomFichError As String, ByRef i As Integer)
        Dim blnExiste As Boolean

        'Recorre las columnas para añadir la columna Correcto si no existe
        For Each dcColumn As DataColumn In DtMarcado.Columns
            If dcColumn.ColumnName = "Correcto" Then
                blnExiste = True
            End If
        Next
        If Not blnExiste Then
            DtMarcado.Columns.Add("Correcto", GetType(Boolean))
        End If
        For Each dr As DataRow In DtMarcado.Rows
            ComprobarFicheros(dr, strNomFichError, intaccion, i)
        Next
    End Sub

    ''' <summary>
    ''' bolEsCorrecto starts True and is set False only when the row is usable, so True here means
    ''' failure. A row is usable when its URL is non-empty and ExisteFichero finds it for its
    ''' Estado. For printing, its extension must also be in Extensiones. Example: an existing
    ''' "a.zip" fails for Imprimir but passes for Guardar.
    ''' </summary>
    Private Sub ComprobarFicheros(ByVal dr As DataRow, ByRef strNomFichError As String, ByVal intAccion As EnumAccion, ByRef i As Integer)
        Dim bolEsCorrecto As Boolean = True

        If Length(dr("URL")) > 0 Then
            If ModGDProgramas.ExisteFichero(CType(dr("Estado"), enumEstadoDoc), CType(dr("URL"), String)) Then
                If intAccion = EnumAccion.Imprimir Then
                    If ComprobarExtensiones(CType(dr("URL"), String)) Then
                        bolEsCorrecto = False
                    End If
                ElseIf intAccion = EnumAccion.Guardar Then
                    bolEsCorrecto = False
                End If
            End If
        End If

        If bolEsCorrecto Then
            dr("Correcto") = False
            ' Failing URLs are joined with " ," so the list can be checked for emptiness
            ' afterwards.
            If Length(strNomFichError) > 0 Then
                strNomFichError = strNomFichError & " ,"
            End If
            strNomFichError = strNomFichError & dr("URL")
        Else
            i += 1
            dr("Correcto") = True
        End If

    End Sub

    ''' <summary>
    ''' GetExtension keeps the dot and returns an empty string when there is no extension. A file
    ''' without an extension therefore never matches.
    ''' </summary>
    Private Function ComprobarExtensiones(ByVal strFich As String) As Boolean
        ' Si el documento tiene la extensión válida, se puede imprimir correctamente:

        Dim strExt As String = System.IO.Path.GetExtension(strFich)

        ComprobarExtensiones = False
        For Each strExtension As String In Extensiones
            If strExt = strExtension Then
                ComprobarExtensiones = True
            End If
        Next

    End Function

#End Region

#Region " Eventos del Formulario "

    Private Sub CISearchDocu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cargar los Parámetroos:
        LoadFormParams()
        ' Cargar la Acciones:
        LoadToolbarActions()
        ' Taken after load, so later property-tab queries can remove only the columns they added.
        mintColumnsGrid = UsrPanelPpal1.Grid.Columns.Count
    End Sub

    ''' <summary>
    ''' On the first run the grid is registered as the primary object and the query is cancelled.
    ''' After that the active tab decides the filter. Tab 0 adds a LIKE on the description for each
    ''' filled title box, plus user, type and both date ranges. Tab 1 handles document type and
    ''' property criteria. Any other tab index adds nothing.
    ''' </summary>
    Private Sub CISearchDocu_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        If CIPrimaryObject Is Nothing Then
            CIPrimaryObject = UsrPanelPpal1.Grid
            e.Cancel = True
        End If

        Select Case UsrPanelPpal1.TabFiltros.SelectedTab.Index
            Case 0
                If (Length(UsrPanelPpal1.txtTitulo.Text) > 0) Then
                    e.Filter.Add(New LikeFilterItem("DescDocumento", "%" & UsrPanelPpal1.txtTitulo.Text & "%", True))
                End If
                If (Length(UsrPanelPpal1.txtTitulo1.Text) > 0) Then
                    e.Filter.Add(New LikeFilterItem("DescDocumento", "%" & UsrPanelPpal1.txtTitulo1.Text & "%", True))
                End If
                If (Length(UsrPanelPpal1.txtTitulo2.Text) > 0) Then
                    e.Filter.Add(New LikeFilterItem("DescDocumento", "%" & UsrPanelPpal1.txtTitulo2.Text & "%", True))
                End If
                If Length(UsrPanelPpal1.cmbUser.Value) > 0 Then
                    e.Filter.Add(New GuidFilterItem("IDUsuario", FilterOperator.Equal, UsrPanelPpal1.cmbUser.Value))
                End If
                e.Filter.Add("FechaDocumento", FilterOperator.GreaterThanOrEqual, UsrPanelPpal1.ClbFechaDocumento.Value)
                e.Filter.Add("FechaDocumento", FilterOperator.LessThanOrEqual, UsrPanelPpal1.ClbFechaDocumentoH.Value)
                e.Filter.Add("FechaAlta", FilterOperator.GreaterThanOrEqual, UsrPanelPpal1.ClbFechaAlta.Value)
                e.Filter.Add("FechaAlta", FilterOperator.LessThanOrEqual, UsrPanelPpal1.ClbFechaAltaH.Value)
                If Length(UsrPanelPpal1.AdvIDTipoDocumento.Value) > 0 Then
                    e.Filter.Add("IDTipoDocumento", FilterOperator.Equal, UsrPanelPpal1.AdvIDTipoDocumento.Value)
                End If
            Case 1
                ' Removes property columns added by an earlier property search, so a new search
                ' cannot add the same column again.
                While mintColumnsGrid < UsrPanelPpal1.Grid.Columns.Count
                    UsrPanelPpal1.Grid.Columns.RemoveAt(mintColumnsGrid)
                End While

                Dim fDocumentos As New Filter
                If Length(UsrPanelPpal1.AdvIDTipoDocumento2.Value) > 0 Then
                    fDocumentos.Add("IDTipoDocumento", FilterOperator.Equal, UsrPanelPpal1.AdvIDTipoDocumento2.Value)
                End If

                If UsrPanelPpal1.GridPropiedadesSearch.RowCount > 0 Then
                    Dim fPropiedades As New Filter(FilterUnionOperator.Or)

                    Dim dtPropiedades As DataTable = CType(UsrPanelPpal1.GridPropiedadesSearch.DataSource, DataTable)

                    Dim f As Filter
                    ' Each property row with a value becomes an IDPropiedad AND Valor LIKE group,
                    ' and the groups are combined with OR. Rows with an empty value are skipped.
                    For Each drPropiedad As DataRow In dtPropiedades.Rows
                        f = New Filter

                        If Length(drPropiedad("Valor")) > 0 Then
                            f.Add(New StringFilterItem("IDPropiedad", drPropiedad("IDPropiedad")))
                            f.Add(New LikeFilterItem("Valor", "%" & drPropiedad("Valor") & "%", True))
                        End If

                        If f.Count > 0 Then
                            fPropiedades.Add(f)
                        End If
                    Next

                    ' With property criteria, the engine query is cancelled and
                    ' DatosDocumentosConPropiedades binds the grid itself. Without them, only the
                    ' type filter goes to the standard query.
                    If fPropiedades.Count > 0 Then
                        fDocumentos.Add(fPropiedades)
                        e.Cancel = True

                        DatosDocumentosConPropiedades(fDocumentos)
                    Else
                        e.Filter.Add(fDocumentos)
                    End If

                Else
                    e.Filter.Add(fDocumentos)
                End If

                ' Clears the related-documents grid so it does not show data from the previous
                ' result set.
                UsrPanelPpal1.GridDocsRelacionados.DataSource = Nothing

        End Select

    End Sub

    ''' <summary>
    ''' Resets only the controls on the current tab, including the property and entity search grids
    ''' on tabs 1 and 2.
    ''' </summary>
    Private Sub CISearchDocu_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        Select Case UsrPanelPpal1.TabFiltros.SelectedTab.Index
            Case 0
                UsrPanelPpal1.txtTitulo.Text = Nothing
                UsrPanelPpal1.txtTitulo1.Text = Nothing
                UsrPanelPpal1.txtTitulo2.Text = Nothing
                UsrPanelPpal1.ClbFechaAltaH.Value = Nothing
                UsrPanelPpal1.ClbFechaAlta.Value = Nothing
                UsrPanelPpal1.ClbFechaDocumentoH.Value = Nothing
                UsrPanelPpal1.ClbFechaDocumento.Value = Nothing
                UsrPanelPpal1.AdvIDTipoDocumento.Value = Nothing
                UsrPanelPpal1.cmbUser.Value = Nothing

            Case 1
                UsrPanelPpal1.AdvIDTipoDocumento2.Value = Nothing
                UsrPanelPpal1.ulDescTipoDocumento2.Text = Nothing
                UsrPanelPpal1.GridPropiedadesSearch.DataSource = Nothing

            Case 2
                UsrPanelPpal1.AdvIDTipoDocumento3.Value = Nothing
                UsrPanelPpal1.ulDescTipoDocumento3.Text = Nothing
                UsrPanelPpal1.GridEntidadesSearch.DataSource = Nothing
        End Select
    End Sub

#End Region

End Class
