' Imports farm work parts or treatment records from an Excel workbook into a grid, checks them
' with business routines and saves them. The grid's DataTable carries the data from step to step:
' the import fills it, the check replaces it with a flagged copy, and saving reads it again.
' CmbTipoPlantilla.Value picks the branch in every step: it sets the grid layout, the sheet name,
' the default file name and which check and save routines run. Changing it clears the chosen path
' and disables check and save until a new import loads rows. Saving always runs a fresh check
' first.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business

Public Class CIImportacionPartesTrabajoFinca
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    ''' <summary>
    ''' These two captions are also the keys that HabilitarAcciones uses to look up the commands in
    ''' ExecuteActions, so a caption and its key must stay the same string.
    ''' </summary>
    Private Const cnCHEQUEARDATOS As String = "Chequear Datos"
    Private Const cnGUARDARDATOS As String = "Guardar Datos"
    ''' <summary>
    ''' The default file names are suggested in the open dialog and copied from the installation
    ''' folder into the import folder when they are missing there.
    ''' </summary>
    Private Const FicheroImportacionParte As String = "ImportacionPartesFincas.xls"
    Private Const FicheroImportacionMaterial As String = "ImportacionTratamientosFincas.xls"

    ''' <summary>
    ''' Set only by CmbTipoPlantilla_ValueChanged, to one of the two file-name constants.
    ''' cmbPlantilla_Click builds the template path from it.
    ''' </summary>
    Private FicheroImportacion As String

    ''' <summary>
    ''' These delegate types give FrmProgresoProceso.Start a typed target. GetDatosExcel,
    ''' ChequeoDeDatos and GuardadoDeDatos match them, and each caller casts the Object that Start
    ''' returns back to the matching type.
    ''' </summary>
    Private Delegate Function ChequeoDatos() As DataTable
    Private Delegate Function GuardadoDatos() As Boolean
    Private Delegate Function ObtencionDatos() As DataTable

    Private Sub LoadGridActions()
        grid.Actions.Add("Ver Finca", New ActionProcedure(AddressOf VerArticulo))
    End Sub

    ''' <summary>
    ''' Opens the farm maintenance form, filtered on the CFinca of the current grid row.
    ''' </summary>
    Private Sub VerArticulo()

        ' Invocamos al formulario principal pasándole como parámetro el filtro elegido.
        ExpertisApp.OpenForm("MntoFinca", New StringFilterItem("CFinca", FilterOperator.Equal, grid.Value("CFinca")), Nothing, Nothing)

    End Sub

    Private Sub LoadToolBarActions()
        'acciones relacionadas con el formulario
        FormActions.Add("Importar datos de Excel", AddressOf ImportarDatosExcel, ExpertisApp.GetIcon("data_into.ico", Nothing))
        AddSeparator()
        FormActions.Add(cnCHEQUEARDATOS, AddressOf ChequearDatos, ExpertisApp.GetIcon("data_ok.ico", Nothing))
        AddSeparator()
        FormActions.Add(cnGUARDARDATOS, AddressOf InsertDatosExcel, ExpertisApp.GetIcon("data_disk.ico", Nothing))

        ' Check and save stay disabled until ImportarDatosExcel loads at least one row. Changing
        ' the template type disables them again.
        HabilitarAcciones(Janus.Windows.UI.InheritableBoolean.False)
        Toolbar.Commands("ExecuteQuery").Visible = Janus.Windows.UI.InheritableBoolean.False
        Toolbar.Commands("ClearFilter").Enabled = Janus.Windows.UI.InheritableBoolean.False
        Toolbar.Commands("ExecuteActions").Enabled = Janus.Windows.UI.InheritableBoolean.True

    End Sub

    Private Sub LoadEnums()
        ' The combo holds enumBdgOrigenParteAgrupado values. Each Select Case in this form handles
        ' only Trabajo and Tratamiento.
        CmbTipoPlantilla.DataSource = EnumData.EnumView("enumBdgOrigenParteAgrupado")
    End Sub

    Private Sub HabilitarAcciones(ByVal Habilitar As Janus.Windows.UI.InheritableBoolean)
        ExecuteActions.Commands(cnCHEQUEARDATOS).Enabled = Habilitar
        ExecuteActions.Commands(cnGUARDARDATOS).Enabled = Habilitar
    End Sub

    Private Sub ConfigColsGrid()

        Dim Columna As Janus.Windows.GridEX.GridEXColumn
        Dim AdvSearchColumns As Cyrinex.Expertis.Engine.UI.AdvSearchColumns

        ' The old data source and columns are dropped first, so rows from the previous template
        ' type are never shown under the new layout.
        grid.DataSource = Nothing
        grid.AdvSearchColumns.Clear()
        grid.Columns.Clear()

        ' With no template type chosen, the grid is left with no columns.
        If [Global].Length(CmbTipoPlantilla.Value) > 0 Then

            Select Case CInt(CmbTipoPlantilla.Value)

                Case enumBdgOrigenParteAgrupado.Trabajo
                    ' COLUMNA FINCA

                    Columna = New Janus.Windows.GridEX.GridEXColumn
                    ' DataMember binds to the DataTable read from the sheet. That table takes its
                    ' column names from the sheet's header row, so the headers must match these
                    ' names or the column stays empty.
                    Columna.DataMember = "CFinca"
                    Columna.Key = "CFinca"
                    Columna.Caption = "Finca"
                    Columna.EditType = Janus.Windows.GridEX.EditType.TextBox
                    grid.Columns.Add(Columna)

                    ' COLUMNA OPERARIO
                    Columna = New Janus.Windows.GridEX.GridEXColumn
                    Columna.DataMember = "IDOperario"
                    Columna.Key = "IDOperario"
                    Columna.Caption = "Operario"
                    Columna.EditType = Janus.Windows.GridEX.EditType.TextBox
                    grid.Columns.Add(Columna)

                    ' COLUMNA FECHA

                    Columna = New Janus.Windows.GridEX.GridEXColumn
                    Columna.DataMember = "Fecha"
                    Columna.Key = "Fecha"
                    Columna.Caption = "Fecha"
                    Columna.EditType = Janus.Windows.GridEX.EditType.CalendarCombo
                    Columna.FormatString = "dd/MM/yyyy"
                    grid.Columns.Add(Columna)


                    ' COLUMNA CODTRABAJO
                    Columna = New Janus.Windows.GridEX.GridEXColumn
                    Columna.DataMember = "CodTrabajo"
                    Columna.Key = "CodTrabajo"
                    Columna.Caption = "CodTrabajo"
                    Columna.EditType = Janus.Windows.GridEX.EditType.TextBox
                    grid.Columns.Add(Columna)

                    ' COLUMNA HORASREALMOD
                    Columna = New Janus.Windows.GridEX.GridEXColumn
                    Columna.DataMember = "HorasRealMOD"
                    Columna.Key = "HorasRealMOD"
                    Columna.Caption = "Horas"
                    Columna.EditType = Janus.Windows.GridEX.EditType.TextBox
                    grid.Columns.Add(Columna)

                    ' COLUMNA OBSERVACIONES
                    Columna = New Janus.Windows.GridEX.GridEXColumn
                    Columna.DataMember = "Observaciones"
                    Columna.Key = "Observaciones"
                    Columna.Caption = "Observaciones"
                    Columna.EditType = Janus.Windows.GridEX.EditType.TextBox
                    grid.Columns.Add(Columna)

                    ' COLUMNA HORA DE INICIO
                    Columna = New Janus.Windows.GridEX.GridEXColumn
                    Columna.DataMember = "IDHora"
                    Columna.Key = "IDHora"
                    Columna.Caption = "Hora"
                    Columna.EditType = Janus.Windows.GridEX.EditType.TextBox
                    grid.Columns.Add(Columna)

                    ' COLUMNA ERROR
                    Columna = New Janus.Windows.GridEX.GridEXColumn
                    ' Error and Mensaje are filled by the business check and added by TratarExcel
                    ' when the sheet lacks them. They stay hidden until a check flags a row.
                    Columna.DataMember = "Error"
                    Columna.Key = "Error"
                    Columna.Caption = "Error"
                    Columna.ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
                    Columna.EditType = Janus.Windows.GridEX.EditType.NoEdit
                    Columna.Visible = False
                    Columna.Width = 50
                    grid.Columns.Add(Columna)

                    ' COLUMNA MENSAJE
                    Columna = New Janus.Windows.GridEX.GridEXColumn
                    Columna.DataMember = "Mensaje"
                    Columna.Key = "Mensaje"
                    Columna.Caption = "Mensaje"
                    Columna.EditType = Janus.Windows.GridEX.EditType.NoEdit
                    Columna.Visible = False
                    Columna.Width = 200
                    grid.Columns.Add(Columna)

                    ' Each entry pairs a grid column with a lookup source and the field searched
                    ' in it.
                    AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns
                    AdvSearchColumns.Add(New AdvSearchColumn("CFinca", "BdgFinca", "CFinca"))
                    AdvSearchColumns.Add(New AdvSearchColumn("IDOperario", "Operario", "IDOperario"))
                    AdvSearchColumns.Add(New AdvSearchColumn("CodTrabajo", "ObraTrabajo", "CodTrabajo"))
                    AdvSearchColumns.Add(New AdvSearchColumn("IDHora", "Hora", "IDHora"))

                    grid.AdvSearchColumns = AdvSearchColumns

                ' The treatment layout has no operator or hour column. It adds product and
                ' quantity instead and gives Mensaje a wider column.
                Case enumBdgOrigenParteAgrupado.Tratamiento

                    ' COLUMNA FINCA

                    Columna = New Janus.Windows.GridEX.GridEXColumn
                    Columna.DataMember = "CFinca"
                    Columna.Key = "CFinca"
                    Columna.Caption = "Finca"
                    Columna.EditType = Janus.Windows.GridEX.EditType.TextBox
                    grid.Columns.Add(Columna)

                    ' COLUMNA FECHA

                    Columna = New Janus.Windows.GridEX.GridEXColumn
                    Columna.DataMember = "Fecha"
                    Columna.Key = "Fecha"
                    Columna.Caption = "Fecha"
                    Columna.FormatString = "dd/MM/yyyy"
                    Columna.EditType = Janus.Windows.GridEX.EditType.CalendarCombo
                    grid.Columns.Add(Columna)

                    ' COLUMNA CODTRABAJO
                    Columna = New Janus.Windows.GridEX.GridEXColumn
                    Columna.DataMember = "CodTrabajo"
                    Columna.Key = "CodTrabajo"
                    Columna.Caption = "Trabajo"
                    Columna.EditType = Janus.Windows.GridEX.EditType.TextBox
                    grid.Columns.Add(Columna)

                    ' COLUMNA PRODUCTO
                    Columna = New Janus.Windows.GridEX.GridEXColumn
                    Columna.DataMember = "IDProducto"
                    Columna.Key = "IDProducto"
                    Columna.Caption = "Producto"
                    Columna.EditType = Janus.Windows.GridEX.EditType.TextBox
                    grid.Columns.Add(Columna)

                    ' COLUMNA CANTIDAD

                    Columna = New Janus.Windows.GridEX.GridEXColumn
                    Columna.DataMember = "Cantidad"
                    Columna.Key = "Cantidad"
                    Columna.Caption = "Cantidad"
                    Columna.EditType = Janus.Windows.GridEX.EditType.TextBox
                    grid.Columns.Add(Columna)

                    ' COLUMNA ERROR
                    Columna = New Janus.Windows.GridEX.GridEXColumn
                    Columna.DataMember = "Error"
                    Columna.Key = "Error"
                    Columna.Caption = "Error"
                    Columna.ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
                    Columna.EditType = Janus.Windows.GridEX.EditType.NoEdit
                    Columna.Visible = False
                    Columna.Width = 50
                    grid.Columns.Add(Columna)

                    ' COLUMNA MENSAJE
                    Columna = New Janus.Windows.GridEX.GridEXColumn
                    Columna.DataMember = "Mensaje"
                    Columna.Key = "Mensaje"
                    Columna.Caption = "Mensaje"
                    Columna.EditType = Janus.Windows.GridEX.EditType.NoEdit
                    Columna.Visible = False
                    Columna.Width = 350
                    grid.Columns.Add(Columna)

                    AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns
                    AdvSearchColumns.Add(New AdvSearchColumn("CFinca", "BdgFinca", "CFinca"))
                    AdvSearchColumns.Add(New AdvSearchColumn("CodTrabajo", "ObraTrabajo", "CodTrabajo"))
                    ' The product column is looked up in the article source by IDArticulo, not by
                    ' a field of the same name.
                    AdvSearchColumns.Add(New AdvSearchColumn("IDProducto", "Articulo", "IDArticulo"))
                    grid.AdvSearchColumns = AdvSearchColumns

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Reads the chosen workbook through a progress form and binds the result to the grid. A
    ''' template type and a file path must both be set first.
    ''' </summary>
    Private Sub ImportarDatosExcel()

        Dim RealizarImportacion As Boolean

        ' Limpiamos las columnas de error y mensaje
        If grid.Columns.Contains("Error") Then
            ' Freshly read data carries no check results, so any flag columns shown by an earlier
            ' check are hidden again.
            grid.Columns("Error").Visible = False
        End If
        If grid.Columns.Contains("Mensaje") Then
            grid.Columns("Mensaje").Visible = False
        End If

        If [Global].Length(CmbTipoPlantilla.Value) > 0 Then
            If [Global].Length(txtRutaPlantilla.Text) > 0 Then
                RealizarImportacion = True
                ' Como está en una grid, se le advierte al usuario que va a perderse la edición realizada
                If grid.RowCount > 0 Then
                    If ExpertisApp.GenerateMessage("Se volverán a traer los datos de Excel. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                        RealizarImportacion = False
                    End If
                End If

                If RealizarImportacion Then
                    Dim Mensaje, Titulo As String
                    Dim dttExcel As DataTable
                    Dim tareaObtDatos As ObtencionDatos
                    Dim ProgressForm As Cyrinex.Expertis.Application.ERP.CommonClasses.FrmProgresoProceso

                    Mensaje = "Se están obteniendo los datos de Excel, el proceso puede tardar unos minutos."
                    Titulo = "Proceso de lectura de Excel "

                    tareaObtDatos = AddressOf GetDatosExcel
                    ProgressForm = New CommonClasses.FrmProgresoProceso
                    ' GetDatosExcel returns Nothing when the file can't be read, so a failed read
                    ' ends in the no-data message below, not in an error.
                    dttExcel = CType(ProgressForm.Start(tareaObtDatos, Nothing, Mensaje, Titulo), DataTable)

                    If Not dttExcel Is Nothing AndAlso dttExcel.Rows.Count > 0 Then
                        ' TratarExcel adds the Error and Mensaje columns before binding, so the
                        ' check has fields to write to and the grid's flag columns have data.
                        grid.DataSource = TratarExcel(dttExcel)
                        Toolbar.Commands("ClearFilter").Enabled = Janus.Windows.UI.InheritableBoolean.True
                        HabilitarAcciones(Janus.Windows.UI.InheritableBoolean.True)
                    Else
                        ExpertisApp.GenerateMessage("No hay datos a importar de Excel.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
            Else
                ExpertisApp.GenerateMessage("Seleccione una Plantilla.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            ExpertisApp.GenerateMessage("Seleccione un Tipo de Plantilla.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Adds whichever of the Error and Mensaje columns is missing, so the bound grid
    ''' columns and the business check have fields to fill.
    ''' </summary>
    Private Function TratarExcel(ByVal dttSource As DataTable) As DataTable
        If dttSource Is Nothing Then Return dttSource

        If dttSource.Columns.Contains("Error") And dttSource.Columns.Contains("Mensaje") Then
            Return dttSource
        Else
            ' When the sheet already has only one of the two columns, only the missing one is
            ' added, and the existing one keeps the type it was read with.
            If Not dttSource.Columns.Contains("Error") Then dttSource.Columns.Add("Error", GetType(Boolean))
            If Not dttSource.Columns.Contains("Mensaje") Then dttSource.Columns.Add("Mensaje", GetType(String))
        End If

        Return dttSource

    End Function


    ''' <summary>
    ''' Picks the OLE DB provider from the file extension: Jet for .xls and ACE for .xlsx. Option
    ''' Compare Text makes this comparison case-insensitive, so ".XLSX" also matches. Any other
    ''' extension leaves the connection string empty, the Open fails inside the Try, and the method
    ''' returns Nothing.
    ''' </summary>
    Private Function GetDatosExcel() As DataTable
        Dim strConnect As String = String.Empty
        Dim file As New IO.FileInfo(txtRutaPlantilla.Text)
        If file.Extension = ".xls" Then
            strConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & txtRutaPlantilla.Text & ";" & "Extended Properties=Excel 8.0;"
        ElseIf file.Extension = ".xlsx" Then
            strConnect = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & txtRutaPlantilla.Text & ";" & "Extended Properties=Excel 12.0 Xml;"
        End If

        Dim strexcelconnect As New OleDb.OleDbConnection(strConnect)

        Dim dsData As New DataSet
        Dim dadCommand As OleDb.OleDbCommand

        Try
            strexcelconnect.Open()
            ' The workbook must contain a sheet named Partes for work parts or Tratamientos for
            ' treatments. Otherwise the query fails and no data is returned.
            Select Case CInt(CmbTipoPlantilla.Value)

                Case enumBdgOrigenParteAgrupado.Trabajo
                    dadCommand = New OleDb.OleDbCommand("SELECT * FROM [Partes$]", strexcelconnect)
                Case enumBdgOrigenParteAgrupado.Tratamiento
                    dadCommand = New OleDb.OleDbCommand("SELECT * FROM [Tratamientos$]", strexcelconnect)

            End Select

            Dim myDataAdapter As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter()
            myDataAdapter.SelectCommand = dadCommand
            myDataAdapter.Fill(dsData)
        Catch ex As Exception
            ' No lanzamos la excepción
        Finally
            strexcelconnect.Close()
        End Try

        If dsData.Tables.Count > 0 Then
            ' Recorremos columna a columna para tratar las columnas Date
            ' Con el DataAdapter del OLE siempre coge como DateTime y no como date
            For Each dc As DataColumn In dsData.Tables(0).Columns
                ' A DataTable column defaults to UnspecifiedLocal. Switching the read date columns
                ' to Unspecified keeps a time-zone offset out of their values when the table is
                ' serialized to the business tier.
                If dc.DataType Is Type.GetType("System.DateTime") Then
                    dc.DateTimeMode = DataSetDateTime.Unspecified
                End If
            Next
            Return dsData.Tables(0)
        Else
            Return Nothing
        End If

    End Function


    ''' <summary>
    ''' Runs ChequeoDeDatos in a progress form. The table it returns replaces the grid's data
    ''' source, so the flags and messages from the business check become visible.
    ''' </summary>
    Private Sub ChequearDatos()

        Dim dtSource As DataTable

        dtSource = grid.DataSource

        If Not dtSource Is Nothing AndAlso dtSource.Rows.Count > 0 Then
            Dim Mensaje As String
            Dim Titulo As String
            Dim tareaChequeo As ChequeoDatos
            Dim dtaDestino As DataTable, dtaFuente As DataTable
            Dim frmProgreso As Cyrinex.Expertis.Application.ERP.CommonClasses.FrmProgresoProceso
            Dim DrCh() As DataRow

            Mensaje = "Se están chequeando los datos, el proceso puede tardar unos minutos."
            Titulo = "Proceso de chequeo de datos"

            dtaFuente = grid.DataSource
            tareaChequeo = AddressOf ChequeoDeDatos

            frmProgreso = New Cyrinex.Expertis.Application.ERP.CommonClasses.FrmProgresoProceso
            dtaDestino = frmProgreso.Start(tareaChequeo, Nothing, Mensaje, Titulo)

            grid.DataSource = dtaDestino

            ' Rows the business check marked as wrong have Error set. When none are found, the
            ' flag columns are hidden again.
            DrCh = dtaDestino.Select("Error = 1")
            If DrCh.Length <= 0 Then
                grid.Columns("Error").Visible = False
                grid.Columns("Mensaje").Visible = False
                ExpertisApp.GenerateMessage("Datos chequeados correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                grid.Columns("Error").Visible = True
                grid.Columns("Mensaje").Visible = True
                ExpertisApp.GenerateMessage("Hay datos incorrectos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ExpertisApp.GenerateMessage("No hay líneas a chequear.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Reads the grid's current data source directly, so callers pass nothing. It sends the table
    ''' to ChequearPartes or ChequearPartesMaterial through ExecuteTask and returns the table that
    ''' routine produces.
    ''' </summary>
    Function ChequeoDeDatos() As DataTable
        Dim dtSource As DataTable = grid.DataSource
        Dim dtaDestino As New DataTable

        Select Case CInt(CmbTipoPlantilla.Value)

            Case enumBdgOrigenParteAgrupado.Trabajo

                dtaDestino = ExpertisApp.ExecuteTask(Of DataTable, DataTable)(AddressOf Business.Bodega.ObraParteAgrupado.ChequearPartes, dtSource)


            Case enumBdgOrigenParteAgrupado.Tratamiento

                dtaDestino = ExpertisApp.ExecuteTask(Of DataTable, DataTable)(AddressOf Business.Bodega.ObraParteAgrupado.ChequearPartesMaterial, dtSource)

        End Select

        Return dtaDestino
    End Function

    Private Sub InsertDatosExcel()

        Dim dtSource As DataTable

        dtSource = grid.DataSource

        If Not dtSource Is Nothing AndAlso dtSource.Rows.Count > 0 Then

            Dim dtaChequeado As DataTable
            Dim DrCh() As DataRow
            Dim Mensaje As String
            Dim Titulo As String
            Dim tareaGuardado As GuardadoDatos
            Dim Guardado As Boolean
            Dim ProgressForm As Cyrinex.Expertis.Application.ERP.CommonClasses.FrmProgresoProceso

            ' Saving always runs a fresh check first and goes ahead only if no row is flagged. The
            ' result is bound to the grid only when a row is flagged.
            dtaChequeado = ChequeoDeDatos()

            ' The result of this fresh check decides whether saving may go on.
            DrCh = dtaChequeado.Select("Error = 1")

            If DrCh.Length <= 0 Then

                ' Nothing is flagged, so any flag columns still shown from an earlier check are
                ' hidden before saving.
                grid.Columns("Error").Visible = False
                grid.Columns("Mensaje").Visible = False

                Mensaje = "Se están chequeando y guardando los datos, el proceso puede tardar unos minutos."
                Titulo = "Proceso de chequeo y guardado de datos"

                tareaGuardado = AddressOf GuardadoDeDatos

                ProgressForm = New Cyrinex.Expertis.Application.ERP.CommonClasses.FrmProgresoProceso
                ' GuardadoDeDatos runs in the progress form, and its Object result is cast back to
                ' Boolean. When the save returns False, this method shows no message of its own.
                Guardado = CBool(ProgressForm.Start(tareaGuardado, Nothing, Mensaje, Titulo))

                If Guardado Then

                    ' After a successful save, the form's ClearFilter command is triggered, and
                    ' then the success message is shown.
                    ClearFilter.InvokeOnClick()

                    ExpertisApp.GenerateMessage("Datos guardados correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            Else

                ' The grid is rebound only in the failure case, so the user sees which rows
                ' blocked the save.
                grid.DataSource = dtaChequeado
                grid.Columns("Error").Visible = True
                grid.Columns("Mensaje").Visible = True

                ExpertisApp.GenerateMessage("No se han podido guardar los datos. Hay datos incorrectos.", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            End If
        Else
            ExpertisApp.GenerateMessage("No hay líneas a guardar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Wraps the grid's table in dataDatosImportacionPT or dataDatosImportacionMat, depending on
    ''' the template type, and passes it to the matching Generar routine. It stays False when the
    ''' type matches neither branch.
    ''' </summary>
    Function GuardadoDeDatos() As Boolean

        Dim Guardado As Boolean = False
        Dim dtSource As DataTable
        dtSource = grid.DataSource

        Select Case CInt(CmbTipoPlantilla.Value)

            Case enumBdgOrigenParteAgrupado.Trabajo

                Dim odbDatos As New Business.Bodega.ObraParteAgrupado.dataDatosImportacionPT(dtSource)
                Guardado = ExpertisApp.ExecuteTask(Of Business.Bodega.ObraParteAgrupado.dataDatosImportacionPT, Boolean)(AddressOf Business.Bodega.ObraParteAgrupado.GenerarPartesTrabajosExcel, odbDatos)

            Case enumBdgOrigenParteAgrupado.Tratamiento

                Dim odbDatos As New Business.Bodega.ObraParteAgrupado.dataDatosImportacionMat(dtSource)
                Guardado = ExpertisApp.ExecuteTask(Of Business.Bodega.ObraParteAgrupado.dataDatosImportacionMat, Boolean)(AddressOf Business.Bodega.ObraParteAgrupado.GenerarPartesMaterialExcel, odbDatos)

        End Select

        Return Guardado

    End Function


    ''' <summary>
    ''' Grid actions and toolbar actions are registered before the template-type combo is filled.
    ''' </summary>
    Private Sub CIImportacionPartesTrabajoFinca_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadGridActions()
        LoadToolBarActions()
        LoadEnums()
    End Sub

    ''' <summary>
    ''' Works out the import folder: the RutaImportacionFicheros parameter, or the application path
    ''' when that is empty. The folder is created if it is missing. A confirmed file choice is then
    ''' imported and checked straight away.
    ''' </summary>
    Private Sub cmbPlantilla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPlantilla.Click
        Dim strPath, strFichero, PathInstalacion As String
        Dim ubicacionPlantilla As Business.General.Parametro

        If [Global].Length(CmbTipoPlantilla.Value) > 0 Then
            ubicacionPlantilla = New Business.General.Parametro

            strPath = ubicacionPlantilla.RutaImportacionFicheros

            If [Global].Length(strPath) = 0 Then strPath = ExpertisApp.Path

            If Not System.IO.Directory.Exists(strPath) Then
                System.IO.Directory.CreateDirectory(strPath)
            End If

            ' 19/10/2007 Solo controlamos que exista el fichero de plantilla si no están utilizando el ejecutable que se copió en tiempo de instalación
            If strPath <> ExpertisApp.Path Then
                ' Adds a trailing backslash when the last backslash is not the final character.
                ' For example, "C:\Import" has its last backslash at 3 and a length of 9, so it
                ' becomes "C:\Import\".
                If InStrRev(strPath, "\") <> strPath.Length Then
                    strPath &= "\"
                End If

                ' FicheroImportacion comes from the last template-type change. It names the
                ' default template for that type.
                strFichero = strPath & FicheroImportacion

                If Not IO.File.Exists(strFichero) Then
                    PathInstalacion = ExpertisApp.Path & "\" & FicheroImportacion
                    ' The installation copy is copied in only when it exists. Without it, the
                    ' dialog still opens in the folder with the default name filled in.
                    If IO.File.Exists(PathInstalacion) Then
                        ' Existe el fichero plantilla en el directorio de instalación se copia en la ruta prefijada si no lo encuentra en la suya.
                        IO.File.Copy(PathInstalacion, strFichero)
                    End If
                End If
            Else
                If InStrRev(strPath, "\") <> strPath.Length Then
                    strPath &= "\"
                End If
            End If

            ' Si no existe el fichero es que no existe en la ruta de instalación

            OpenFileDiag.InitialDirectory = strPath
            OpenFileDiag.Filter = "Excel 97 - 2003(*.xls)|*.xls|Excel 2007 - Posterior(*.xlsx)|*.xlsx"
            OpenFileDiag.FileName = strPath & FicheroImportacion

            If OpenFileDiag.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                txtRutaPlantilla.Text = OpenFileDiag.FileName
                ' The check runs even when the user declined the new read or the read found
                ' nothing. It then works on whatever the grid already holds, or reports that there
                ' are no lines.
                ImportarDatosExcel()
                ChequearDatos()
            End If

        Else
            ExpertisApp.GenerateMessage("Debe seleccionar un Tipo de Plantilla previamente.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' A type change makes the chosen path, the grid layout and any loaded rows out of date. So the
    ''' path is cleared, the columns are rebuilt with no data, check and save are disabled, and the
    ''' default file name is switched.
    ''' </summary>
    Private Sub CmbTipoPlantilla_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTipoPlantilla.ValueChanged


        txtRutaPlantilla.Text = String.Empty

        ConfigColsGrid()


        HabilitarAcciones(Janus.Windows.UI.InheritableBoolean.False)

        Select Case CInt(CmbTipoPlantilla.Value)

            Case enumBdgOrigenParteAgrupado.Trabajo

                FicheroImportacion = FicheroImportacionParte

            Case enumBdgOrigenParteAgrupado.Tratamiento

                FicheroImportacion = FicheroImportacionMaterial

        End Select

    End Sub

    ''' <summary>
    ''' Gives the Mensaje cell the FMTError style on rows the check flagged. Nz treats a missing or
    ''' DBNull flag as not flagged.
    ''' </summary>
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow

        ' Rows with no cells, as when no template type has built any columns, are skipped, because
        ' the Error and Mensaje cells would not exist.
        If e.Row.Cells.Count > 0 Then
            If CBool([Global].Nz(e.Row.Cells("Error").Value, False)) Then
                e.Row.Cells("Mensaje").FormatStyle = grid.FormatStyles("FMTError")
            End If
        End If

    End Sub

End Class
