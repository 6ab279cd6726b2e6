' Imports Foss analyser results into a wine tab (grdVino) and a tank tab (grdDeposito), and lets
' the user validate, save or delete the checked lines of whichever tab is active. Toolbar actions
' registered at load read rows from an Access MDB over ODBC or from a CSV file. They hand those
' rows to BdgFossVino tasks for storage and then refresh the grid with Execute. A tab key of
' "Vino" routes every action to grdVino and any other key to grdDeposito, and CIPrimaryObject
' follows the same choice. Query execution adds the filter controls and, in multi-company mode,
' runs the query itself and regroups rows by company. Option Compare Text makes string comparisons
' here, including tab keys and SampleId changes, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Janus.Windows.GridEX

Partial Public Class FossVino

#Region " Constantes "
    ''' <summary>
    ''' Captions passed to FormActions.Add together with their handlers.
    ''' </summary>
    Protected Const cnACCION_LEER_FOSS_MDB As String = "Leer Fichero con análisis de vino de Foss (MDB)"
    Protected Const cnACCION_LEER_FOSS_CSV_VINO As String = "Leer Fichero con análisis de Vino (CSV)"
    Protected Const cnACCION_LEER_FOSS_CSV_DEPOSITO As String = "Leer Fichero con análisis de Depósito (CSV)"

    ''' <summary>
    ''' The two parameter names hold the default IDAnalisis for wine and for tank imports;
    ''' AnalisisPredeterminado is the view queried for that analysis's variables, sorted by Orden.
    ''' </summary>
    Private Const AnalisisFoss As String = "BDGFOSVIN"
    Private Const AnalisisFossDep As String = "BDGFOSDEP"
    Private Const AnalisisPredeterminado As String = "vNegAnalisisPredeterminadoFoss"
#End Region

#Region "leer Filtro Access"

    Private Const cnDelimiter As String = ";"

    Private Const cnPosDate As Integer = 4
#End Region

#Region "Class Param"
    ''' <summary>
    ''' Date range with both bounds optional through Nullable.
    ''' </summary>
    Public Class ParametrosDatosExcel
        Public FechaDesde As Nullable(Of Date)
        Public FechaHasta As Nullable(Of Date)
    End Class
#End Region

    Private mADV As New AdvSearchColumn

#Region " Events del formulario "

    Private Sub FossVino_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The guard keeps the designer from running data access. The date pickers are set before
        ' any reader uses them, and the grid is formatted before the primary object is chosen.
        If Not Me.DesignMode Then
            LoadToolbarActions()
            LoadEnums()
            LoadEmpresas()
            ' Both import date pickers start on today, so the MDB and CSV readers receive today's
            ' range unless the user changes it.
            clbFechaDesde.Value = Today.Date
            clbFechaHasta.Value = Today.Date
            InitFilterCriteria()
            LoadFormatGridAnalisis()

            ' CIPrimaryObject must point at the visible grid; Tab_SelectedTabChanged keeps it in
            ' step afterwards.
            If (Tab.SelectedTab.Key = "Vino") Then
                CIPrimaryObject = grdVino
            Else
                CIPrimaryObject = grdDeposito
            End If
        End If
    End Sub

#End Region

#Region "Carga Inicial Objetos"

    Private Sub LoadToolbarActions()
        ' The separators split the actions into three groups: reading, validating and saving, and
        ' deleting.
        Me.FormActions.Add(cnACCION_LEER_FOSS_MDB, AddressOf LeerAnalisisFoss)
        Me.FormActions.Add(cnACCION_LEER_FOSS_CSV_VINO, AddressOf LeerAnalisisVinoCsvFoss)
        Me.AddSeparator()

        Me.FormActions.Add(cnACCION_LEER_FOSS_CSV_DEPOSITO, AddressOf LeerDepositoFoss)
        Me.AddSeparator()

        Me.FormActions.Add("Validar Datos", AddressOf ValidarDatos)
        Me.FormActions.Add("Guardar datos de análisis", AddressOf ImportarDatosFoss)
        Me.AddSeparator()

        Me.FormActions.Add("Borrar linea seleccionadas", AddressOf BorrarLineas)
    End Sub

    Private Sub LoadEnums()
        cbxValidado.DataSource = New EnumData("Enumboolean")
        cbxRecuperado.DataSource = New EnumData("Enumboolean")
        cbxError.DataSource = New EnumData("Enumboolean")
    End Sub

    Private Sub LoadEmpresas()
        ' ExecuteTask is called with no argument. The returned table of user databases feeds the
        ' company selector, whose value later becomes an IDBaseDatos Guid filter.
        CmbEmpresas.DataSource = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Comunes.GetUserDataBases, Nothing)
    End Sub

    Private Sub InitFilterCriteria()
        ' Only Recuperado gets a default; FossVino_FilterCleared calls this again to restore it
        ' after the filter is cleared.
        Me.cbxRecuperado.Value = 0
    End Sub

    Private Sub LoadFormatGridAnalisis()
        LoadFormatGridVino()
        LoadFormatGridDeposito()
    End Sub

    ''' <summary>
    ''' Captions the wine grid from the default BDGFOSVIN analysis: only variables with a CodigoFoss
    ''' are read, sorted by Orden. The nth row captions Var n and hides CodVar n, and every pair
    ''' after the last row up to 30 is hidden. For example, 5 variables caption Var1..Var5 and hide
    ''' Var6..Var30 and CodVar1..CodVar30. With no variables the grid is left as designed. The grid
    ''' needs a Var/CodVar column pair for each variable row.
    ''' </summary>
    Private Sub LoadFormatGridVino()
        Dim valorDefectoAnalisis As String
        Dim filtro As Filter
        Dim dtAnalisis As DataTable
        Dim par As Parametro
        Dim grid As Grid

        filtro = New Filter
        par = New Parametro
        valorDefectoAnalisis = par.ObtenerPredeterminado(AnalisisFoss)
        filtro.Add(New StringFilterItem("IDAnalisis", valorDefectoAnalisis))
        filtro.Add(New IsNullFilterItem("CodigoFoss", False))
        dtAnalisis = New DataEngine().Filter(AnalisisPredeterminado, filtro, Nothing, "Orden", False, False)

        If Not IsNothing(dtAnalisis) AndAlso dtAnalisis.Rows.Count > 0 Then
            Dim row As DataRow
            grid = grdVino
            Dim numVars As Integer = 1
            For Each row In dtAnalisis.Rows
                grid.Columns("CodVar" & numVars).Visible = False
                grid.Columns("Var" & numVars).Caption = CStr(row("IDVariable"))
                numVars = numVars + 1
            Next
            For i As Integer = numVars To 30
                grid.Columns("CodVar" & i).Visible = False
                grid.Columns("Var" & i).Visible = False
            Next

        End If
    End Sub

    ''' <summary>
    ''' Same layout rule as the wine grid, but it uses the BDGFOSDEP analysis, keeps only variables
    ''' with ColFossVino set, and hides columns up to 60. For example, 12 variables hide
    ''' Var13..Var60.
    ''' </summary>
    Private Sub LoadFormatGridDeposito()
        Dim valorDefectoAnalisis As String
        Dim filtro As Filter
        Dim dtAnalisis As DataTable
        Dim par As Parametro
        Dim grid As Grid

        filtro = New Filter
        par = New Parametro
        valorDefectoAnalisis = par.ObtenerPredeterminado(AnalisisFossDep)
        filtro.Add(New StringFilterItem("IDAnalisis", valorDefectoAnalisis))
        filtro.Add(New IsNullFilterItem("ColFossVino", False))
        dtAnalisis = New DataEngine().Filter(AnalisisPredeterminado, filtro, Nothing, "Orden", False, False)

        If Not IsNothing(dtAnalisis) AndAlso dtAnalisis.Rows.Count > 0 Then
            Dim row As DataRow
            grid = grdDeposito
            Dim numVars As Integer = 1
            For Each row In dtAnalisis.Rows
                grid.Columns("CodVar" & numVars).Visible = False
                grid.Columns("Var" & numVars).Caption = CStr(row("IDVariable"))
                numVars = numVars + 1
            Next
            For i As Integer = numVars To 60
                grid.Columns("CodVar" & i).Visible = False
                grid.Columns("Var" & i).Visible = False
            Next

        End If
    End Sub

#End Region

#Region "Leer datos Access"

    ''' <summary>
    ''' Reads the MDB, then has BdgFossVino.AccessDataFoss store the rows. Codes reported as already
    ''' imported are appended to the message on both outcomes. On success the message reports
    ''' completion, with any such codes, and the grid is refreshed. On failure, a list of codes
    ''' turns the message into "no lines to insert", while no list gives a generic error. A
    ''' cancelled dialog also ends in the no-data message, because ObtenerDatosAccess then returns
    ''' Nothing.
    ''' </summary>
    Private Sub LeerAnalisisFoss()
        Dim dtDatosAccess As DataTable

        dtDatosAccess = ObtenerDatosAccess()
        If Not IsNothing(dtDatosAccess) AndAlso dtDatosAccess.Rows.Count > 0 Then
            Dim paramProcesar As New BdgFossVino.StProcesarAccessUva(dtDatosAccess)
            Dim resultProcesar As BdgFossVino.StResultProcesarAccessUva = ExpertisApp.ExecuteTask(Of BdgFossVino.StProcesarAccessUva, BdgFossVino.StResultProcesarAccessUva)(AddressOf BdgFossVino.AccessDataFoss, paramProcesar)
            Dim stMsg As String
            stMsg = String.Empty
            If Length(resultProcesar.strCodigoFossYaImportado) > 0 Then
                stMsg = stMsg & ControlChars.NewLine & "Análisis de Foss importados anteriormente. " & resultProcesar.strCodigoFossYaImportado
            End If
            If resultProcesar.blnResultOk Then
                If Length(stMsg) = 0 Then
                    ExpertisApp.GenerateMessage("Proceso terminado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    stMsg = "Proceso terminado correctamente." & stMsg
                    ExpertisApp.GenerateMessage(stMsg, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                Execute()
            Else
                If Length(stMsg) = 0 Then
                    ExpertisApp.GenerateMessage("Ha ocurrido un error en el proceso de lectura de datos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    stMsg = "No hay líneas para insertar." & stMsg
                    ExpertisApp.GenerateMessage(stMsg, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            End If
        Else
            ExpertisApp.GenerateMessage("No existen datos en la base de datos de Access seleccionada.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Asks for an .mdb file and opens it with the ODBC Access driver. It selects from the query
    ''' named Consulta, with a WHERE clause that BdgFossVino.AccessFilterCompose builds from the two
    ''' import date pickers. Each reader row is copied into the InitDTResult layout. Nothing is
    ''' returned when the dialog is cancelled or the file name is empty.
    ''' </summary>
    Private Function ObtenerDatosAccess() As DataTable
        OpenDialog.Filter = "Microsoft Officce Access|*.mdb"
        If OpenDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim filename As String = OpenDialog.FileName
            If Len(filename) > 0 Then

                Dim Conn As New Odbc.OdbcConnection("Driver={Microsoft Access Driver (*.mdb)};Dbq=" & filename)
                Conn.Open()
                ' The Finally closes the connection whether reading succeeds or throws.
                Try

                Dim queryString As String
                Dim paramFilter As New BdgFossVino.StAccessFilterCompose(Me.clbFechaDesde.Text, Me.clbFechaHasta.Text)
                queryString = ExpertisApp.ExecuteTask(Of BdgFossVino.StAccessFilterCompose, String)(AddressOf BdgFossVino.AccessFilterCompose, paramFilter)

                Dim sql As String = "select * from Consulta"
                ' An empty composed filter leaves the query unfiltered, so every row of Consulta
                ' is read.
                If Len(queryString) > 0 Then
                    sql = sql & " Where " & queryString
                End If

                Dim Command As Odbc.OdbcCommand
                Command = New Odbc.OdbcCommand(sql)
                Command.CommandText = sql
                Command.CommandType = CommandType.Text
                Command.Connection = Conn

                Dim resultDt As DataTable = InitDTResult()

                Dim AccessReader As Odbc.OdbcDataReader = Command.ExecuteReader
                If Not IsNothing(AccessReader) AndAlso AccessReader.HasRows Then
                    Dim strSampId As String
                    Dim strSamp As String
                    Dim intIDControl As Integer
                    Dim rowResultDT As DataRow
                    Dim strSampIdtemp As String
                    ' Rows are grouped into samples. IDControl rises each time a non-blank
                    ' SampleId differs from the previous non-blank one, and blank-id rows inherit
                    ' the last id and its Samp. For example, ids "A","A","","B" give IDControl
                    ' 1,1,1,2, and the third row is stored with SampleId "A". Under Option Compare
                    ' Text, "a1" and "A1" fall in the same sample.
                    While AccessReader.Read
                        rowResultDT = resultDt.NewRow
                        ' Appending String.Empty and trimming turns a DBNull id into an empty
                        ' string, which then counts as blank.
                        strSampId = Trim(Convert.ToString(AccessReader("SampleId")) & String.Empty)
                        If strSampId = "D46/" Then
                            strSampId = "D46/"
                        End If
                        If Length(Trim(strSampId)) > 0 Then
                            If strSampIdtemp <> strSampId Then
                                strSampIdtemp = strSampId
                                ' Samp keeps the SampNo of the first row of each sample, so every
                                ' row of the sample shares it.
                                strSamp = CStr(AccessReader("SampNo"))

                                intIDControl += 1
                            End If
                        End If

                        rowResultDT("SampNo") = AccessReader("SampNo")

                        If Length(strSampId) > 0 Then
                            rowResultDT("SampleId") = strSampId
                            rowResultDT("Samp") = strSamp
                        Else
                            rowResultDT("SampleId") = strSampIdtemp
                            rowResultDT("Samp") = strSamp
                        End If

                        rowResultDT("NoOfReps") = AccessReader("NoOfReps")
                        rowResultDT("ProductName") = AccessReader("ProductName")
                        rowResultDT("ComponentName") = AccessReader("ComponentName")
                        ' PredictionValue lands in the Double-typed Value column, so a non-numeric
                        ' reading fails on assignment.
                        rowResultDT("Value") = AccessReader("PredictionValue")
                        rowResultDT("DateTime") = AccessReader("DateTime")

                        rowResultDT("IDControl") = intIDControl

                        resultDt.Rows.Add(rowResultDT)
                    End While

                End If

                Return resultDt
                Finally
                    Conn.Close()
                End Try
            End If
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Defines the table layout that BdgFossVino.AccessDataFoss receives through
    ''' StProcesarAccessUva: text columns plus a Double Value, a DateTime and an Integer IDControl.
    ''' </summary>
    Private Function InitDTResult() As DataTable
        Dim resultDt As New DataTable
        resultDt.Columns.Add("Samp", GetType(String))
        resultDt.Columns.Add("SampNo", GetType(String))
        resultDt.Columns.Add("SampleId", GetType(String))
        resultDt.Columns.Add("NoOfReps", GetType(String))
        resultDt.Columns.Add("ProductName", GetType(String))
        resultDt.Columns.Add("ComponentName", GetType(String))
        resultDt.Columns.Add("Value", GetType(Double))
        resultDt.Columns.Add("DateTime", GetType(DateTime))
        resultDt.Columns.Add("IDControl", GetType(Integer))

        Return resultDt

    End Function

#End Region

#Region "Leer datos Excel"

    ''' <summary>
    ''' Stores the rows built from the tank CSV through BdgFossVino.Update and refreshes the grid.
    ''' Any exception from Update is reported with the same generic message, without its detail. A
    ''' cancelled dialog still returns an empty table, which leads to the no-data message.
    ''' </summary>
    Private Sub LeerDepositoFoss()

        Dim dtDatosExcel As DataTable
        dtDatosExcel = ObtenerDatosExcel()
        If Not IsNothing(dtDatosExcel) AndAlso dtDatosExcel.Rows.Count > 0 Then
            Dim fossVin As New BdgFossVino
            Try
                fossVin.Update(dtDatosExcel)
                ExpertisApp.GenerateMessage("Correcto.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Execute()
            Catch ex As Exception
                ExpertisApp.GenerateMessage("Ha ocurrido un error en el proceso de lectura de datos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try

        Else
            ExpertisApp.GenerateMessage("No existen datos en la base de datos de Excel seleccionada, para los criterios utilizados.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Loads every variable of the default tank analysis; unlike LoadFormatGridDeposito, it applies
    ''' no ColFossVino filter. With no variables, no file is asked for and an empty table comes
    ''' back. Each CSV line goes to ProcesarLineFossVino together with the variables, the date range
    ''' and the table built so far. The returned table replaces resultDt, so each line builds on the
    ''' earlier ones.
    ''' </summary>
    Private Function ObtenerDatosExcel() As DataTable
        Dim par As New Parametro
        Dim filtro As New Filter
        Dim dtAnalisis As DataTable
        Dim entDat As New DataEngine
        Dim resultDt As DataTable = InitDTResultDep()

        Dim valorDefectoAnalisis As String
        valorDefectoAnalisis = par.ObtenerPredeterminado(AnalisisFossDep)
        filtro.Add("IDAnalisis", valorDefectoAnalisis)
        dtAnalisis = entDat.Filter(AnalisisPredeterminado, filtro, Nothing, "Orden", False, False)

        If Not IsNothing(dtAnalisis) AndAlso dtAnalisis.Rows.Count > 0 Then

            OpenDialog.Filter = "csv files (*.csv)|*.csv"
            If OpenDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim filename As String = OpenDialog.FileName
                If Len(filename) > 0 Then
                    Dim myFile As New System.IO.StreamReader(filename)
                    ' The Finally closes the file even when a line fails to process.
                    Try
                    Dim strLine As String
                    strLine = myFile.ReadLine
                    Dim BdgFossVino As New BdgFossVino
                    While strLine IsNot Nothing

                        Dim paramlinea As New BdgFossVino.StProcesarLineFossVino(strLine, dtAnalisis, Me.clbFechaDesde.Text, Me.clbFechaHasta.Text, resultDt)
                        resultDt = ExpertisApp.ExecuteTask(Of BdgFossVino.StProcesarLineFossVino, DataTable)(AddressOf BdgFossVino.ProcesarLineFossVino, paramlinea)

                        strLine = myFile.ReadLine
                    End While
                    Finally
                        myFile.Close()
                    End Try
                End If
            End If
        End If

        Return resultDt
    End Function

    ''' <summary>
    ''' Takes an empty table with BdgFossVino's own schema from AddNew, so the rows built from the
    ''' CSV can go straight to Update.
    ''' </summary>
    Private Function InitDTResultDep() As DataTable
        Dim BdgFossVino As New BdgFossVino
        Dim resultDt As DataTable = BdgFossVino.AddNew()

        Return resultDt
    End Function
#End Region

#Region "Validar Datos"

    ''' <summary>
    ''' Routes to the grid of the active tab, following the same key rule as importing and deleting.
    ''' </summary>
    Private Sub ValidarDatos()
        If (Tab.SelectedTab.Key = "Vino") Then
            ValidarDatosVino()
        Else
            ValidarDatosVinoDeposito()
        End If
    End Sub

    ''' <summary>
    ''' Copies the checked rows (Expertis.CheckValue = True) into a schema clone and sends them to
    ''' ValidatedImportDataFoss. It then reloads the grid and re-checks the rows whose IDFossVino
    ''' was recorded in Hs, so the user's selection survives the reload. Hs.Add throws if two
    ''' checked rows share an IdFossVino.
    ''' </summary>
    Private Sub ValidarDatosVino()
        Dim BdgFossVino As New BdgFossVino
        Dim dt As DataTable = CType(grdVino.DataSource, DataTable)
        ' Clone copies this table name, so the table sent to ValidatedImportDataFoss is named
        ' BdgFossVino.
        dt.TableName = "BdgFossVino"

        Dim filtro As New Filter
        filtro.Add("Expertis.CheckValue", FilterOperator.Equal, True)
        Dim dtClone As DataTable = dt.Clone()

        Dim Hs As New Hashtable
        Dim selRow As DataRow()
        selRow = dt.Select(filtro.Compose(New AdoFilterComposer))

        For Each row As DataRow In selRow
            Hs.Add(row("IdFossVino"), True)
            dtClone.ImportRow(row)
        Next
        If grdVino.CheckedRecordsCount > 0 Then
            ExpertisApp.ExecuteTask(Of DataTable, Boolean)(AddressOf BdgFossVino.ValidatedImportDataFoss, dtClone)
            grdVino.UnCheckAllRecords()

            ' Reloading the grid replaces its data and clears all checks, so the re-checking loop
            ' below must run after it.
            Me.ExecuteQuery.InvokeOnClick()

            Dim selDt As DataTable = CType(grdVino.DataSource, DataTable)
            Dim dv As New DataView(selDt)
            Dim drv As DataRowView
            For Each drv In dv
                If Hs.Contains(drv("IDFossVino")) Then
                    Me.grdVino.CheckRecord(Me.grdVino.GetRow(drv))
                End If
            Next
        Else
            ExpertisApp.GenerateMessage("No hay líneas seleccionadas.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Tank version of ValidarDatosVino with the same copy, validate, reload and re-check sequence,
    ''' run against grdDeposito.
    ''' </summary>
    Private Sub ValidarDatosVinoDeposito()
        Dim BdgFossVino As New BdgFossVino
        Dim dt As DataTable = CType(grdDeposito.DataSource, DataTable)
        dt.TableName = "BdgFossVino"

        Dim filtro As New Filter
        filtro.Add("Expertis.CheckValue", FilterOperator.Equal, True)
        Dim dtClone As DataTable = dt.Clone()

        Dim Hs As New Hashtable
        Dim selRow As DataRow()
        selRow = dt.Select(filtro.Compose(New AdoFilterComposer))

        For Each row As DataRow In selRow
            Hs.Add(row("IdFossVino"), True)
            dtClone.ImportRow(row)
        Next
        If grdDeposito.CheckedRecordsCount > 0 Then
            ExpertisApp.ExecuteTask(Of DataTable, Boolean)(AddressOf BdgFossVino.ValidatedImportDataFoss, dtClone)
            grdDeposito.UnCheckAllRecords()

            Me.ExecuteQuery.InvokeOnClick()

            Dim selDt As DataTable = CType(grdDeposito.DataSource, DataTable)
            Dim dv As New DataView(selDt)
            Dim drv As DataRowView
            For Each drv In dv
                If Hs.Contains(drv("IDFossVino")) Then
                    Me.grdDeposito.CheckRecord(Me.grdDeposito.GetRow(drv))
                End If
            Next
        Else
            ExpertisApp.GenerateMessage("No hay líneas seleccionadas.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

#End Region

#Region "Importar datosFoss"

    ''' <summary>
    ''' Dispatches on the active tab like ValidarDatos.
    ''' </summary>
    Private Sub ImportarDatosFoss()

        If (Tab.SelectedTab.Key = "Vino") Then
            ImportarDatosFossVino()
        Else
            ImportarDatosFossDeposito()
        End If
    End Sub

    ''' <summary>
    ''' Sends the checked wine rows to ImportDataFoss. The True flag marks them as wine; the tank
    ''' path passes False. The boolean result only decides the message: records are unchecked and
    ''' the grid refreshed whether or not the import succeeded.
    ''' </summary>
    Private Sub ImportarDatosFossVino()

        Dim dtChk As DataTable = grdVino.CheckedRecords
        If Not dtChk Is Nothing AndAlso dtChk.Rows.Count > 0 Then
            Dim BdgFossVino As New BdgFossVino
            Dim param As New BdgFossVino.StImportDataFoss(dtChk, True)

            If ExpertisApp.ExecuteTask(Of BdgFossVino.StImportDataFoss, Boolean)(AddressOf BdgFossVino.ImportDataFoss, param) Then
                ExpertisApp.GenerateMessage("Proceso terminado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ExpertisApp.GenerateMessage("Error en el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            UnCheckAllRecords()
            Execute()
        Else
            ExpertisApp.GenerateMessage("No hay lineas seleccionadas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Tank counterpart of ImportarDatosFossVino, differing only in the grid used and the False
    ''' flag.
    ''' </summary>
    Private Sub ImportarDatosFossDeposito()

        Dim dtChk As DataTable = grdDeposito.CheckedRecords
        If Not dtChk Is Nothing AndAlso dtChk.Rows.Count > 0 Then
            Dim param As New BdgFossVino.StImportDataFoss(dtChk, False)

            If ExpertisApp.ExecuteTask(Of BdgFossVino.StImportDataFoss, Boolean)(AddressOf BdgFossVino.ImportDataFoss, param) Then
                ExpertisApp.GenerateMessage("Proceso terminado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ExpertisApp.GenerateMessage("Error en el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            UnCheckAllRecords()
            Execute()
        Else
            ExpertisApp.GenerateMessage("No hay lineas seleccionadas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

#End Region

#Region "Borrar análisis"

    ''' <summary>
    ''' Dispatches on the active tab like ValidarDatos.
    ''' </summary>
    Private Sub BorrarLineas()
        If (Tab.SelectedTab.Key = "Vino") Then
            BorrarLineasVino()
        Else
            BorrarLineasDeposito()
        End If
    End Sub

    ''' <summary>
    ''' After a Yes confirmation, deletes the checked rows through BdgFossVino.Delete, called
    ''' directly rather than through ExecuteTask and without a Try. The checks are then cleared and
    ''' the grid reloaded.
    ''' </summary>
    Private Sub BorrarLineasVino()

        Dim dtChk As DataTable = grdVino.CheckedRecords
        If Not dtChk Is Nothing AndAlso dtChk.Rows.Count > 0 Then

            If ExpertisApp.GenerateMessage("Se borrarán las líneas seleccionadas. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                Dim BdgFossVino As New BdgFossVino
                BdgFossVino.Delete(dtChk)
                grdVino.UnCheckAllRecords()
                Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("No hay lineas seleccionadas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Tank counterpart of BorrarLineasVino.
    ''' </summary>
    Private Sub BorrarLineasDeposito()

        Dim dtChk As DataTable = grdDeposito.CheckedRecords
        If Not dtChk Is Nothing AndAlso dtChk.Rows.Count > 0 Then

            If ExpertisApp.GenerateMessage("Se borrarán las líneas seleccionadas. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                Dim BdgFossVino As New BdgFossVino
                BdgFossVino.Delete(dtChk)
                grdDeposito.UnCheckAllRecords()
                Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("No hay lineas seleccionadas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

#End Region

#Region "QueryExecuting Filter"

    Private Sub FossVino_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, Me.clbFechaFilterDesde.Text, FilterType.DateTime)
        e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, Me.clbFechaFilterHasta.Text, FilterType.DateTime)

        e.Filter.Add("IDDeposito", FilterOperator.Equal, advIDDeposito.Text, FilterType.String)
        e.Filter.Add("IDArticulo", FilterOperator.Equal, advIDArticulo.Text, FilterType.String)
        e.Filter.Add("CodigoFoss", FilterOperator.Equal, AdvCodigoFoss.Text, FilterType.String)

        If cbxValidado.Value <> enumBoolean.Todos Then
            e.Filter.Add("Validado", FilterOperator.Equal, cbxValidado.Value, FilterType.Numeric)
        End If
        If cbxRecuperado.Value <> enumBoolean.Todos Then
            e.Filter.Add("Recuperado", FilterOperator.Equal, cbxRecuperado.Value, FilterType.Numeric)
        End If
        If Me.cbxError.Value <> enumBoolean.Todos Then
            e.Filter.Add("Error", FilterOperator.Equal, cbxError.Value, FilterType.Numeric)
        End If
        If Me.ChkMultiEmpresa.Checked Then
            grdVino.Columns("Empresa").Visible = True
            grdDeposito.Columns("Empresa").Visible = True

        Else
            grdVino.Columns("Empresa").Visible = False
            grdDeposito.Columns("Empresa").Visible = False

        End If

        If Me.ChkMultiEmpresa.Checked = True Then ' Cargar multi empresa
            '----- DATOS MULTIEMPRESA -----
            Dim grid As Grid = Nothing
            ' The grid is chosen by matching the tab key exactly against "Vino" and "Deposito".
            Dim actualTab As String = Tab.SelectedTab.Key
            Select Case actualTab
                Case "Vino"
                    grid = grdVino
                Case "Deposito"
                    grid = grdDeposito
            End Select
            Dim filterMultiEmpresa As New Filter
            ' An IDBaseDatos filter is added only when a company is chosen; with the combo empty,
            ' filterMultiEmpresa stays empty.
            If Length(CmbEmpresas.Value) > 0 Then
                filterMultiEmpresa.Add(New GuidFilterItem("IDBaseDatos", CmbEmpresas.Value))
            End If
            Dim dt As New DataTable
            Dim sqlMulti As New GetQueryMultipleDB
            ViewName = grid.ViewName
            ' The active grid's view is queried across databases with the same conditions built
            ' above, passed as e.Filter.InnerFilter.
            Dim q As New BEGetQueryMultipleDB.DataGetQueryMultipleDB(ViewName, e.Filter.InnerFilter, filterMultiEmpresa, ChkMultiEmpresa.Checked)
            dt = sqlMulti.Execute(q)

            ' The grid is unbound before the check column and edit events are attached to dt, then
            ' rebound. Multi-company rows can then be checked like normal rows, which validation,
            ' saving and deletion rely on.
            grid.DataSource = Nothing
            grid.AddCheckColumnToDataSource(dt, Nothing)
            Me.BindEditEvents(dt)

            grid.DataSource = dt

            e.Cancel = True
            '----- DATOS MULTIEMPRESA -----
        End If

        ' Dejar encolumnado por empresa (asc)
        AgruparPorEmpresa(grdVino)
        AgruparPorEmpresa(grdDeposito)

        ' When the form's own query was replaced, the Var captions and hidden columns are applied
        ' again to the rebound grids.
        If e.Cancel Then LoadFormatGridAnalisis()
    End Sub

    ''' <summary>
    ''' With multi-company off, it clears any grouping and hides Empresa. With it on, it adds an
    ''' ascending Empresa group only when the grid has no groups yet, so an existing grouping is
    ''' kept.
    ''' </summary>
    Private Sub AgruparPorEmpresa(ByVal g As Cyrinex.Expertis.Engine.UI.Grid)
        If Not Me.ChkMultiEmpresa.Checked Then
            If g.RootTable.Groups.Count > 0 Then
                g.RootTable.Groups.Clear()
            End If
            g.Columns("Empresa").Visible = False
        Else
            ' Si no hay grupos, agrupo las lineas por el campo de empresa.
            If g.RootTable.Groups.Count = 0 Then
                g.RootTable.Groups.Clear()
                Dim grGrupo As New Janus.Windows.GridEX.GridEXGroup
                grGrupo.Column = g.Columns("Empresa")
                grGrupo.GroupPrefix = "Empresa:"
                grGrupo.HeaderCaption = "Empresa"
                grGrupo.SortOrder = Janus.Windows.GridEX.SortOrder.Ascending
                g.RootTable.Groups.Add(grGrupo)
            End If
        End If
    End Sub
#End Region

#Region "Limpiar Filtro Avanzado"

    ''' <summary>
    ''' Restores the Recuperado default after the filter is cleared.
    ''' </summary>
    Private Sub FossVino_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        InitFilterCriteria()
    End Sub

#End Region

#Region "Modificar Foss Vino"

    ''' <summary>
    ''' A click on a cell or header in the BuscarVino column opens the wine selector. The selector
    ''' is prefilled with the current row's tank, article, date and lot, each only when non-empty.
    ''' On OK, tank, article, lot and IdVino are written back, and grdVino.Update commits them to
    ''' the row.
    ''' </summary>
    Private Sub grdVino_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdVino.Click
        With grdVino
            Dim grt As GridArea
            grt = .HitTest
            If grt = GridArea.Cell Or grt = GridArea.HeaderCell Then
                Dim col As GridEXColumn
                col = .ColumnFromPoint
                If Not IsNothing(col) Then
                    Select Case col.Key
                        Case "BuscarVino"
                            Dim frmSelVin As New frmSelectVino

                            If Length(.GetValue("IdDeposito")) > 0 Then
                                frmSelVin.Deposito = CStr(.GetValue("IdDeposito"))
                            End If
                            If Length(.GetValue("IdArticulo")) > 0 Then
                                frmSelVin.Articulo = CStr(.GetValue("IdArticulo"))
                            End If
                            If Length(.GetValue("Fecha")) > 0 Then
                                frmSelVin.Fecha = CDate(.GetValue("Fecha"))
                            End If
                            If Length(.GetValue("Lote")) > 0 Then
                                frmSelVin.Lote = CStr(.GetValue("Lote"))
                            End If
                            If frmSelVin.ShowDialog() = Windows.Forms.DialogResult.OK Then
                                grdVino.SetValue("IdDeposito", frmSelVin.Deposito)
                                grdVino.SetValue("IdArticulo", frmSelVin.Articulo)
                                grdVino.SetValue("Lote", frmSelVin.Lote)
                                grdVino.SetValue("IdVino", frmSelVin.Vino)
                                grdVino.Update()
                            End If
                    End Select
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Tank counterpart of grdVino_Click, working on grdDeposito.
    ''' </summary>
    Private Sub grdDeposito_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdDeposito.Click
        With grdDeposito
            Dim grt As GridArea
            grt = .HitTest
            If grt = GridArea.Cell Or grt = GridArea.HeaderCell Then
                Dim col As GridEXColumn
                col = .ColumnFromPoint
                If Not IsNothing(col) Then
                    Select Case col.Key
                        Case "BuscarVino"
                            Dim frmSelVin As New frmSelectVino

                            If Length(.GetValue("IdDeposito")) > 0 Then
                                frmSelVin.Deposito = CStr(.GetValue("IdDeposito"))
                            End If
                            If Length(.GetValue("IdArticulo")) > 0 Then
                                frmSelVin.Articulo = CStr(.GetValue("IdArticulo"))
                            End If
                            If Length(.GetValue("Fecha")) > 0 Then
                                frmSelVin.Fecha = CDate(.GetValue("Fecha"))
                            End If
                            If Length(.GetValue("Lote")) > 0 Then
                                frmSelVin.Lote = CStr(.GetValue("Lote"))
                            End If
                            If frmSelVin.ShowDialog() = Windows.Forms.DialogResult.OK Then
                                grdDeposito.SetValue("IdDeposito", frmSelVin.Deposito)
                                grdDeposito.SetValue("IdArticulo", frmSelVin.Articulo)
                                grdDeposito.SetValue("Lote", frmSelVin.Lote)
                                grdDeposito.SetValue("IdVino", frmSelVin.Vino)
                                grdDeposito.Update()
                            End If
                    End Select
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Unchecking multi-company fires ChkMultiEmpresa_CheckedChanged, which hides and clears the
    ''' company selector. CIPrimaryObject then moves to the newly shown grid.
    ''' </summary>
    Private Sub Tab_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles Tab.SelectedTabChanged
        Me.ChkMultiEmpresa.Checked = False
        If (Tab.SelectedTab.Key = "Vino") Then
            CIPrimaryObject = grdVino
        Else
            CIPrimaryObject = grdDeposito
        End If
    End Sub
#End Region

#Region "Interceptar grabación"
    ''' <summary>
    ''' Before a record is saved, checks are cleared on whichever grid CIPrimaryObject points to.
    ''' </summary>
    Private Sub FossVino_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating
        If CIPrimaryObject Is grdVino Then
            grdVino.UnCheckAllRecords()
        Else
            grdDeposito.UnCheckAllRecords()
        End If
    End Sub
#End Region

#Region "Lógica gestión empresa"
    Private Sub ChkMultiEmpresa_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkMultiEmpresa.CheckedChanged
        LblEmpresa.Visible = Me.ChkMultiEmpresa.Checked
        CmbEmpresas.Visible = Me.ChkMultiEmpresa.Checked
        ' Clearing the value makes Length(CmbEmpresas.Value) zero, so the next multi-company query
        ' adds no IDBaseDatos filter.
        If Not Me.ChkMultiEmpresa.Checked Then
            CmbEmpresas.Text = String.Empty
            CmbEmpresas.Value = String.Empty
        End If
    End Sub
#End Region

#Region "Fichero Excel"
    ''' <summary>
    ''' Returns the chosen CSV path, or String.Empty when the dialog is cancelled. RestoreDirectory
    ''' puts the working directory back after the dialog closes.
    ''' </summary>
    Protected Overridable Function GetFicheroExcel() As String
        OpenDialog.RestoreDirectory = True
        OpenDialog.Filter = "csv files (*.csv)|*.csv"
        Dim fichero As String
        If OpenDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            fichero = OpenDialog.FileName
        Else
            fichero = String.Empty
        End If
        Return fichero
    End Function
#End Region

End Class
