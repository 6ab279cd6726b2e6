' Imports articles from one sheet of an .xls or .xlsx file in three steps the user runs in order:
' read, check and save. Picking a file fills txtExcel, whose change handler lists the sheets in
' cmbHojas. Reading loads the chosen sheet into a DataTable bound to Grid, with Error, IDArticulo
' and DescArticulo columns added. Checking validates each row, generates its article code and
' writes one error text per row, and it enables saving only when no row has an error. Saving
' writes each row's article, characteristics and optional warehouse link. Option Compare Text
' makes the string comparisons here case-insensitive, including the extension match and the Error
' = String.Empty tests.
Option Compare Text
#Region "DIRECTIVAS"
Option Explicit On
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Bodega
Imports Janus.Windows.GridEX
Imports System
Imports System.Data.OleDb
#End Region
Public Class CIImportacionArticulos

#Region "Constantes"
    ''' <summary>
    ''' These captions are also the keys into ExecuteActions.Commands, so HabilitarAcciones only
    ''' finds the save command while cnGUARDARDATOS matches the caption given to FormActions.Add.
    ''' </summary>
    Private Const cnLEERDATOS As String = "Leer datos Excel"
    Private Const cnCHEQUEARDATOS As String = "Chequear datos"
    Private Const cnGUARDARDATOS As String = "Importar datos"
#End Region

#Region "Variables privadas"
    ''' <summary>
    ''' File name proposed in the open dialog. The user can pick any file.
    ''' </summary>
    Private Fichero_Importacion As String = "Articulos.xls"
#End Region

#Region "Campos"

#Region "Comunes a todas las importaciones"
    ''' <summary>
    ''' Column names that are both sheet headers and Articulo fields. IDArticulo and DescArticulo
    ''' are always blanked on read and filled only by the check step.
    ''' </summary>
    Private Const cnCmpCodigo As String = "IDArticulo"
    Private Const cnCmpDescripcion As String = "DescArticulo"
    Private Const cnCmpAlmacen As String = "IDAlmacen"
#End Region

#Region "Particulares de Bodega"
    ''' <summary>
    ''' Each of these columns is validated only when the sheet has a column with this exact name.
    ''' Absent columns are ignored.
    ''' </summary>
    Private Const cnCmpAnada As String = "IDAnada"
    Private Const cnCmpEmpresa As String = "IDEmpresa"
    Private Const cnCmpCategoria As String = "IDCategoriaVino"
    Private Const cnCmpFormato As String = "IDFormato"
    Private Const cnCmpColorVino As String = "IDColorVino"
    Private Const cnCmpMarca As String = "IDMarcaComercial"
    Private Const cnCmpCalificacion As String = "IDCalificacion"
    Private Const cnCmpUdInterna As String = "IDUdInterna"
    Private Const cnCmpUdVenta As String = "IDUdVenta"
    Private Const cnCmpUdCompra As String = "IDUdCompra"
#End Region

#End Region

#Region "Métodos"

    Private Sub CIImportacionArticulos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skips setup in the designer. At run time the save command starts disabled, so a
        ' successful check is needed before anything can be written.
        If Not Me.DesignMode Then
            LoadToolBarActions()
            HabilitarAcciones(False)
            Me.Execute()
        End If
    End Sub
    ''' <summary>Crear las acciones del ToolBar.  
    ''' </summary>
    ''' <remarks>En tiempo de ejecuión, crea los botones 
    ''' personalizables del toolbar</remarks>
    Private Sub LoadToolBarActions()
        Me.FormActions.Add(cnLEERDATOS, New ActionProcedure(AddressOf ImportarDatosExcel), ExpertisApp.GetIcon("data_into.ico"))
        Me.FormActions.Add(cnCHEQUEARDATOS, New ActionProcedure(AddressOf AccionCodificar), ExpertisApp.GetIcon("data_ok.ico"))
        Me.FormActions.Add(cnGUARDARDATOS, New ActionProcedure(AddressOf GuardarDatos), ExpertisApp.GetIcon("data_disk.ico"))
    End Sub

    ''' <summary>
    ''' Toggles only the save command. Reading and checking stay available at all times.
    ''' </summary>
    Private Sub HabilitarAcciones(ByVal Habilitar As Boolean)
        If Habilitar Then
            Me.ExecuteActions.Commands(cnGUARDARDATOS).Enabled = Janus.Windows.UI.InheritableBoolean.True
        Else
            Me.ExecuteActions.Commands(cnGUARDARDATOS).Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub
    ''' <summary>
    ''' Importar los datos de la excel 
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub ImportarDatosExcel()
        Me.Grid.Focus()

        Dim dtDatos As DataTable
        dtDatos = GetDatosExcel()

        ' Columns, format conditions and the save command are reset before the null test, so a
        ' failed read leaves an empty grid with saving disabled.
        Me.Grid.RootTable.FormatConditions.Clear()
        Me.Grid.Columns.Clear()
        HabilitarAcciones(False)
        If dtDatos Is Nothing Then
            Expertis.Engine.UI.ExpertisApp.GenerateMessage("Debe seleccionar una Excel válida")
            Exit Sub
        End If
        'Ponemos la columna "error" al principio
        Me.Grid.RootTable.Columns.Add("Error", Janus.Windows.GridEX.ColumnType.Text, Janus.Windows.GridEX.EditType.NoEdit)
        'Añadimos la propiedades de NuevoArticulo
        'y a continuación las propiedades de lo que hemos leído en el Excel
        If Not dtDatos.Columns.Contains(cnCmpCodigo) Then
            ' Code and description go right after Error only when the sheet lacks them. If the
            ' sheet has them, they appear at the sheet's position instead.
            Me.Grid.RootTable.Columns.Add(cnCmpCodigo, Janus.Windows.GridEX.ColumnType.Text, Janus.Windows.GridEX.EditType.NoEdit)
        End If
        If Not dtDatos.Columns.Contains(cnCmpDescripcion) Then
            Me.Grid.RootTable.Columns.Add(cnCmpDescripcion, Janus.Windows.GridEX.ColumnType.Text, Janus.Windows.GridEX.EditType.NoEdit)
        End If
        Dim col2 As DataColumn
        For Each col2 In dtDatos.Columns
            ' Sheet columns are added in sheet order. Example: headers IDTipo, IDFamilia, IDAnada
            ' give Error, IDArticulo, DescArticulo, IDTipo, IDFamilia, IDAnada.
            Me.Grid.RootTable.Columns.Add(col2.ColumnName, Janus.Windows.GridEX.ColumnType.Text, Janus.Windows.GridEX.EditType.Combo)
        Next
        'Añadir las columnas obligatorias si no existen
        If Not dtDatos.Columns.Contains(cnCmpCodigo) Then dtDatos.Columns.Add(cnCmpCodigo)
        If Not dtDatos.Columns.Contains(cnCmpDescripcion) Then dtDatos.Columns.Add(cnCmpDescripcion)
        ' Freezes the first three grid columns, which are Error, code and description when the
        ' last two were added above.
        Me.Grid.FrozenColumns = 3
        'Añadir el campo Error
        dtDatos.Columns.Add("Error")
        Me.Grid.Columns("Error").Width = 250
        Me.Grid.Columns("Error").Visible = False
        Me.Grid.Columns(cnCmpCodigo).Width = 150
        Me.Grid.Columns(cnCmpDescripcion).Width = 300
        Me.BindEditEvents(dtDatos)
        Me.Grid.DataSource = dtDatos
        'Ponemos todas las líneas del Grid sin Error
        Dim dr As DataRow
        ' Blanks code and description in every row, wiping any values the sheet supplied, so codes
        ' only ever come from AccionCodificar.
        For Each dr In CType(Me.Grid.DataSource, DataTable).Rows
            dr("Error") = String.Empty
            dr.Item(cnCmpCodigo) = String.Empty
            dr.Item(cnCmpDescripcion) = String.Empty
        Next
        Me.Grid.Refresh()
    End Sub

    Private Sub cmbExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExcel.Click
        Dim Ruta As String
        ' The folder comes from the general parameter and falls back to the application path when
        ' it is empty. It is created if missing and ends in a backslash.
        Ruta = (New Business.General.Parametro).RutaImportacionFicheros
        If Length(Ruta) = 0 Then Ruta = ExpertisApp.Path
        If Not System.IO.Directory.Exists(Ruta) Then System.IO.Directory.CreateDirectory(Ruta)
        If Microsoft.VisualBasic.Right(Ruta, 1) <> "\" Then Ruta = Ruta & "\"
        OpenFileDialog1.InitialDirectory = Ruta
        OpenFileDialog1.Filter = "Excel 97 - 2003(*.xls)|*.xls"
        OpenFileDialog1.FileName = Fichero_Importacion

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Setting the text fires txtExcel_TextChanged, which lists the sheets of the chosen
            ' file.
            Me.txtExcel.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Chooses the OLE DB provider from the extension. Example: "Articulos.XLS" matches ".xls"
    ''' under Option Compare Text and gets Jet 4.0 with Excel 8.0. Any other extension returns an
    ''' empty string, which every caller treats as "no usable file".
    ''' </summary>
    Private Function ConexionTxt(ByVal Fichero) As String
        Dim FInfo As New System.IO.FileInfo(CStr(Fichero))
        Select Case FInfo.Extension
            Case ".xls"
                Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Fichero & ";Extended Properties=Excel 8.0;"
            Case ".xlsx"
                Return "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Fichero & ";Extended Properties=Excel 12.0 Xml;"
            Case Else
                Return String.Empty
        End Select

    End Function

    Private Function GetDatosExcel() As DataTable
        ' Returns Nothing when no sheets were listed or the extension is unsupported.
        ' ImportarDatosExcel then shows its message.
        If cmbHojas.Items.Count = 0 Then Return Nothing
        Dim ConnectionString As String = ConexionTxt(txtExcel.Text)
        If ConnectionString = String.Empty Then Return Nothing
        Dim cn As New OleDbConnection(ConnectionString)
        cn.Open()

        Dim Hoja As String
        Hoja = cmbHojas.GetItemText(cmbHojas.SelectedItem)
        Dim dtsDataExcel As New DataSet()
        Try
            Dim dtaDataExcel As OleDbDataAdapter = Nothing
            Dim cmdDataExcel As OleDbCommand = Nothing
            'Rellenamos el dataset 
            cmdDataExcel = New OleDbCommand("SELECT * FROM [" & Hoja & "$]", cn)
            dtaDataExcel = New OleDbDataAdapter
            dtaDataExcel.SelectCommand = cmdDataExcel
            dtaDataExcel.Fill(dtsDataExcel)

        Catch ex As Exception
            'Error de columnas en la Hoja de cálculo
        Finally
            cn.Close()
        End Try
        If dtsDataExcel.Tables.Count = 0 Then Return Nothing
        Dim dc As DataColumn
        For Each dc In dtsDataExcel.Tables(0).Columns
            ' Date columns are set to Unspecified so their values carry no local-time kind. They
            ' are then not adjusted for time zone when the table is serialized.
            If dc.DataType Is Type.GetType("System.DateTime") Then
                dc.DateTimeMode = DataSetDateTime.Unspecified
            End If
        Next
        Return dtsDataExcel.Tables(0)
    End Function

    Private Sub txtExcel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExcel.TextChanged
        ' Runs on every edit of the path. The list is cleared first, so an unreadable path leaves
        ' it empty, and reading then returns Nothing.
        cmbHojas.Items.Clear()
        If txtExcel.Text = String.Empty Then Return
        Dim ConnectionString As String = ConexionTxt(txtExcel.Text)
        If ConnectionString = String.Empty Then Return
        Dim cn As New System.Data.OleDb.OleDbConnection(ConnectionString)
        Try
            ' An open failure, for example a partly typed path, is ignored and leaves the sheet
            ' list empty.
            cn.Open()
        Catch ex As Exception
            Return
        End Try
        Dim dtSchemaTable As DataTable = cn.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, Nothing)

        Dim TableName As String = String.Empty
        Dim NombreUltimoChar As String
        Dim Row As DataRow
        For Each Row In dtSchemaTable.Rows
            TableName = CStr(Row("TABLE_NAME"))
            'Las hojas pueden llevar ' al final'
            NombreUltimoChar = Microsoft.VisualBasic.Right(CStr(Row("TABLE_NAME")), 1)
            ' Names with spaces come quoted. Example: 'Mi Hoja$' becomes Mi Hoja$, and the $ test
            ' then applies to the inner name.
            If NombreUltimoChar = "'" Then
                TableName = Mid(TableName, 2, TableName.Length - 2)
                NombreUltimoChar = Microsoft.VisualBasic.Right(TableName, 1)
            End If
            ' Only names ending in $ are worksheets, so named ranges are skipped. Example: Hoja1$
            ' is listed as Hoja1.
            If NombreUltimoChar = "$" Then
                TableName = Microsoft.VisualBasic.Left(TableName, TableName.Length - 1)
                cmbHojas.Items.Add(TableName)
            End If
        Next
        ' Preselects the first sheet so reading works without touching the combo.
        If cmbHojas.Items.Count > 0 Then
            TableName = CStr(cmbHojas.Items(0))
            cmbHojas.SelectedIndex = 0
        End If
        cn.Close()
        Return
    End Sub

    ''' <summary>
    ''' Returns an empty string when the column is absent or the value is null, so optional sheet
    ''' columns can be read without checking for them first.
    ''' </summary>
    Private Function DameValor(ByVal nombre As String, ByVal fila As DataRow) As String
        If fila.Table.Columns.Contains(nombre) Then
            Return CStr(Nz(fila.Item(nombre), String.Empty))
        Else
            Return String.Empty
        End If
    End Function
    ''' <summary>
    ''' Chequear sólo los datos del Grid
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub AccionCodificar()
        ' The grid must have been filled by ImportarDatosExcel, since every row is read and
        ' written through its DataTable.
        If Me.Grid.DataSource Is Nothing Then
            ExpertisApp.GenerateMessage("Primero hay que leer una Excel")
            Exit Sub
        End If
        Dim Error_ As Boolean = False
        Dim ObjNegArt As New Articulo
        Dim ObjNegCaracArt As New ArticuloCaracteristica
        Dim ObjNegCaracVal As New CaracteristicaValor
        'Campos de Bodega
        Dim ObjNegAna As New BdgAnada
        Dim ObjNegCategoria As New BdgCategoriaVino
        Dim ObjNegFormato As New BdgFormato
        Dim ObjNegColor As New BdgColorVino
        Dim ObjNegMarca As New MarcaComercial
        Dim ObjNegAlmacen As New Almacen
        'Campos de Unidades de medida
        Dim ObjNegUdMedida As New UdMedida

        ' Takes the company from the first row of DatosEmpresa. The IDEmpresa column of each row
        ' is compared against it.
        Dim dt As DataTable = (New DatosEmpresa).Filter(New Filter)
        Dim Empresa As Object = dt.Rows(0).Item(cnCmpEmpresa)

        Me.Grid.Columns("Error").Visible = False
        Dim Fila As DataRow

        Me.Cursor = Cursors.WaitCursor

        ' Each row is reset and rechecked on every run. The later tests run only while Error is
        ' still empty, so a row normally ends with its first failure message.
        For Each Fila In CType(Me.Grid.DataSource, DataTable).Rows
            Fila("Error") = String.Empty
            Fila.Item(cnCmpCodigo) = String.Empty
            Fila.Item(cnCmpDescripcion) = String.Empty
            Dim idTipo As String = DameValor("IDTipo", Fila)
            Dim idfamilia As String = DameValor("IDFamilia", Fila)
            ' Type and family are required because they select the characteristics and drive code
            ' generation.
            If idTipo Is String.Empty Then
                Fila("Error") = "Falta el 'Tipo'"
            ElseIf idfamilia Is String.Empty Then
                Fila("Error") = "Falta la 'Familia'"
            Else
                Dim Fil As New Filter
                Fil.Add("IDTipo", FilterOperator.Equal, idTipo)
                Fil.Add("IDFamilia", FilterOperator.Equal, idfamilia)
                ' Characteristics configured for this type and family. Only those with a matching
                ' sheet column are checked.
                Dim dtFam As DataTable = (New FamiliaCaracteristica).Filter(Fil)
                If Not dtFam Is Nothing Then
                    ' Fresh article and characteristic form tables per row. Row 0 of dtFormArt
                    ' receives the row's values.
                    Dim dtFormArt As DataTable = ObjNegArt.AddNewForm
                    Dim dtFormCaracArt As DataTable = ObjNegCaracArt.AddNewForm

                    Dim dcLeido As GridEXColumn
                    For Each dcLeido In Me.Grid.Columns
                        ' Copies each grid column whose caption matches an Articulo field. Null
                        ' cells become empty strings.
                        If dtFormArt.Columns.Contains(dcLeido.Caption) Then dtFormArt.Rows(0).Item(dcLeido.Caption) = Nz(Fila(dcLeido.Caption), String.Empty)
                    Next
                    Dim filaFam As DataRow
                    For Each filaFam In dtFam.Rows
                        Dim cad As String = CStr(filaFam("IdCaracteristica"))
                        If Fila.Table.Columns.Contains(cad) Then
                            Dim Valor As String = DameValor(cad, Fila)
                            ' A value not found for the characteristic marks the row and is left
                            ' out of dtFormCaracArt. Later characteristics are still checked, so
                            ' the last invalid one names the message.
                            If ObjNegCaracVal.SelOnPrimaryKey(cad, Valor).Rows.Count = 0 Then
                                Fila("Error") = "Característica '" & cad & "': valor incorrecto"
                                Continue For
                            End If
                            'Meter el Característica-Valor en el DtCarArt
                            Dim FilaCaract As DataRow = dtFormCaracArt.NewRow
                            FilaCaract.Item("IDCaracteristica") = cad
                            FilaCaract.Item("Valor") = Valor
                            dtFormCaracArt.Rows.Add(FilaCaract)
                        End If
                    Next
                    'Ahora los del formulario de Bodega
                    If Fila.Item("Error") = String.Empty AndAlso Fila.Table.Columns.Contains(cnCmpAnada) Then
                        Dim Valor As String = DameValor(cnCmpAnada, Fila)
                        If ObjNegAna.SelOnPrimaryKey(Valor).Rows.Count = 0 Then Fila("Error") = "Añada incorrecta"
                    End If
                    If Fila.Item("Error") = String.Empty AndAlso Fila.Table.Columns.Contains(cnCmpEmpresa) Then
                        Dim Valor As String = DameValor(cnCmpEmpresa, Fila)
                        If Valor <> Empresa Then Fila("Error") = "Empresa incorrecta"
                    End If
                    If Fila.Item("Error") = String.Empty AndAlso Fila.Table.Columns.Contains(cnCmpCategoria) Then
                        Dim Valor As String = DameValor(cnCmpCategoria, Fila)
                        If ObjNegCategoria.SelOnPrimaryKey(Valor).Rows.Count = 0 Then Fila("Error") = "Categoría incorrecta"
                    End If
                    If Fila.Item("Error") = String.Empty AndAlso Fila.Table.Columns.Contains(cnCmpFormato) Then
                        Dim Valor As String = DameValor(cnCmpFormato, Fila)
                        If ObjNegFormato.SelOnPrimaryKey(Valor).Rows.Count = 0 Then Fila("Error") = "Formato incorrecto"
                    End If
                    If Fila.Item("Error") = String.Empty AndAlso Fila.Table.Columns.Contains(cnCmpColorVino) Then
                        Dim Valor As String = DameValor(cnCmpColorVino, Fila)
                        If ObjNegColor.SelOnPrimaryKey(Valor).Rows.Count = 0 Then Fila("Error") = "Color de Vino incorrecto"
                    End If
                    If Fila.Item("Error") = String.Empty AndAlso Fila.Table.Columns.Contains(cnCmpMarca) Then
                        Dim Valor As String = DameValor(cnCmpMarca, Fila)
                        If ObjNegMarca.SelOnPrimaryKey(Valor).Rows.Count = 0 Then Fila("Error") = "Marca Comercial incorrecta"
                    End If
                    If Fila.Item("Error") = String.Empty AndAlso Fila.Table.Columns.Contains(cnCmpUdInterna) Then
                        Dim Valor As String = DameValor(cnCmpUdInterna, Fila)
                        If ObjNegUdMedida.SelOnPrimaryKey(Valor).Rows.Count = 0 Then Fila("Error") = "Unidad de medida Interna incorrecta"
                    End If
                    If Fila.Item("Error") = String.Empty AndAlso Fila.Table.Columns.Contains(cnCmpUdVenta) Then
                        Dim Valor As String = DameValor(cnCmpUdVenta, Fila)
                        If ObjNegUdMedida.SelOnPrimaryKey(Valor).Rows.Count = 0 Then Fila("Error") = "Unidad de medida de Venta incorrecta"
                    End If
                    If Fila.Item("Error") = String.Empty AndAlso Fila.Table.Columns.Contains(cnCmpUdCompra) Then
                        Dim Valor As String = DameValor(cnCmpUdCompra, Fila)
                        If ObjNegUdMedida.SelOnPrimaryKey(Valor).Rows.Count = 0 Then Fila("Error") = "Unidad de medida de Compra incorrecta"
                    End If
                    'Sólo se puede codificar cuando está relleno el IDTipo, IDFamilia e IDSubfamilia
                    If Fila.Item("Error") = String.Empty Then
                        ' Codes are generated only for error-free rows, from type, family,
                        ' subfamily, the valid characteristics and the article form.
                        Dim DataCodif As New Articulo.DataCodifArt(idTipo, idfamilia, DameValor("IDSubfamilia", Fila), dtFormCaracArt, dtFormArt, "")
                        DataCodif.UpdateContador = False
                        Dim codigoGenerado As Articulo.DataCodifReturn = ExpertisApp.ExecuteTask(Of Articulo.DataCodifArt, Articulo.DataCodifReturn)(AddressOf Articulo.CodificarArticulo, DataCodif)
                        If Not codigoGenerado Is Nothing Then
                            Dim fil2 As DataRow
                            ' Compares only against rows before the current one. Example: if rows
                            ' 1 and 3 yield the same code, row 3 is flagged and still shows the
                            ' code.
                            For Each fil2 In CType(Me.Grid.DataSource, DataTable).Rows
                                If fil2 Is Fila Then Exit For
                                If fil2(cnCmpCodigo) = codigoGenerado.IDArticulo Then
                                    Fila("Error") = "El Código está duplicado"
                                End If
                            Next
                            'El código obtenido, lo ponemos en la Fila y en el Form (para pasar a Encontrada)
                            Fila.Item(cnCmpCodigo) = codigoGenerado.IDArticulo
                            Fila.Item(cnCmpDescripcion) = codigoGenerado.DescArticulo
                            dtFormArt.Rows(0).Item(cnCmpCodigo) = codigoGenerado.IDArticulo
                            dtFormArt.Rows(0).Item(cnCmpDescripcion) = codigoGenerado.DescArticulo
                            ' A '?' left in the generated code marks it incomplete, and the row is
                            ' flagged.
                            If codigoGenerado.IDArticulo.IndexOf("?") >= 0 Then
                                Fila("Error") = "El Código del artículo está incompleto"
                            End If
                        End If
                    End If
                    'chequear el Almacen
                    If Fila.Item("Error") = String.Empty Then
                        'Miro si se indica Almacén
                        Dim Valor As String = DameValor(cnCmpAlmacen, Fila)
                        ' The warehouse is optional. It is checked only when the cell is not
                        ' empty.
                        If Valor.Length > 0 Then
                            If ObjNegAlmacen.SelOnPrimaryKey(Valor).Rows.Count = 0 Then
                                Fila("Error") = "Almacén incorrecto"
                            End If
                        End If
                    End If
                    If Fila.Item("Error").ToString.Length = 0 Then
                        ' Rejects codes already stored. Otherwise Validate runs on the filled
                        ' form, and any exception text becomes the row's error.
                        If ObjNegArt.SelOnPrimaryKey(dtFormArt.Rows(0).Item(cnCmpCodigo)).Rows.Count > 0 Then
                            Fila("Error") = "El artículo ya existe"
                        Else
                            Try
                                ObjNegArt.Validate(dtFormArt)
                            Catch ex As Exception
                                Fila("Error") = ex.Message
                            End Try
                        End If
                    End If
                End If
            End If

            ' One failing row is enough to keep saving disabled.
            If Fila.Item("Error").ToString.Length > 0 Then Error_ = True
        Next

        Me.Cursor = Cursors.Default

        If Error_ Then
            ' Reveals the Error column only when there is something to show, and keeps the save
            ' command off.
            Me.Grid.Columns("Error").Visible = True
            HabilitarAcciones(False)
        Else
            HabilitarAcciones(True)
        End If

    End Sub
    ''' <summary>
    ''' Guardar los datos importados
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub GuardarDatos()
        ' Relies on the grid contents left by AccionCodificar, including the generated IDArticulo
        ' in each row.
        If Me.Grid.DataSource Is Nothing Then
            ExpertisApp.GenerateMessage("Primero hay que leer una Excel")
            Exit Sub
        End If

        Dim ObjNegArt As New Articulo
        Dim ObjNegCaracArt As New ArticuloCaracteristica

        Dim ObjNegAlmArt As New ArticuloAlmacen
        Dim Aux As String
        Dim dtAlm As DataTable
        Dim dtValidar As DataTable

        Me.Cursor = Cursors.WaitCursor

        Dim dtCaracArt As DataTable
        ' Template rows created once. Their values are copied into new rows through ItemArray, so
        ' the same template serves every article.
        Dim drCaracArt As DataRow = ObjNegCaracArt.AddNew().NewRow
        Dim drAlmArt As DataRow = ObjNegAlmArt.AddNew().NewRow
        Dim FilaLeida As DataRow
        Dim dc As GridEXColumn
        For Each FilaLeida In CType(Me.Grid.DataSource, DataTable).Rows
            ' A fresh article form per row, filled from the grid columns whose captions match
            ' Articulo fields.
            dtValidar = ObjNegArt.AddNewForm()
            For Each dc In Grid.Columns
                If dtValidar.Columns.Contains(dc.Caption) Then dtValidar.Rows(0).Item(dc.Caption) = Nz(FilaLeida.Item(dc.Caption), String.Empty)
            Next
            'Si hay errores no grabará el artículo
            ObjNegArt.Validate(dtValidar)
            ObjNegArt.Update(dtValidar)

            'Grabar las Características
            Dim Fil As New Filter
            Fil.Add("IDTipo", FilterOperator.Equal, DameValor("IDTipo", FilaLeida))
            Fil.Add("IDFamilia", FilterOperator.Equal, DameValor("IDFamilia", FilaLeida))
            Dim dtFam As DataTable = (New FamiliaCaracteristica).Filter(Fil)
            ' Writes one characteristic row per configured characteristic that has a sheet column,
            ' all in one Update per article.
            If Not dtFam Is Nothing Then
                drCaracArt.Item(cnCmpCodigo) = DameValor(cnCmpCodigo, FilaLeida)
                dtCaracArt = ObjNegCaracArt.AddNew
                Dim filaFam As DataRow
                For Each filaFam In dtFam.Rows
                    Dim cad As String = CStr(filaFam("IdCaracteristica"))
                    If FilaLeida.Table.Columns.Contains(cad) Then
                        drCaracArt("IDCaracteristica") = cad
                        drCaracArt("Valor") = Nz(FilaLeida.Item(filaFam("IDCaracteristica")), String.Empty)
                        dtCaracArt.Rows.Add(drCaracArt.ItemArray)
                    End If
                Next
                ObjNegCaracArt.Update(dtCaracArt)
            End If

            'Grabar el Almacén
            Aux = DameValor(cnCmpAlmacen, FilaLeida)
            ' The article-warehouse link is written only when the row names a warehouse.
            If Aux.Length > 0 Then
                drAlmArt(cnCmpCodigo) = DameValor(cnCmpCodigo, FilaLeida)
                drAlmArt(cnCmpAlmacen) = Aux
                dtAlm = ObjNegAlmArt.AddNew()
                dtAlm.Rows.Add(drAlmArt.ItemArray)
                ObjNegAlmArt.Update(dtAlm)
            End If
        Next

        Me.Cursor = Cursors.Default
        ' Saving is disabled again, so another check is required before a new save.
        HabilitarAcciones(False)
        ExpertisApp.GenerateMessage("Proceso concluido")
    End Sub
#End Region

End Class
