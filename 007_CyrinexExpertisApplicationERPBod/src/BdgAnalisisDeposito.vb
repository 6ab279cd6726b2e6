' Option Compare Text makes every string comparison here case-insensitive, so the
' trailing-backslash checks and the ".xls"/".xlsx" extension tests also match upper-case text. The
' form builds an editable grid of depósito rows for the analysis chosen in AdvIDAnalisis, with a
' fixed set of columns plus two columns for each variable of that analysis. Rows come from the
' origin-selection dialog, by hand, or from an Excel sheet in the source folder, and
' AccionGenerarFicheroExcel can write that sheet as a blank template. AccionGenerarAnalisis passes
' the bound DataTable to BdgVinoAnalisis.CrearVinoAnalisisDeposito, then moves the .xls files to
' the destination folder. MDtAnalisisVar is shared by the grid columns, the bound table and the
' Excel headers, so ClearForm, FormatGridAnDeposito and InitGridAnDep must run in that order
' whenever the analysis changes.
Option Compare Text

Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Bodega

Public Class BdgAnalisisDeposito

#Region "Variables"
    ''' <summary>
    ''' Variables of the selected analysis, sorted by IDVariable. Its rows fix the order of the
    ''' per-variable grid columns, the DataTable columns and the Excel header columns, so these
    ''' always line up. It is replaced by FormatGridAnDeposito and by the import.
    ''' </summary>
    Protected MDtAnalisisVar As DataTable
    ''' <summary>
    ''' Folder for Excel templates, ending in a backslash once ConfigForm has run. Export writes
    ''' here, import reads here, and AccionGenerarAnalisis moves every .xls out of it. When empty,
    ''' export and import only show the PHXLSFNOR message.
    ''' </summary>
    Protected MRutaExcelOrigen As String
    ''' <summary>
    ''' Folder that AccionGenerarAnalisis moves processed .xls files into. It is normalised to a
    ''' trailing backslash in the same way as the source folder.
    ''' </summary>
    Protected MRutaExcelDestino As String
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Funciones"
    ''' <summary>
    ''' Runs once from the Load handler, before the filter is cleared and Execute is called. It sets
    ''' up the grid permissions, the depósito search, both folders, the form actions and the grid
    ''' columns.
    ''' </summary>
    Private Sub ConfigForm()

        Me.AllowUpdate = False
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True

        Dim mPHBodega As BdgParametro
        ' Advanced search on the IDDeposito column looks up BdgDeposito and copies DescDeposito
        ' back into the row. Grid_EditingCell shows its ellipsis button only on the new-row line.
        Me.Grid.AdvSearchColumns.Add(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDDeposito", "BdgDeposito", "IDDeposito", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns From {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescDeposito", "DescDeposito")}))

        'Rutas para importar y exportar ficheros excel
        mPHBodega = New BdgParametro
        Me.MRutaExcelOrigen = mPHBodega.PathExcelAnalisisOrigen
        ' The folder is only normalised when the parameter is set. "C:\Origen" becomes
        ' "C:\Origen\" so that file names can be appended directly, and the folder is created if
        ' missing. An empty parameter leaves the field empty.
        If [Global].Length(Me.MRutaExcelOrigen) > 0 Then
            If Microsoft.VisualBasic.Right(Me.MRutaExcelOrigen, 1) <> "\" Then
                Me.MRutaExcelOrigen = Me.MRutaExcelOrigen & "\"
            End If
            If Not System.IO.Directory.Exists(Me.MRutaExcelOrigen) Then System.IO.Directory.CreateDirectory(Me.MRutaExcelOrigen)
        End If
        Me.MRutaExcelDestino = mPHBodega.PathExcelAnaliticaDestino
        If [Global].Length(Me.MRutaExcelDestino) > 0 Then
            If Microsoft.VisualBasic.Right(Me.MRutaExcelDestino, 1) <> "\" Then
                Me.MRutaExcelDestino = Me.MRutaExcelDestino & "\"
            End If
            If Not System.IO.Directory.Exists(Me.MRutaExcelDestino) Then System.IO.Directory.CreateDirectory(Me.MRutaExcelDestino)
        End If

        ' Actions are registered before the columns. FormatGridAnDeposito adds nothing when no
        ' analysis is selected yet, so the grid stays without columns until
        ' AdvIDAnalisis_SelectionChanged fires.
        Me.FormatAccionesAnDeposito()
        Me.FormatGridAnDeposito()

    End Sub

    ''' <summary>
    ''' Removes the data source and both column collections so FormatGridAnDeposito can re-add
    ''' columns with the same keys without clashing. Every path that rebuilds the grid calls this
    ''' first, because FormatGridAnDeposito does not clear anything itself.
    ''' </summary>
    Private Sub ClearForm()
        Me.Grid.DataSource = Nothing
        Me.Grid.Columns.Clear()
        Me.Grid.RootTable.Columns.Clear()
    End Sub

    Private Sub FormatAccionesAnDeposito()

        Me.FormActions.Add("Generar Desglose Depósitos", AddressOf Me.AccionGenerarDesgloseDepositos)
        Me.AddSeparator()
        Me.FormActions.Add("Generar Fichero Excel", AddressOf Me.AccionGenerarFicheroExcel)
        Me.FormActions.Add("Importar Fichero Excel", AddressOf Me.AccionImportarFicheroExcel)
        Me.AddSeparator()
        Me.FormActions.Add("Generar Análisis", AddressOf Me.AccionGenerarAnalisis)
        Me.AddSeparator()
        Me.FormActions.Add("Configurar Parámetros", AddressOf Me.AccionConfigParametros)

        ' Row-level action that opens the depósito of the current grid row.
        Me.Grid.Actions.Add("Abrir Deposito  ", AddressOf Me.AccionAbrirDeposito)

    End Sub

    ''' <summary>
    ''' Does nothing without a selected analysis. When the analysis has no variables, it adds no
    ''' columns and does not call InitGridAnDep, so after ClearForm the grid has no data source.
    ''' </summary>
    Private Sub FormatGridAnDeposito()

        If [Global].Length(Me.AdvIDAnalisis.Value) > 0 Then

            ' Empties the previous variable table before the reference is replaced by the new
            ' query result.
            If Me.MDtAnalisisVar IsNot Nothing Then Me.MDtAnalisisVar.Rows.Clear()
            ' Loads the analysis variables filtered by IDAnalisis and sorted by IDVariable. This
            ' sort order is what the later column loops depend on.
            Me.MDtAnalisisVar = New BdgAnalisisVariable().Filter(New FilterItem("IDAnalisis", FilterOperator.Equal, Me.AdvIDAnalisis.Value), "IDVariable", Nothing)
            If Me.MDtAnalisisVar IsNot Nothing AndAlso Me.MDtAnalisisVar.Rows.Count > 0 Then

                Dim mDeposito As GridEXColumn
                Dim mFechaHora As GridEXColumn
                Dim mAnalisisColumn As GridEXColumn
                'Fichero: Fijas
                Dim mAnalImpColumn As New GridEXColumn
                'IDAnalisisImportacion
                mAnalImpColumn.DataMember = "IDAnalisisImportacion"
                mAnalImpColumn.Key = "IDAnalisisImportacion"
                mAnalImpColumn.EditType = EditType.NoEdit
                mAnalImpColumn.ColumnType = ColumnType.Text
                mAnalImpColumn.Visible = False
                Me.Grid.Columns.Add(mAnalImpColumn)
                'IDAnalisis
                mAnalisisColumn = New GridEXColumn
                mAnalisisColumn.DataMember = "IDAnalisis"
                mAnalisisColumn.Key = "IDAnalisis"
                mAnalisisColumn.EditType = EditType.NoEdit
                mAnalisisColumn.ColumnType = ColumnType.Text
                mAnalisisColumn.Visible = False
                ' Rows typed into the grid by hand pick up the current analysis through this
                ' default value.
                mAnalisisColumn.DefaultValue = Me.AdvIDAnalisis.Value
                Me.Grid.Columns.Add(mAnalisisColumn)
                'Depósito
                Dim mDepositoColumn As New GridEXColumn
                mDepositoColumn.DataMember = "IDDeposito"
                mDepositoColumn.Key = "IDDeposito"
                mDepositoColumn.ColumnType = ColumnType.Text
                ' Editable only while a row is being inserted, because Grid_EditingCell cancels
                ' edits of this column on existing rows.
                mDepositoColumn.EditType = EditType.TextBox
                mDepositoColumn.Caption = "Depósito"
                mDepositoColumn.Width = 100
                Me.Grid.Columns.Add(mDepositoColumn)
                'Desc. Depósito
                mDeposito = New GridEXColumn
                mDeposito.DataMember = "DescDeposito"
                mDeposito.Key = "DescDeposito"
                mDeposito.ColumnType = ColumnType.Text
                mDeposito.EditType = EditType.NoEdit
                mDeposito.Caption = "Desc. Depósito"
                mDeposito.Width = 300
                Me.Grid.Columns.Add(mDeposito)
                'Fecha Hora
                mFechaHora = New GridEXColumn()
                mFechaHora.DataMember = "FechaHora"
                mFechaHora.Key = "FechaHora"
                mFechaHora.ColumnType = ColumnType.Text
                mFechaHora.EditType = EditType.MaskEdit
                mFechaHora.Caption = "Fecha Hora"
                mFechaHora.Width = 125
                ' New rows start with the date from clbFechaDesde. The cell is displayed through
                ' the "dd/MM/yyyy HH:mm" mask.
                mFechaHora.DefaultValue = Me.clbFechaDesde.Value
                mFechaHora.FormatString = "dd/MM/yyyy HH:mm"
                Me.Grid.Columns.Add(mFechaHora)
                'Lote
                Dim mLoteColumn As New GridEXColumn
                mLoteColumn.DataMember = "Lote"
                mLoteColumn.Key = "Lote"
                mLoteColumn.ColumnType = ColumnType.Text
                mLoteColumn.EditType = EditType.TextBox
                mLoteColumn.Caption = "Lote"
                mLoteColumn.Width = 85
                Me.Grid.Columns.Add(mLoteColumn)

                ' Each variable adds a pair of columns. A hidden "Var/<id>" column defaults to the
                ' id itself, and a visible editable "<id>" column holds the measured value. A
                ' variable "PH" therefore yields hidden "Var/PH" = "PH" and a visible "PH" column.
                For i As Integer = 0 To Me.MDtAnalisisVar.Rows.Count - 1
                    'Variable
                    Dim mVariable As New GridEXColumn
                    mVariable.Caption = "CodVar:" & Me.MDtAnalisisVar.Rows(i).Item("IDVariable")
                    mVariable.DataMember = "Var/" & Me.MDtAnalisisVar.Rows(i).Item("IDVariable")
                    mVariable.Key = "Var/" & Me.MDtAnalisisVar.Rows(i).Item("IDVariable")
                    mVariable.ColumnType = ColumnType.Text
                    mVariable.EditType = EditType.NoEdit
                    mVariable.Visible = False
                    mVariable.DefaultValue = Me.MDtAnalisisVar.Rows(i).Item("IDVariable")
                    Me.Grid.Columns.Add(mVariable)
                    'Valor
                    Dim mValor As New GridEXColumn
                    mValor.Caption = CType(Me.MDtAnalisisVar.Rows(i).Item("IDVariable"), String)
                    mValor.DataMember = CType(Me.MDtAnalisisVar.Rows(i).Item("IDVariable"), String)
                    mValor.Key = CType(Me.MDtAnalisisVar.Rows(i).Item("IDVariable"), String)
                    mValor.ColumnType = ColumnType.Text
                    mValor.EditType = EditType.TextBox
                    mValor.Width = 80
                    Me.Grid.Columns.Add(mValor)
                Next

                ' Binds an empty table whose column names equal the DataMembers above, so the grid
                ' columns find their data.
                Me.InitGridAnDep()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Builds and binds a new empty table, discarding any rows on screen. AccionGenerarAnalisis
    ''' relies on this to empty the grid. It reads MDtAnalisisVar.Rows, so that table must already
    ''' be loaded.
    ''' </summary>
    Public Sub InitGridAnDep()

        Dim mdt As New DataTable

        mdt.Columns.Add("IDAnalisisImportacion", GetType(Integer))
        mdt.Columns.Add("IDAnalisis", GetType(String))
        ' FechaHora is typed Date even though the grid column is Text. String values assigned to
        ' it are converted by the DataTable when they are set.
        mdt.Columns.Add("FechaHora", GetType(Date))
        mdt.Columns.Add("IDDeposito", GetType(String))
        mdt.Columns.Add("DescDeposito", GetType(String))
        mdt.Columns.Add("Lote", GetType(String))

        For i As Integer = 0 To Me.MDtAnalisisVar.Rows.Count - 1
            ' Column names mirror the grid keys: "<id>" for the value and "Var/<id>" for the id. A
            ' repeated IDVariable would make Columns.Add throw.
            mdt.Columns.Add(CType(Me.MDtAnalisisVar.Rows(i).Item("IDVariable"), String), GetType(String))
            mdt.Columns.Add(CStr("Var/" & Me.MDtAnalisisVar.Rows(i).Item("IDVariable")), GetType(String))
        Next

        Me.Grid.DataSource = mdt
    End Sub

    ''' <summary>
    ''' Needs a selected analysis. The selection dialog, with Origen set to Deposito, returns the
    ''' chosen origins. After a confirmation when rows exist, the grid is rebuilt and gets one row
    ''' per origin with only IDAnalisis, IDDeposito, DescDeposito and FechaHora filled.
    ''' </summary>
    Private Sub AccionGenerarDesgloseDepositos()
        If [Global].Length(Me.AdvIDAnalisis.Value) > 0 Then
            Dim mDlg As New frmSelGenAnalisis
            mDlg.Origen = enumBdgTipoAnalisisCabGen.Deposito

            If mDlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                'Limpiamos los datos existentes.
                If Me.Grid.RecordCount > 0 Then
                    If ExpertisApp.GenerateMessage("Se perderán los datos actuales en pantalla.|¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbCrLf) = DialogResult.No Then Return
                End If
                Me.ClearForm()
                Me.FormatGridAnDeposito()
                ' This call also runs when the analysis has no variables. It guarantees the grid's
                ' DataSource is a DataTable before the DirectCast below.
                Me.InitGridAnDep()

                Dim mDt As DataTable = DirectCast(Me.Grid.DataSource, DataTable)
                For Each [dO] As frmSelGenAnalisis.DataOrigen In mDlg.ListOrigenes
                    Dim mRow As DataRow = mDt.NewRow
                    mRow.Item("IDAnalisis") = Me.AdvIDAnalisis.Value
                    mRow.Item("IDDeposito") = [dO].IDOrigen
                    mRow.Item("DescDeposito") = [dO].DescOrigen
                    ' Combines the date part of clbFechaDesde with the current time. With a chosen
                    ' day and a clock reading of 10:30, the value becomes "<short date> 10:30",
                    ' which is then parsed into the Date column.
                    mRow.Item("FechaHora") = CDate(Me.clbFechaDesde.Value).ToShortDateString & " " & Date.Now.ToShortTimeString
                    mDt.Rows.Add(mRow)
                Next
                ' Marks the generated rows as unchanged instead of added.
                mDt.AcceptChanges()
                Me.Grid.DataSource = mDt
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar un análisis para generar la plantilla.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Writes a template workbook through Excel interop. Row 1 holds headers A–E plus one
    ''' "&lt;IDVariable&gt;-" column per variable. Each later row is one selected origin with A–D
    ''' filled, leaving Lote and the variable values for the user to complete before import.
    ''' </summary>
    Private Sub AccionGenerarFicheroExcel()
        Dim mFileName As String

        Dim mTime As String
        Dim mDate As String
        Dim mOverrite As Boolean
        Dim mChangeOverrite As Boolean
        Dim mValor As String

        If [Global].Length(Me.MRutaExcelOrigen) > 0 Then
            If [Global].Length(Me.AdvIDAnalisis.Value) > 0 Then
                Dim mDlg As New frmSelGenAnalisis
                mDlg.Origen = enumBdgTipoAnalisisCabGen.Deposito

                If mDlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    'Comprobar si existe el fichero, si existe sobreescribirlo o no
                    mOverrite = True
                    mChangeOverrite = False
                    mTime = Date.Now.ToShortTimeString
                    mDate = CDate([Global].Nz(Me.clbFechaDesde.Value, Today.Date)).ToShortDateString
                    ' Removes "/" and ":" from the short date and time strings. A date
                    ' "dd/MM/yyyy" and a time "HH:mm" give "ddMMyyyyHHmm". Other separators that
                    ' the culture may use are left in place.
                    mFileName = mDate.Replace("/", "") & mTime.Replace(":", "")

                    'Ruta: Origen
                    mValor = MRutaExcelOrigen & Me.AdvIDAnalisis.Value & "_" & mFileName & "_2"

                    If System.IO.File.Exists(mValor & ".xls") Then
                        If ExpertisApp.GenerateMessage("El fichero: | ya existe.|¿Desea sobrescribirlo?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, mValor, vbCrLf) = Windows.Forms.DialogResult.No Then
                            mOverrite = False
                        Else
                            mChangeOverrite = True
                        End If
                    End If

                    If mOverrite Then
                        Me.Cursor = Cursors.WaitCursor

                        ' Start Excel and get Application object.
                        Dim mApp As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.ApplicationClass
                        ' Add a new workbook.
                        Dim mWbo As Microsoft.Office.Interop.Excel.Workbook = mApp.Workbooks.Add
                        Try
                            ' Add table headers going cell by cell.
                            Dim mWsh As Microsoft.Office.Interop.Excel.Worksheet = mWbo.Worksheets.Item(1)
                            mWsh.PageSetup.Orientation = Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape

                            ' Clone copies only the schema of the grid's table. The grid must
                            ' already be bound to a DataTable; otherwise this throws and the Catch
                            ' shows the error message.
                            Dim mTable As DataTable = DirectCast(Me.Grid.DataSource, DataTable).Clone
                            For Each [dO] As frmSelGenAnalisis.DataOrigen In mDlg.ListOrigenes
                                Dim mRow As DataRow = mTable.NewRow
                                mRow.Item("IDAnalisis") = Me.AdvIDAnalisis.Value
                                mRow.Item("IDDeposito") = [dO].IDOrigen
                                mRow.Item("DescDeposito") = [dO].DescOrigen

                                mWsh.Name = "Analisis-Depósitos"
                                mTable.Rows.Add(mRow)
                            Next

                            'Título
                            mWsh.Range("A1").Value = "Análisis"
                            mWsh.Range("B1").Value = "Depósito"
                            mWsh.Range("C1").Value = "Descripción Depósito"
                            mWsh.Range("D1").Value = "Fecha Hora"
                            mWsh.Range("E1").Value = "Lote"

                            'búsqueda de total de columnas
                            Dim mColum As Integer
                            mWsh.Range("B1").ColumnWidth = 20
                            mWsh.Range("C1").ColumnWidth = 40
                            mWsh.Range("D1").ColumnWidth = 16
                            mWsh.Range("E1").ColumnWidth = 16

                            mColum = mWsh.Range("E1").Column
                            mColum += 1
                            Dim mDtVar As DataTable = Me.MDtAnalisisVar
                            For Each mRw In mDtVar.Select
                                ' The "-" suffix on each header is what the import looks for, as
                                ' "<IDVariable>-", when it reads values back. The "@" format
                                ' stores the cells as text.
                                mWsh.Cells(1, mColum).Value = CStr(mRw("IDVariable")) & "-"
                                mWsh.Cells(1, mColum).NumberFormat = "@"
                                mWsh.Cells(1, mColum).ColumnWidth = 15
                                mColum += 1
                            Next
                            ' Draws a border around the header row, from A1 to the last variable
                            ' column. mColum was already advanced one column past that last
                            ' column.
                            mWsh.Range("A1", mWsh.Cells(1, mColum - 1)).BorderAround(1, 2, -4105)
                            'Valores
                            Dim mFila As Integer = 2
                            ' Only columns A–D are written per row. Column D gets the chosen day
                            ' plus the current time as text.
                            For Each mRw In mTable.Select
                                mWsh.Range("A" & mFila).Value = mRw.Item("IDAnalisis")
                                mWsh.Range("B" & mFila).Value = mRw.Item("IDDeposito")
                                mWsh.Range("C" & mFila).Value = mRw.Item("DescDeposito")
                                mWsh.Range("D" & mFila).Value = CDate([Global].Nz(Me.clbFechaDesde.Value, Today.Date)).ToShortDateString & " " & Date.Now.ToShortTimeString
                                mFila += 1
                            Next

                            'Si ha cambiado su valor de por defecto, se borra
                            If mChangeOverrite Then
                                System.IO.File.Delete(mValor & ".xls")
                            End If

                            mWbo.SaveAs(mValor, FileFormat:=Microsoft.Office.Interop.Excel.XlFileFormat.xlExcel8)
                            ' Close(0) closes the workbook without saving it again, after SaveAs
                            ' has already written the file.
                            mWbo.Close(0)

                            If ExpertisApp.GenerateMessage("Se ha generado el fichero de excel.¿Desea abrirlo?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                                Process.Start(mValor & ".xls")
                            End If
                        Catch ex As Exception
                            ' Any failure inside the Try shows ex.Message. The Finally block then
                            ' restores the cursor.
                            ExpertisApp.GenerateMessage("Ocurrió un error con la exportación de excel: |.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, ex.Message)
                        Finally
                            Me.Cursor = Cursors.Default
                        End Try
                    End If

                End If
            Else
                ExpertisApp.GenerateMessage("Debe seleccionar un análisis para generar la plantilla excel.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            ExpertisApp.GenerateMessage("No se encuentra configurado el parámetro de ruta de origen (PHXLSFNOR).", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation before checking anything else, because the import replaces the grid.
    ''' With one .xls file it imports that file directly. With more, FrmSelFicheroImportar lets the
    ''' user pick one, and cancelling there stops the import.
    ''' </summary>
    Private Sub AccionImportarFicheroExcel()

        Dim mOleDbConnection As OleDb.OleDbConnection
        If Me.Grid.RecordCount > 0 Then If ExpertisApp.GenerateMessage("Se perderán los datos actuales en pantalla.|¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbCrLf) = DialogResult.No Then Return

        Dim mConnString As String = String.Empty
        Dim mOleTable As DataTable
        Dim mFileName As String

        If [Global].Length(Me.MRutaExcelOrigen) > 0 Then
            ' On Windows the "*.xls" pattern also matches ".xlsx" files, which is why the
            ' extension branch below handles both.
            Dim mFiles As String() = System.IO.Directory.GetFiles(Me.MRutaExcelOrigen, "*.xls")
            If mFiles.Length > 0 Then
                If mFiles.Length > 1 Then
                    Dim mDlg As New FrmSelFicheroImportar
                    mDlg.Ficheros = mFiles
                    If mDlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                        mFileName = mDlg.FileName
                    Else
                        ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return
                    End If
                Else
                    mFileName = mFiles(0)
                End If
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                Dim msFileinfo As New System.IO.FileInfo(mFileName)
                ' The Jet provider is used for .xls and the ACE provider for .xlsx. The comparison
                ' ignores case because of Option Compare Text.
                If msFileinfo.Extension = ".xls" Then
                    mConnString = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & mFileName & ";Extended Properties=Excel 8.0;"
                ElseIf msFileinfo.Extension = ".xlsx" Then
                    mConnString = "Provider=Microsoft.ACE.OLEDB.12.0;" & "Data Source=" & mFileName & ";Extended Properties=Excel 12.0 Xml;"
                End If
                mOleDbConnection = New OleDb.OleDbConnection(mConnString)
                mOleDbConnection.Open()
                Try
                ' Reads the list of sheets and named ranges. The first entry is queried, and any
                ' "]" in its name is doubled so the bracketed identifier stays valid.
                mOleTable = mOleDbConnection.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
                If mOleTable IsNot Nothing AndAlso mOleTable.Rows.Count > 0 Then
                    Dim mOleDataAdapter As OleDb.OleDbDataAdapter
                    Dim mOleCommand As OleDb.OleDbCommand
                    Dim mDataSet As DataSet
                    ' Selecciona la primera tabla del excel
                    mOleCommand = New OleDb.OleDbCommand("SELECT * FROM [" & Convert.ToString(mOleTable.Rows(0).Item("TABLE_NAME")).Replace("]", "]]") & "]", mOleDbConnection)
                    mOleDataAdapter = New OleDb.OleDbDataAdapter
                    mDataSet = New DataSet
                    mOleDataAdapter.SelectCommand = mOleCommand
                    mOleDataAdapter.Fill(mDataSet)
                    ' The connection is closed as soon as the data is loaded, and closed again in
                    ' Finally. Closing an already closed OleDbConnection has no effect.
                    mOleDbConnection.Close()

                    If mDataSet IsNot Nothing AndAlso mDataSet.Tables IsNot Nothing AndAlso mDataSet.Tables.Count > 0 Then
                        Dim tVar As DataTable
                        Dim dTable As DataTable
                        Dim mNewRowVar As DataRow
                        Dim mNewRowDatos As DataRow

                        'Carga del cursor de entrada.
                        tVar = mDataSet.Tables(0)
                        'Recuperamos el análisis del excel.
                        Me.AdvIDAnalisis.Value = tVar.Rows(0).Item("Análisis")
                        'Cargamos las variables del análisis.
                        Me.MDtAnalisisVar = New BdgAnalisisVariable().Filter(New FilterItem("IDAnalisis", FilterOperator.Equal, Me.AdvIDAnalisis.Value), "IDVariable", Nothing)

                        'Limpiamos lo que tenga el grid.
                        Me.ClearForm()

                        Me.FormatGridAnDeposito()
                        Me.InitGridAnDep()

                        'Recuperamos el datasource del Grid.
                        dTable = DirectCast(Me.Grid.DataSource, DataTable)

                        For Each mRow As DataRow In tVar.Select
                            mNewRowVar = dTable.NewRow
                            mNewRowVar.Item("IDAnalisis") = mRow.Item("Análisis")
                            mNewRowVar.Item("IDDeposito") = mRow.Item("Depósito")
                            mNewRowVar.Item("DescDeposito") = mRow.Item("Descripción Depósito")
                            ' Empty cells arrive as DBNull, and Nz replaces them with
                            ' clbFechaDesde before the value is converted.
                            mNewRowVar.Item("FechaHora") = CDate([Global].Nz(mRow.Item("Fecha Hora"), Me.clbFechaDesde.Value))
                            mNewRowVar.Item("Lote") = mRow.Item("Lote")

                            For Each mNewRowDatos In Me.MDtAnalisisVar.Select
                                ' Copies Excel column "<id>-" into grid column "<id>" and sets
                                ' "Var/<id>" to the id. For "PH", the cell under "PH-" goes to
                                ' "PH" and "Var/PH" gets "PH". A missing "<id>-" header throws.
                                mNewRowVar.Item(mNewRowDatos.Item("IDVariable")) = mRow.Item(mNewRowDatos.Item("IDVariable") & "-")
                                mNewRowVar.Item("Var/" & mNewRowDatos.Item("IDVariable")) = mNewRowDatos.Item("IDVariable")
                            Next
                            dTable.Rows.Add(mNewRowVar)
                        Next
                        dTable.AcceptChanges()
                        Me.Grid.DataSource = dTable
                    Else
                        ExpertisApp.GenerateMessage("El excel no tiene datos para importar.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
                Finally
                    mOleDbConnection.Close()
                End Try
                Me.Cursor = Cursors.Default
            Else
                ExpertisApp.GenerateMessage("No se han encontrado ficheros excel para importar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ExpertisApp.GenerateMessage("No se encuentra configurado el parámetro de ruta de origen (PHXLSFNOR).", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, CrearVinoAnalisisDeposito runs through ExecuteTask with the grid's
    ''' table. Every .xls file in the source folder is then moved to the destination, and the grid
    ''' is emptied and marked as processed.
    ''' </summary>
    Private Sub AccionGenerarAnalisis()
        If ExpertisApp.GenerateMessage("Se va a generar análisis de los datos.|¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbCrLf) = Windows.Forms.DialogResult.Yes Then
            ExpertisApp.ExecuteTask(Of DataTable)(AddressOf BdgVinoAnalisis.CrearVinoAnalisisDeposito, DirectCast(Me.Grid.DataSource, DataTable))
            ExpertisApp.GenerateMessage("Análisis generados.", MessageBoxButtons.OK, MessageBoxIcon.Information)

            'Proceso para mover los ficheros
            If [Global].Length(Me.MRutaExcelOrigen) > 0 Then
                Dim mFiles As String() = System.IO.Directory.GetFiles(Me.MRutaExcelOrigen, "*.xls")
                If mFiles.Length > 0 Then
                    Dim mFileSource As String
                    Dim mFileDestino As String
                    Me.Cursor = Cursors.WaitCursor
                    For Each mFileSource In mFiles
                        ' Takes the file name together with its leading backslash, so
                        ' "...\AN_x_2.xls" yields "\AN_x_2.xls", which is appended to the
                        ' destination folder. File.Move throws if the target file already exists.
                        mFileDestino = Me.MRutaExcelDestino & mFileSource.Substring(mFileSource.LastIndexOf("\"), mFileSource.Length - mFileSource.LastIndexOf("\"))
                        System.IO.File.Move(mFileSource, mFileDestino)
                    Next
                End If
            End If
            Me.Cursor = Cursors.Default
            'End Proceso

            'Refresco el grid para vaciar las filas y que no vuelvan meter otra vez las mismas filas.
            If Me.MDtAnalisisVar IsNot Nothing Then Me.InitGridAnDep()
            ' Marks the form's records as processed once the grid has been emptied.
            Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Processed
        End If
    End Sub

    Private Sub AccionAbrirDeposito()
        ' Opens the MNTODEPT form filtered by the IDDeposito of the current grid row.
        ExpertisApp.OpenForm("MNTODEPT", New FilterItem("IDDeposito", FilterOperator.Equal, Me.Grid.GetValue("IDDeposito")), Nothing, Nothing)
    End Sub

    Private Sub AccionConfigParametros()
        Dim mfrmConfig As New FrmConfigRutasParams
        mfrmConfig.ShowDialog()
    End Sub

#End Region

#Region "Eventos"

    ''' <summary>
    ''' Resets the date used for defaults to today and blanks both date-range filter boxes.
    ''' </summary>
    Private Sub BdgAnalisisDeposito_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        Me.clbFechaDesde.Value = Today.Date
        Me.clbFechaFilterDesde.TextBox.Text = String.Empty
        Me.clbFechaFilterHasta.TextBox.Text = String.Empty
    End Sub

    ''' <summary>
    ''' ConfigForm must run first, so the folders, actions and search column exist before the filter
    ''' is cleared and Execute runs.
    ''' </summary>
    Private Sub BdgAnalisisDeposito_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.ConfigForm()
        Me.ClearFilter.InvokeOnClick()
        Me.Execute()
    End Sub

    ''' <summary>
    ''' Grid.Row is -1 on the new-row line. Existing rows cannot change their depósito, while new
    ''' rows show the ellipsis button with a 16x16 search icon.
    ''' </summary>
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDDeposito"
                If Me.Grid.Row <> -1 Then
                    'EDICION
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    e.Cancel = True
                Else
                    'INSERCION
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                    Dim img As New System.Drawing.Bitmap(Resources.AdvSearchIcon.ToBitmap, 16, 16)
                    e.Column.ButtonImage = img
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Changing the analysis discards the grid without asking and rebuilds its columns for the new
    ''' variable set.
    ''' </summary>
    Private Sub AdvIDAnalisis_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvIDAnalisis.SelectionChanged
        Me.ClearForm()
        Me.FormatGridAnDeposito()
    End Sub
#End Region

End Class
