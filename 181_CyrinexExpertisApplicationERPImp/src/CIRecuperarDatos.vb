' Lets the user pick a target table and an Excel workbook, reads the sheet named after that table
' into a DataTable over OLE DB, and hands it to MigracionDatos to load, validate and finally
' insert or update. The program alias decides whether the run is an insert or an update. The
' grid's columns come from the CamposTablasImportacionDatos rows for the chosen table, and each
' hidden "<field>_1" column drives a format condition that colours bad cells. The work runs in a
' fixed order: choose a table, which rebuilds the grid and drops the previous temp data; import;
' check; save. Grid edits go back through UpdateData, which rewrites the changed temp rows and
' validates them again. Temp data is dropped when the table changes and when the form closes,
' except in test mode.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Imports Cyrinex.Expertis.Business.ImportacionDatos.ConfigDatosMigracion
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Imports Cyrinex.Expertis.Engine.UI

Imports Cyrinex.Expertis.Business.General

Imports Cyrinex.Expertis.Business.ImportacionDatos

Imports Janus.Windows
Imports Janus.Windows.GridEX

Public Class CIRecuperarDatos
    Inherits CIMnto

#Region "Variables constantes"

    ''' <summary>
    ''' Program aliases compared with ProgramInfo.Alias in LoadConfigTipoImportacion: IMPORDATOS
    ''' selects Insert and UPDATEDATOS selects Update.
    ''' </summary>
    Private Const cnIMPORDATOS As String = "IMPORDATOS"
    Private Const cnUPDATEDATOS As String = "UPDATEDATOS"

    ''' <summary>
    ''' Each caption is both the visible action text and the key HabilitarAcciones uses in
    ''' ExecuteActions.Commands, so a renamed caption must still match the string passed to
    ''' FormActions.Add.
    ''' </summary>
    Private Const cnCHEQUEARDATOS As String = "Chequear Datos"
    Private Const cnGUARDARDATOS As String = "Guardar Datos"
    Private Const cnCONFIGURAR As String = "Parametrización"

#End Region

#Region "Variables a nivel de Form"

    ''' <summary>
    ''' Relations between grid columns and primary tables, as returned by GetColumnasRelacionadas.
    ''' It stays Nothing until the first import and is reloaded on every import, so
    ''' Grid_ColumnButtonClick always sees the relations of the table that was imported last.
    ''' </summary>
    Private dtCamposRelacionados As DataTable

    ''' <summary>
    ''' Name of the table whose temp data BorrarTablaTemporal drops. Callers drop first and only
    ''' then assign the new selection, so the drop always targets the previous table.
    ''' </summary>
    Private mTabla As String

    '************************************************************************
    'Luego esta variable se recuperará con la Business una vez esté creada
    Private Fichero_Importacion As String = "ImportacionBBDD.xls"
    '************************************************************************

    Private mConfigTipoImportacion As ConfigDatosMigracion.TipoImportacion

    ''' <summary>
    ''' Test mode, fixed at False here. When True it enables check/save at once, shows ExecuteQuery,
    ''' reports elapsed times, keeps the temp table on close, and lets QueryExecuting reload the
    ''' grid from that table.
    ''' </summary>
    Private mblnModoPruebas As Boolean = False

#End Region

#Region "Constructor"

    Public Sub New()
        MyBase.New()
        InitializeComponent()

    End Sub

#End Region

#Region "Carga del formulario"

    ''' <summary>
    ''' Handles a Hashtable passed in Params with a "Tabla" key. On first load mTabla is still
    ''' empty, so the drop does nothing; the grid is then built for the preselected table. Params of
    ''' any other type makes the CType cast throw.
    ''' </summary>
    Private Sub LoadParams()

        If Not IsNothing(Params) Then
            Dim ht As Hashtable = CType(Params, Hashtable)
            If ht.ContainsKey("Tabla") Then
                cbxTabla.Text = CType(ht.Item("Tabla"), String)
                BorrarTablaTemporal()
                ' Iif evaluates both branches, which is harmless here; an empty combo leaves
                ' mTabla empty, so nothing gets dropped later.
                mTabla = Iif(Length(cbxTabla.Value) > 0, cbxTabla.Value, String.Empty)
                ConfigGrid()

                If mblnModoPruebas Then
                    HabilitarAcciones(InheritableBoolean.True)
                Else
                    HabilitarAcciones(InheritableBoolean.False)
                End If

                Me.Execute()
            End If
        End If

    End Sub

    ''' <summary>
    ''' The order matters: LoadParams calls HabilitarAcciones, which looks the commands up by
    ''' caption, so LoadToolBarActions must have added them first.
    ''' </summary>
    Private Sub CIRecuperarDatos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then

            ' Grid_FormattingRow shows image index 1 of this list on rows that carry error text.
            Me.Grid.ImageList = ImageList1

            LoadConfigTipoImportacion()

            LoadToolBarActions()

            LoadParams()

            'La propiedad RecordsState ponerla en DataLoaded para que no cargue el método GetDocument.
            Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.DataLoaded

            If mblnModoPruebas Then
                Toolbar.Commands.Item("ExecuteQuery").Visible = InheritableBoolean.True
                Toolbar.Commands.Item("ClearFilter").Enabled = InheritableBoolean.True
            Else
                Toolbar.Commands.Item("ExecuteQuery").Visible = InheritableBoolean.False
                Toolbar.Commands.Item("ClearFilter").Enabled = InheritableBoolean.False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any alias other than the two constants leaves mConfigTipoImportacion at its default value,
    ''' and that value is passed to every ConfigDatosMigracion.
    ''' </summary>
    Private Sub LoadConfigTipoImportacion()

        'Según el alias del programa asigno la variable para el tipo de importación
        Select Case ProgramInfo.Alias
            Case cnIMPORDATOS
                mConfigTipoImportacion = ConfigDatosMigracion.TipoImportacion.Insert
            Case cnUPDATEDATOS
                mConfigTipoImportacion = ConfigDatosMigracion.TipoImportacion.Update
        End Select

    End Sub

    ''' <summary>
    ''' All four actions stay visible. Check and save start disabled and are enabled only after an
    ''' import, or straight away in test mode.
    ''' </summary>
    Private Sub LoadToolBarActions()

        Me.FormActions.Add("Importar datos de Excel", AddressOf Me.ImportarDatosExcel, ExpertisApp.GetIcon("data_into.ico"))
        Me.AddSeparator()
        Me.FormActions.Add(cnCHEQUEARDATOS, AddressOf Me.ChequearDatos, ExpertisApp.GetIcon("data_ok.ico"))
        Me.AddSeparator()
        Me.FormActions.Add(cnGUARDARDATOS, AddressOf Me.InsertDatosExcel, ExpertisApp.GetIcon("data_disk.ico"))
        Me.AddSeparator()
        Me.FormActions.Add(cnCONFIGURAR, AddressOf Me.Parametrizacion, ExpertisApp.GetIcon("xPromocionesCurso.ico"))

        HabilitarAcciones(InheritableBoolean.False)


    End Sub

#End Region

#Region "Barra de acciones"

    ''' <summary>
    ''' Opens the modal parameters form with the default workbook name. Nothing in this form reads a
    ''' result back from it.
    ''' </summary>
    Private Sub Parametrizacion()

        Dim frm As New frmParametrizacion
        frm.NombreFichero = Fichero_Importacion

        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Needs both a table and a workbook path. The sheet is read, converted through
    ''' MigracionDatos.DatosImportacion behind a progress form, and bound to the grid, after which
    ''' check and save are enabled. If rows are already shown, answering No cancels before anything
    ''' is read.
    ''' </summary>
    Private Sub ImportarDatosExcel()

        'Validar que los controles están cargados.
        If Length(cbxTabla.Value) > 0 AndAlso Length(Me.txtRutaPlantilla.Text) > 0 Then

            Grid.Focus()
            Dim Importar As Boolean = True

            'Comprobar si hay líneas y si las vamos a borrar.
            If Grid.RowCount > 0 Then
                ' Only an explicit No cancels; GenerateMessage returns the DialogResult of the
                ' button that was pressed.
                Importar = Not ExpertisApp.GenerateMessage("Se volverán a traer los datos de Excel. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No
            End If

            If Importar Then

                dtCamposRelacionados = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf MigracionDatos.GetColumnasRelacionadas, cbxTabla.Value)

                ' If the box was checked, unchecking it fires chkVerErrores_CheckedChanged, which
                ' clears the error-only RowFilter on the current source before that source is
                ' replaced.
                Me.chkVerErrores.Checked = False

                'Obtener datos del Excel.
                Dim dtDatos As DataTable = GetDatosExcel()

                ' GetDatosExcel returns Nothing only when the DataSet has no table. A sheet with
                ' headers and no rows still yields a DataTable and goes through.
                If Not dtDatos Is Nothing Then

                    Dim info As New ConfigDatosMigracion(cbxTabla.Value, dtDatos, mConfigTipoImportacion)

                    Dim msg As String = "Se están obteniendo los datos de Excel, el proceso puede tardar unos minutos."
                    Dim caption As String = "Proceso de lectura de Excel "

                    ' StartTime is set and read only in test mode, so the uninitialised value is
                    ' never used otherwise.
                    Dim StartTime As DateTime
                    If mblnModoPruebas Then
                        StartTime = DateTime.Now
                    End If

                    Dim delegDatos As New DatosImportacion(AddressOf Me.Importacion)

                    ' FrmProgresoProceso.Start calls the delegate with info as its single argument
                    ' while showing msg and caption, and returns an Object that is cast to the
                    ' DataTable Importacion produced.
                    Dim dtResult As DataTable = CType(New FrmProgresoProceso().Start(delegDatos, New Object() {info}, msg, caption), DataTable)

                    'Ya que tenemos datos ponemos la columna Errores oculta.
                    Grid.Columns.Item("Errores").Visible = False

                    If mblnModoPruebas Then
                        Dim EndTime As DateTime = DateTime.Now
                        Dim TimeDifference As TimeSpan = EndTime.Subtract(StartTime)
                        ' TimeSpan.Hours runs from 0 to 23 and Seconds drops the fraction; a run
                        ' of 1:02:03.9 reports 1 horas, 2 minutos y 3 segundos.
                        Dim strMsg As String = String.Format("Proceso finalizado: {0} horas, {1} minutos y {2} segundos.", _
                                        TimeDifference.Hours, TimeDifference.Minutes, TimeDifference.Seconds)
                        ExpertisApp.GenerateMessage(strMsg, MessageBoxButtons.OK, MessageBoxIcon.Information, ExpertisApp.Title())
                    End If

                    'Montar el grid y formatear.
                    BindEditEvents(dtResult)
                    Grid.DataSource = dtResult

                    ' In Update mode only the columns present in the sheet stay visible. Errores,
                    ' Repetida and every "_1" column end up hidden too, unless the sheet happens
                    ' to contain a column with the same name.
                    If Me.mConfigTipoImportacion = ConfigDatosMigracion.TipoImportacion.Update Then
                        For Each col As Janus.Windows.GridEX.GridEXColumn In Grid.Columns

                            Grid.Columns.Item(col.Key).Visible = dtDatos.Columns.Contains(col.Key)
                        Next
                    End If

                    ' ClearFilter becomes usable here, and its FilterCleared handler disables
                    ' check and save again, so the user has to re-import to get them back.
                    Me.Toolbar.Commands.Item("ClearFilter").Enabled = InheritableBoolean.True
                    HabilitarAcciones(InheritableBoolean.True)

                Else

                    ExpertisApp.GenerateMessage("No hay datos a importar de Excel.", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                End If

            End If

        Else

            ExpertisApp.GenerateMessage("Seleccione una Tabla y una Plantilla.", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End If

    End Sub

    ''' <summary>
    ''' Target of the DatosImportacion delegate, so its signature must match that delegate exactly.
    ''' It runs the server task that turns the sheet's rows into the grid table.
    ''' </summary>
    Private Function Importacion(ByVal data As ConfigDatosMigracion) As DataTable

        Return ExpertisApp.ExecuteTask(Of ConfigDatosMigracion, DataTable)(AddressOf MigracionDatos.DatosImportacion, data)

    End Function

    ''' <summary>
    ''' Reads the whole sheet named after the selected table. The OLE DB provider is chosen from the
    ''' file extension: Jet 4.0 for .xls and ACE 12.0 for .xlsx.
    ''' </summary>
    Private Function GetDatosExcel() As DataTable

        '-----------------------------------------------------------------------------
        'Necesitamos tener instalado el componente: 
        '- AccessDatabaseEngine_x64.exe si hay instalado un Office x64. 
        '- AccessDatabaseEngine.exe si hay Office x86.
        '-----------------------------------------------------------------------------
        Dim path As String = Me.txtRutaPlantilla.Text

        Dim MyConnection As System.Data.OleDb.OleDbConnection
        Dim cn As String = String.Empty
        Dim fi As New IO.FileInfo(path)

        ' LCase makes the test case-insensitive, so ".XLSX" matches too. For any other extension
        ' cn stays empty and Open throws.
        If LCase(fi.Extension) = ".xls" Then 'Office 97-2003
            cn = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                    "Data Source=" & path & ";" & _
                    "Extended Properties=Excel 8.0;"
        ElseIf LCase(fi.Extension) = ".xlsx" Then 'Office 2007 o posterior
            cn = "Provider=Microsoft.ACE.OLEDB.12.0;" & _
                    "Data Source=" & path & ";" & _
                    "Extended Properties=Excel 12.0 Xml;"
        End If

        MyConnection = New System.Data.OleDb.OleDbConnection(cn)

        MyConnection.Open()

        Dim dts As New DataSet
        Dim dta As System.Data.OleDb.OleDbDataAdapter

        Try
            ' Excel worksheets are addressed as "[Name$]", so table Articulos reads SELECT * FROM
            ' [Articulos$]. Any "]" in the name is removed so it cannot end the bracketed
            ' identifier early.
            Dim cmd As New System.Data.OleDb.OleDbCommand("SELECT * FROM [" & Strings.Replace(CStr(cbxTabla.Value), "]", String.Empty) & "$]", MyConnection)
            dta = New System.Data.OleDb.OleDbDataAdapter
            dta.SelectCommand = cmd
            dta.Fill(dts)
        Catch ex As Exception
            Throw
        Finally
            ' If the query fails, the connection is closed and the error is passed on to the
            ' caller.
            MyConnection.Close()
        End Try

        If dts.Tables.Count > 0 Then
            'Esta instrucción la he puesto por un problema con fechas desde Excel 2003 para atras.
            'Resulta que traía las fechas con hora 00:00:00.000 injustificadamente siempre, por lo que se han borrado las horas a todos, 
            'la actualización de datos ajustara las horas cuando haya alguna distinta de 00:00:00.000.
            For Each dc As DataColumn In dts.Tables(0).Columns
                ' Unspecified leaves the date values without a local or UTC kind, so no time-zone
                ' shift is applied to them when the DataSet is serialised or handed on.
                If dc.DataType Is Type.GetType("System.DateTime") Then
                    dc.DateTimeMode = DataSetDateTime.Unspecified
                End If
            Next
            Return dts.Tables(0)
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Validates the grid's data through MigracionDatos.ValidaDatosMigracion and rebinds the
    ''' returned table, showing the Errores column if any row failed.
    ''' </summary>
    Private Sub ChequearDatos()

        ' The check passes when rows are visible, or when a source exists but a RowFilter hides
        ' all of them. For example, with the error filter on and no rows matching, RowCount is 0
        ' but the filter text is non-empty, so the check still runs.
        If Me.Grid.RowCount > 0 OrElse (Not Me.Grid.DataSource Is Nothing AndAlso (Grid.RowCount = 0 And Length(CType(Me.Grid.DataSource, DataTable).DefaultView.RowFilter)) > 0) Then

            'Validar que no hay datos pendientes de guardar.
            If Me.RecordsState <> UI.RecordsState.NewNotSaved Then

                Me.chkVerErrores.Checked = False

                ' Unlike InsertDatosExcel, this passes the grid's own DataTable rather than a
                ' copy.
                Dim info As New ConfigDatosMigracion(cbxTabla.Value, CType(Me.Grid.DataSource, DataTable), mConfigTipoImportacion)

                Dim StartTime As DateTime
                If mblnModoPruebas Then
                    StartTime = DateTime.Now
                End If
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

                ' Runs synchronously under a wait cursor, with no progress form.
                info = ExpertisApp.ExecuteTask(Of ConfigDatosMigracion, ConfigDatosMigracion)(AddressOf MigracionDatos.ValidaDatosMigracion, info)

                ' AcceptChanges keeps the marks written by validation from counting as user edits
                ' for GetChanges in UpdateData.
                info.dtDatos.AcceptChanges()

                BindEditEvents(info.dtDatos)
                Grid.DataSource = info.dtDatos
                ' DataLoaded marks the freshly validated data as having nothing pending, so check
                ' and save will accept it again.
                Me.RecordsState = UI.RecordsState.DataLoaded
                Me.Cursor = System.Windows.Forms.Cursors.Default

                If mblnModoPruebas Then
                    Dim EndTime As DateTime = DateTime.Now
                    Dim TimeDifference As TimeSpan = EndTime.Subtract(StartTime)
                    Dim strMsg As String = String.Format("Proceso finalizado: {0} horas, {1} minutos y {2} segundos.", _
                                    TimeDifference.Hours, TimeDifference.Minutes, TimeDifference.Seconds)
                    ExpertisApp.GenerateMessage(strMsg, MessageBoxButtons.OK, MessageBoxIcon.Information, ExpertisApp.Title())
                End If

                If Not info.blnErrores Then
                    ExpertisApp.GenerateMessage("Datos chequeados correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    'Mostrar la columna de Errores.
                    Grid.Columns.Item("Errores").Visible = True

                    ExpertisApp.GenerateMessage("Hay datos incorrectos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Else

                ExpertisApp.GenerateMessage("Hay datos pendientes de guardar. Guárdelos antes de continuar.", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Else

            ExpertisApp.GenerateMessage("No hay líneas a chequear.", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' Checks and stores the grid's data through MigracionDatos.AddDatosMigracion behind a progress
    ''' form. There are three outcomes: all stored, which clears the grid; some records not found,
    ''' which shows them; or validation errors, which shows the Errores column.
    ''' </summary>
    Private Sub InsertDatosExcel()

        If Me.Grid.RowCount > 0 OrElse (Not Me.Grid.DataSource Is Nothing AndAlso (Grid.RowCount = 0 And Length(CType(Me.Grid.DataSource, DataTable).DefaultView.RowFilter)) > 0) Then

            'Validar que no hay datos pendientes de guardar.
            If Me.RecordsState <> UI.RecordsState.NewNotSaved Then

                Me.chkVerErrores.Checked = False

                Dim dtOriginal As DataTable = CType(Me.Grid.DataSource, DataTable).Copy

                Dim mensaje As String = "Se están chequeando y guardando los datos, el proceso puede tardar unos minutos."
                Dim titulo As String = "Proceso de chequeo y guardado de datos"

                ' A copy is sent, so the table bound to the grid is not touched while the
                ' background task runs; the returned info carries its own dtDatos.
                Dim info As New ConfigDatosMigracion(cbxTabla.Value, CType(Me.Grid.DataSource, DataTable).Copy, mConfigTipoImportacion)

                Dim delegDatos As New AddDatosMigracion(AddressOf Me.AddDatos)

                ' The Object returned by Start is the ConfigDatosMigracion that AddDatos produced,
                ' carrying the blnErrores and blnRegistrosNoMigrados flags.
                info = CType(New FrmProgresoProceso().Start(delegDatos, New Object() {info}, mensaje, titulo), ConfigDatosMigracion)
                info.dtDatos.AcceptChanges()

                BindEditEvents(info.dtDatos)

                If Not info.blnErrores Then

                    If Not info.blnRegistrosNoMigrados Then

                        ' Clearing the source empties the grid, so check and save will report that
                        ' there are no lines until the next import.
                        Grid.DataSource = Nothing
                        ExpertisApp.GenerateMessage("Datos guardados correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Else

                        ' Only possible when blnErrores is False; the returned table then holds
                        ' the records the update could not find in the database.
                        Grid.DataSource = info.dtDatos
                        ExpertisApp.GenerateMessage("Lo siguientes registros no han sido actualizados por no existir en la base de datos.", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End If

                Else

                    'Mostrar la columna de Errores.
                    Grid.Columns.Item("Errores").Visible = True
                    Me.Grid.DataSource = info.dtDatos
                    ExpertisApp.GenerateMessage("No se han podido guardar los datos. Hay datos incorrectos.", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                End If

            Else

                ExpertisApp.GenerateMessage("Hay datos pendientes de guardar. Guárdelos antes de continuar.", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Else

            ExpertisApp.GenerateMessage("No hay líneas a guardar.", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' Target of the AddDatosMigracion delegate; its signature must match that delegate for
    ''' FrmProgresoProceso.Start.
    ''' </summary>
    Private Function AddDatos(ByVal data As ConfigDatosMigracion) As ConfigDatosMigracion

        Return ExpertisApp.ExecuteTask(Of ConfigDatosMigracion, ConfigDatosMigracion)(AddressOf MigracionDatos.AddDatosMigracion, data)

    End Function

    ''' <summary>
    ''' Runs whenever focus leaves the table combo. Answering No keeps the grid and the temp data as
    ''' they are; otherwise the old temp data is dropped and the grid is rebuilt empty for the new
    ''' table.
    ''' </summary>
    Private Sub cbxTabla_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxTabla.Validating

        Dim Importar As Boolean = True

        'Comprobar si hay líneas y si las vamos a borrar.
        If Grid.RowCount > 0 Then
            Importar = Not ExpertisApp.GenerateMessage("Se perderán los datos que tiene en pantalla. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No
        End If

        If Importar Then

            ' Format conditions are cleared before the columns they point at are removed.
            Me.Grid.RootTable.FormatConditions.Clear()
            Me.Grid.Columns.Clear()
            Me.Grid.DataSource = Nothing

            ' Must run before mTabla is reassigned, so that the previous table's temp data is the
            ' one dropped.
            BorrarTablaTemporal()

            mTabla = Iif(Length(cbxTabla.Value) > 0, cbxTabla.Value, String.Empty)

            ConfigGrid()

            ' Disabled until ImportarDatosExcel fills the grid for the newly chosen table.
            HabilitarAcciones(InheritableBoolean.False)

        End If

    End Sub

    ''' <summary>
    ''' Resolves the folder for the file dialog from the RutaImportacionFicheros parameter, falling
    ''' back to ExpertisApp.Path, and creates the folder if it is missing. When a separate folder is
    ''' configured and lacks the template, the template is copied there from the application folder,
    ''' so later runs find it in place.
    ''' </summary>
    Private Sub cmbPlantilla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPlantilla.Click

        'Leer parámetro de la ruta de Ficheros
        Dim strRutaFicheros As String = New Cyrinex.Expertis.Business.General.Parametro().RutaImportacionFicheros()

        'Si esta vacio entonces se usa la ruta por defecto: ExpertisApp.Path
        If Length(strRutaFicheros) = 0 Then
            strRutaFicheros = ExpertisApp.Path
        End If

        If Not IO.Directory.Exists(strRutaFicheros) Then IO.Directory.CreateDirectory(strRutaFicheros)

        If strRutaFicheros <> ExpertisApp.Path Then
            ' InStrRev gives the 1-based position of the last backslash. For "D:\Datos" that is 3
            ' against a length of 8, so "\" is appended and the default file becomes
            ' "D:\Datos\ImportacionBBDD.xls".
            If InStrRev(strRutaFicheros, "\") <> strRutaFicheros.Length Then
                strRutaFicheros = strRutaFicheros & "\"
            End If

            'Si no existe el fichero en la ruta configurada
            Dim strRutaOrigen As String
            strRutaOrigen = strRutaFicheros & Fichero_Importacion

            ' An existing file at the configured path is never overwritten, and nothing is copied
            ' if the application folder lacks the template too.
            If Not IO.File.Exists(strRutaOrigen) Then
                'Si no existe el fichero, buscarlo en la ruta de Expertis
                If IO.File.Exists(ExpertisApp.Path & "\" & Fichero_Importacion) Then

                    'Si lo encuentra copiarlo a la ruta configurada para que se guarden todos los ficheros y así cuando
                    'se ejecute esta opción lo tenga disponible.

                    IO.File.Copy(ExpertisApp.Path & "\" & Fichero_Importacion, strRutaOrigen)
                End If
            End If
        Else
            If InStrRev(strRutaFicheros, "\") <> strRutaFicheros.Length Then
                strRutaFicheros = strRutaFicheros & "\"
            End If
        End If

        Me.OpenFileDialog1.InitialDirectory = strRutaFicheros
        ' Filter index 1 lists .xls files and index 2 lists .xlsx, the same two extensions
        ' GetDatosExcel can open.
        Me.OpenFileDialog1.Filter = "Excel 97 - 2003(*.xls)|*.xls|Excel 2007 - Posterior(*.xlsx)|*.xlsx"
        Me.OpenFileDialog1.FileName = strRutaFicheros & Fichero_Importacion

        If Me.OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Me.txtRutaPlantilla.Text = Me.OpenFileDialog1.FileName
        End If

    End Sub

    ''' <summary>
    ''' Checking the box limits the DefaultView to rows matching an OR filter on Errores, composed
    ''' into ADO RowFilter syntax; unchecking clears the filter. Nothing happens without a source,
    ''' or when the table has no Errores column.
    ''' </summary>
    Private Sub chkVerErrores_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkVerErrores.CheckedChanged

        If Not Me.Grid.DataSource Is Nothing Then
            If Grid.RowCount > 0 OrElse (Grid.RowCount = 0 And Length(CType(Me.Grid.DataSource, DataTable).DefaultView.RowFilter)) > 0 Then
                If CType(Me.Grid.DataSource, DataTable).Columns.Contains("Errores") Then
                    If Me.chkVerErrores.Checked Then
                        Dim fl As New Filter(FilterUnionOperator.Or)
                        fl.Add(New StringFilterItem("Errores", FilterOperator.Like, ""))
                        fl.Add(New IsNullFilterItem("Errores", False))
                        CType(Me.Grid.DataSource, DataTable).DefaultView.RowFilter = fl.Compose(New AdoFilterComposer)
                    Else
                        CType(Me.Grid.DataSource, DataTable).DefaultView.RowFilter = String.Empty
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Toggles only the check and save actions; import and Parametrización always stay enabled.
    ''' </summary>
    Private Sub HabilitarAcciones(ByVal Habilitar As InheritableBoolean)
        Me.ExecuteActions.Commands.Item(cnCHEQUEARDATOS).Enabled = Habilitar
        Me.ExecuteActions.Commands.Item(cnGUARDARDATOS).Enabled = Habilitar

    End Sub

    ''' <summary>
    ''' Rebuilds every grid column from the CamposTablasImportacionDatos rows for the table, in
    ''' Orden order. The layout is a hidden 22-pixel Errores image column first, one column per
    ''' Campo typed by TipoCampo, then a hidden Repetida column, then the hidden "_1" columns and
    ''' format conditions. With no configuration rows the grid is left without columns.
    ''' </summary>
    Private Sub ConfigGrid()

        Me.Grid.RootTable.FormatConditions.Clear()
        Me.Grid.Columns.Clear()

        If Length(cbxTabla.Value) > 0 Then

            Dim dtColumnasTabla As DataTable = New CamposTablasImportacionDatos().Filter(New StringFilterItem("Tabla", cbxTabla.Value), "Orden")

            If Not dtColumnasTabla Is Nothing AndAlso dtColumnasTabla.Rows.Count > 0 Then

                If Me.Grid.Columns.Count = 0 Then

                    Me.Grid.Columns.Add("Errores", Janus.Windows.GridEX.ColumnType.Text)
                    Me.Grid.Columns.Item("Errores").Visible = False
                    Me.Grid.Columns.Item("Errores").Caption = String.Empty
                    Me.Grid.Columns.Item("Errores").ColumnType = Janus.Windows.GridEX.ColumnType.Image
                    Me.Grid.Columns.Item("Errores").AllowSize = False
                    Me.Grid.Columns.Item("Errores").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    Me.Grid.Columns.Item("Errores").Width = 22

                    Dim dr As DataRow

                    Dim dtColumnas As DataRow() = dtColumnasTabla.Select

                    For icol As Integer = 0 To dtColumnas.Length - 1

                        dr = dtColumnas(icol)

                        ' The stored TipoCampo is converted to enumTipoCampo. Boolean becomes a
                        ' checkbox, DateTime a calendar combo, and Decimal and Int32 are
                        ' right-aligned; every other type stays a plain text column.
                        Dim enuTipoCampo As enumTipoCampo = dr.Item("TipoCampo")

                        Select Case enuTipoCampo

                            Case enumTipoCampo.Boolean

                                Me.Grid.Columns.Add(dr.Item("Campo"), Janus.Windows.GridEX.ColumnType.CheckBox)
                                Me.Grid.Columns.Item(dr.Item("Campo")).EditType = Janus.Windows.GridEX.EditType.CheckBox
                                Me.Grid.Columns.Item(dr.Item("Campo")).HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Center

                            Case Else

                                Me.Grid.Columns.Add(dr.Item("Campo"))

                                Select Case enuTipoCampo

                                    Case enumTipoCampo.DateTime

                                        Me.Grid.Columns.Item(dr.Item("Campo")).EditType = EditType.CalendarCombo

                                    Case enumTipoCampo.Decimal

                                        Me.Grid.Columns.Item(dr.Item("Campo")).HeaderAlignment = TextAlignment.Far
                                        Me.Grid.Columns.Item(dr.Item("Campo")).TextAlignment = TextAlignment.Far

                                    Case enumTipoCampo.Int32

                                        Me.Grid.Columns.Item(dr.Item("Campo")).HeaderAlignment = TextAlignment.Far
                                        Me.Grid.Columns.Item(dr.Item("Campo")).TextAlignment = TextAlignment.Far

                                End Select
                        End Select

                    Next

                    ' Grid_FormattingRow reads Repetida, and any non-empty value paints the whole
                    ' row with RepetidaFormatStyle.
                    Me.Grid.Columns.Add("Repetida", Janus.Windows.GridEX.ColumnType.Text)
                    Me.Grid.Columns.Item("Repetida").Visible = False

                    'Cargar Formatos de las columnas
                    LoadFormatosColumnasObligatorias(dtColumnasTabla.Copy)
                    LoadFormatosColumnasForeignKey(dtColumnasTabla.Copy)
                    LoadFormatosColumnasValorUnico(dtColumnasTabla.Copy)

                End If

                ' Two frozen columns keep the Errores icon and the first configured field in view
                ' while scrolling sideways.
                Me.Grid.FrozenColumns = 2
            End If

        End If

    End Sub

    ''' <summary>
    ''' Mandatory fields are the rows whose AceptaNulls is False; a null AceptaNulls is not treated
    ''' as mandatory. Their cells get the mandatory background, and a bad value switches them to the
    ''' error colour through LoadFormatCondition.
    ''' </summary>
    Private Sub LoadFormatosColumnasObligatorias(ByVal dtPlantilla As DataTable)
        If dtPlantilla Is Nothing OrElse dtPlantilla.Rows.Count = 0 Then Exit Sub

        Dim lstDr = (From dr1 In dtPlantilla Where Not dr1.IsNull("AceptaNulls") AndAlso dr1.Item("AceptaNulls") = False Select dr1).ToList
        If lstDr Is Nothing OrElse lstDr.Count <= 0 Then Exit Sub


        Dim strColumn As String

        For Each d As DataRow In lstDr

            strColumn = d.Item("Campo")

            If Not Me.Grid.Columns.Item(strColumn) Is Nothing Then

                'Pintar la columna.
                Me.Grid.Columns.Item(strColumn).CellStyle.BackColor = pnlColorCampoObligatorio.BackColor
                If Not Me.Grid.Columns.Contains(strColumn & "_1") Then
                    Me.Grid.Columns.Add(strColumn & "_1")
                    Me.Grid.Columns.Item(strColumn & "_1").Visible = False
                    Me.Grid.Columns.Item(strColumn & "_1").EditType = EditType.NoEdit
                End If

                'Crear el Format Condition y su Filter Condition.
                LoadFormatCondition(strColumn)
            End If

        Next

    End Sub

    ''' <summary>
    ''' Foreign-key fields are the rows with a CampoRel, and the grid column is the one named by
    ''' CampoRel, not Campo. The ellipsis button raises Grid_ColumnButtonClick, which opens the
    ''' replace dialog.
    ''' </summary>
    Private Sub LoadFormatosColumnasForeignKey(ByVal dtPlantilla As DataTable)
        If dtPlantilla Is Nothing OrElse dtPlantilla.Rows.Count = 0 Then Exit Sub

        Dim lstDr = (From dr1 In dtPlantilla Where Not dr1.IsNull("CampoRel") Select dr1).ToList
        If lstDr Is Nothing OrElse lstDr.Count <= 0 Then Exit Sub


        Dim strColumn As String

        For Each d As DataRow In lstDr

            strColumn = d.Item("CampoRel")

            If Not Me.Grid.Columns.Item(strColumn) Is Nothing Then

                Me.Grid.Columns.Item(strColumn).ButtonStyle = ButtonStyle.Ellipsis
                Me.Grid.Columns.Item(strColumn).EditType = EditType.TextBox

                If Not Me.Grid.Columns.Contains(strColumn & "_1") Then
                    Me.Grid.Columns.Add(strColumn & "_1")
                    Me.Grid.Columns.Item(strColumn & "_1").Visible = False
                    Me.Grid.Columns.Item(strColumn & "_1").EditType = EditType.NoEdit
                End If

                'Crear el Format Condition y su Filter Condition.
                LoadFormatCondition(strColumn)
            End If

        Next

    End Sub

    ''' <summary>
    ''' Only rows with ValorUnico True are used. Unique fields get no background of their own, just
    ''' the hidden "_1" column and the error-colour condition.
    ''' </summary>
    Private Sub LoadFormatosColumnasValorUnico(ByVal dtPlantilla As DataTable)
        If dtPlantilla Is Nothing OrElse dtPlantilla.Rows.Count = 0 Then Exit Sub

        Dim lstDr = (From dr1 In dtPlantilla Where Not dr1.IsNull("ValorUnico") AndAlso dr1.Item("ValorUnico") = True Select dr1).ToList
        If lstDr Is Nothing OrElse lstDr.Count <= 0 Then Exit Sub


        Dim strColumn As String

        For Each d As DataRow In lstDr

            strColumn = d.Item("Campo")
            If Not Me.Grid.Columns.Item(strColumn) Is Nothing Then

                If Not Me.Grid.Columns.Contains(strColumn & "_1") Then
                    Me.Grid.Columns.Add(strColumn & "_1")
                    Me.Grid.Columns.Item(strColumn & "_1").Visible = False
                    Me.Grid.Columns.Item(strColumn & "_1").EditType = EditType.NoEdit
                End If

                'Crear el Format Condition y su Filter Condition.
                LoadFormatCondition(strColumn)
            End If

        Next

    End Sub

    ''' <summary>
    ''' Adds a condition that paints the cell in ColumnName with the error panel's colour when the
    ''' same row's "ColumnName_1" equals 1. Every caller creates that "_1" column first. For
    ''' example, CodCliente_1 = 1 turns the CodCliente cell to the error colour, and any other value
    ''' leaves its normal style.
    ''' </summary>
    Private Sub LoadFormatCondition(ByVal ColumnName As String)

        'Crear el Format Condition y su Filter Condition.
        Dim fcObligatoria As New Janus.Windows.GridEX.GridEXFormatCondition
        fcObligatoria.Column = Me.Grid.Columns.Item(ColumnName)
        Dim fstObligatoria As New GridEXFormatStyle
        fstObligatoria.BackColor = pnlColorDatosIncorrectos.BackColor
        fcObligatoria.FormatStyle = fstObligatoria
        fcObligatoria.TargetColumn = Me.Grid.Columns.Item(ColumnName)
        Dim fcfObligatoria As New GridEXFilterCondition
        fcfObligatoria.Column = Me.Grid.Columns.Item(ColumnName & "_1")
        fcfObligatoria.ConditionOperator = ConditionOperator.Equal
        fcfObligatoria.Value1 = 1
        fcObligatoria.FilterCondition = fcfObligatoria
        Me.Grid.RootTable.FormatConditions.Add(fcObligatoria)

    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        If e.Row.RowType = RowType.Record Then
            ' The Nothing checks allow for a grid whose columns were cleared because the table has
            ' no configuration.
            If Not e.Row.Cells("Errores") Is Nothing AndAlso Length(e.Row.Cells("Errores").Value) > 0 Then
                e.Row.Cells("Errores").ImageIndex = 1
            End If

            If Not e.Row.Cells("Repetida") Is Nothing AndAlso Length(e.Row.Cells("Repetida").Value) > 0 Then
                For Each col As Janus.Windows.GridEX.GridEXColumn In Grid.Columns
                    e.Row.Cells(col).FormatStyle = Me.Grid.FormatStyles("RepetidaFormatStyle")
                Next

            End If

        End If

    End Sub

    ''' <summary>
    ''' Looks up the relation whose ColumRel equals the clicked column and uses the first match's
    ''' TablaPrim and ColumPrim in the replace dialog. The user's choice sets the scope: the current
    ''' row, every error row with the same value, or every error row in the column.
    ''' </summary>
    Private Sub Grid_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.ColumnButtonClick

        Dim fl As New Filter
        fl.Add("ColumRel", FilterOperator.Equal, e.Column.Key)

        Dim rowFiltered() As DataRow = dtCamposRelacionados.Select(fl.Compose(New AdoFilterComposer))

        If Not rowFiltered Is Nothing AndAlso rowFiltered.Length > 0 Then

            Dim frmRemp As New frmRemplazar

            ' Concatenating String.Empty turns a DBNull or Nothing cell into "", which
            ' AplicarCambios treats as a null value.
            Dim valor As String = CStr(Grid.GetValue(e.Column.Key) & String.Empty)

            Select Case frmRemp.AbrirRemplazar(valor, CStr(rowFiltered(0).Item("TablaPrim")), CStr(rowFiltered(0).Item("ColumPrim")))

                Case frmRemplazar.TipoReemplazo.SelectedRecord
                    AplicarCambios(valor, frmRemp.ValorNuevo, e.Column.Key, True, False, False)

                Case frmRemplazar.TipoReemplazo.AllEqualErrors
                    AplicarCambios(valor, frmRemp.ValorNuevo, e.Column.Key, False, True, False)

                Case frmRemplazar.TipoReemplazo.AllErrors
                    AplicarCambios(valor, frmRemp.ValorNuevo, e.Column.Key, False, False, True)

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Writes Value into Column for the chosen scope. The current row goes through Grid.SetValue;
    ''' the other scopes select rows whose "Column_1" is 1 and also match OldValue. If three rows
    ''' hold C9 with the mark at 1 and a fourth holds C9 with it at 0, AllEqualErrors changes only
    ''' the three. The edited rows become Modified, so UpdateData picks them up.
    ''' </summary>
    Private Sub AplicarCambios(ByVal OldValue As String, ByVal Value As String, ByVal Column As String, Optional ByVal ReplaceSelectedRecord As Boolean = False, _
                                Optional ByVal ReplaceAllEqualErrors As Boolean = False, Optional ByVal ReplaceAllErrors As Boolean = False)

        If ReplaceSelectedRecord Then
            Grid.SetValue(Column, Value)
        Else
            Dim dt As DataTable = CType(Grid.DataSource, DataTable)
            Dim filtro As New Cyrinex.Expertis.Engine.Filter

            If ReplaceAllEqualErrors Then
                ' An empty OldValue stands for a null cell, so the match is IS NULL instead of an
                ' equality test.
                If Len(OldValue) > 0 Then
                    filtro.Add(Column, FilterOperator.Equal, OldValue)
                Else
                    filtro.Add(New IsNullFilterItem(Column))
                End If
                filtro.Add(Column & "_1", FilterOperator.Equal, 1)
            ElseIf ReplaceAllErrors Then
                ' For AllErrors the value test is ORed: equal to, like, or null when OldValue is
                ' set, and only null when it is empty. That group is then ANDed with the "_1"
                ' mark.
                Dim fl As New Filter(FilterUnionOperator.Or)
                If Len(OldValue) > 0 Then
                    fl.Add(Column, FilterOperator.Equal, OldValue)
                    fl.Add(Column, FilterOperator.Like, OldValue)
                End If
                fl.Add(New IsNullFilterItem(Column))
                filtro.Add(Column & "_1", FilterOperator.Equal, 1)
                filtro.Add(fl)
            End If
            Dim rowFiltered() As DataRow = dt.Select(filtro.Compose(New AdoFilterComposer))

            Dim dr As DataRow
            For i As Integer = 0 To rowFiltered.Length - 1
                dr = rowFiltered(i)
                dr.Item(Column) = Value
            Next
            Me.Grid.DataSource = dt
        End If

    End Sub

    ''' <summary>
    ''' Clicking a non-empty Errores cell opens frmErrores with that row's full error text; other
    ''' columns do nothing.
    ''' </summary>
    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click

        Dim ga As GridArea = Grid.HitTest
        If ga = GridArea.RecordsField Or ga = GridArea.Cell Then
            Dim col As Janus.Windows.GridEX.GridEXColumn = Grid.ColumnFromPoint
            If Not IsNothing(col) Then
                Select Case col.Key
                    Case "Errores"
                        If Length(Me.Grid.Value("Errores")) > 0 Then
                            Dim frm As New frmErrores
                            frm.Texto = Me.Grid.Value("Errores")
                            frm.ShowDialog()
                        End If
                End Select

            End If
        End If

    End Sub

    ''' <summary>
    ''' Clearing the filter disables check and save until the next import.
    ''' </summary>
    Private Sub CIRecuperarDatos_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        HabilitarAcciones(InheritableBoolean.False)
    End Sub

    ''' <summary>
    ''' Sends only the rows changed since the last AcceptChanges, using a table named
    ''' "&lt;Tabla&gt;_TEMP" (Articulos becomes Articulos_TEMP), to UpdateDatosTemporales. The
    ''' returned data is validated again with ValidarDatosMigracion and rebound. With no changes
    ''' nothing is sent and RecordsState is left as it is.
    ''' </summary>
    Public Overloads Overrides Sub UpdateData(Optional ByVal endCurrentEdit As Boolean = True)

        Dim dtChanges As DataTable = CType(Me.Grid.DataSource, DataTable).GetChanges

        If Not dtChanges Is Nothing AndAlso dtChanges.Rows.Count > 0 Then

            dtChanges.TableName = cbxTabla.Value & "_TEMP"

            Dim dtDatos As DataTable = ExpertisApp.ExecuteTask(Of DataTable, DataTable)(AddressOf MigracionDatos.UpdateDatosTemporales, dtChanges)

            Dim info As New ConfigDatosMigracion(cbxTabla.Value, dtDatos, mConfigTipoImportacion)

            info = ExpertisApp.ExecuteTask(Of ConfigDatosMigracion, ConfigDatosMigracion)(AddressOf MigracionDatos.ValidarDatosMigracion, info)
            info.dtDatos.AcceptChanges()

            BindEditEvents(info.dtDatos)

            Me.Grid.DataSource = info.dtDatos
            ' The Errores column is shown or hidden from the new validation result alone.
            Me.Grid.Columns.Item("Errores").Visible = info.blnErrores

            Me.RecordsState = UI.RecordsState.DataLoaded

        End If

    End Sub

#End Region

#Region "Borrado/Actualización de la Tabla Temporal"

    ''' <summary>
    ''' Drops the temp data for the current table whenever the form closes, outside test mode.
    ''' </summary>
    Private Sub CIRecuperarDatos_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        BorrarTablaTemporal()
    End Sub

    ''' <summary>
    ''' In test mode nothing is dropped, so QueryExecuting can still read "&lt;Tabla&gt;_temp"
    ''' later. Otherwise the drop runs only when mTabla is non-empty.
    ''' </summary>
    Private Sub BorrarTablaTemporal()
        If mblnModoPruebas Then
        Else
            If Length(mTabla) > 0 Then
                Dim DgValoresTemp As MigracionDatos = New MigracionDatos
                ExpertisApp.ExecuteTask(Of String)(AddressOf MigracionDatos.DropTable, mTabla)
            End If
        End If

    End Sub

#End Region

#Region "Modo pruebas"

    ''' <summary>
    ''' Active only in test mode. It loads everything from "&lt;Tabla&gt;_temp" straight through
    ''' DataEngine with an empty Filter, then enables check and save.
    ''' </summary>
    Private Sub CIRecuperarDatos_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        If mblnModoPruebas Then
            Dim dtFilter As DataTable = (New DataEngine).Filter("SELECT * FROM " & cbxTabla.Value & "_temp", New Filter)
            Me.Grid.DataSource = dtFilter

            HabilitarAcciones(InheritableBoolean.True)
        End If
    End Sub

#End Region

#Region "Delegados para el ProgressBar"

    ''' <summary>
    ''' Delegate types for FrmProgresoProceso.Start; DatosImportacion and AddDatosMigracion match
    ''' Importacion and AddDatos exactly.
    ''' </summary>
    Private Delegate Function DatosImportacion(ByVal datos As ConfigDatosMigracion) As DataTable
    Private Delegate Function ValidaDatosMigracion(ByVal info As ConfigDatosMigracion) As ConfigDatosMigracion
    Private Delegate Function AddDatosMigracion(ByVal info As ConfigDatosMigracion) As ConfigDatosMigracion

#End Region

End Class
