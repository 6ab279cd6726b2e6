' Lists sales invoices and writes EDI files for the ones the user checks. On load the form fills
' its enum lists, makes the Estado column read-only, registers one toolbar action and one grid
' action, and fills the format combo with EDIFormatoLineas rows whose Entidad is 3. The query
' event turns the filter controls into query conditions. The toolbar action gathers the checked
' invoices that have no file yet and asks the business task for file contents. It writes each file
' into the format's directory, flags the invoices as generated, then unchecks the grid and runs
' the query again. Option Compare Text makes string comparisons in this class case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.EDI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Business.Ficheros.FicherosModeloDetalle

Imports System.IO
Imports System.Text

Public Class MntoPrintFVEDI
    Public Sub New()
        MyBase.New()

        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
    End Sub

#Region " Windows Forms Designer code "

#End Region

#Region "Variables"

#End Region

#Region "Form events"

    ''' <summary>
    ''' The format combo is filled after the grid and toolbar setup, so every filter control exists
    ''' before the first query runs.
    ''' </summary>
    Private Sub MntoPrintFVEDI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()
        LoadDiseño()
        LoadToolbarActions()
        LoadGridActions()
        cbxEDIFormato.DataSource = New EDIFormatoLineas().Filter(New NumberFilterItem("Entidad", 3))
    End Sub

    ''' <summary>
    ''' The Generado combo starts at No, so the first query shows only invoices that have not had a
    ''' file generated.
    ''' </summary>
    Private Sub LoadEnums()
        ' Page 1
        Cyrinex.Expertis.Engine.UI.EnumData.PopulateValueList("enumfvcEstado", Me.Grid.Columns("Estado"))
        cbxGenerado.DataSource = New Cyrinex.Expertis.Engine.UI.EnumData("enumBoolean")
        cbxGenerado.Value = Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.No
    End Sub

    Private Sub LoadDiseño()
        Grid.Columns("Estado").EditType = Janus.Windows.GridEX.EditType.NoEdit
    End Sub

    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Generar fichero EDI", AddressOf GenerarFicheroEDI, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("disk_blue_ok.ico"))
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Factura Venta", AddressOf AbrirFacturaVenta, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xFacturaVenta.ico"))
    End Sub

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Runs three checks in turn: a format is selected, the format has a directory, and at least
    ''' one row is checked. Each failed check shows its own warning and writes nothing.
    ''' </summary>
    Private Sub GenerarFicheroEDI()
        Dim AuxDirActivo As String
        Dim DirectorioTactil As String
        Dim DtChecked As DataTable
        Dim arrIDFactura() As Object
        Dim arrIdPK As Integer()
        Dim objDatosFicheroEDI As EstDatosFicheroEDI
        Dim datosFichero() As EstDatosFichero
        Dim Row As DataRow
        Dim dtDatos As DataTable
        Dim sw As StreamWriter
        Dim cont As Integer
        Dim NombreFichero As String
        Dim DrDatos As DataRow

        If Length(Me.cbxEDIFormato.Value) > 0 Then
            'Obtiene el directorio activo para pantallas tactiles
            DirectorioTactil = cbxEDIFormato.SelectedItem("DirectorioFichero")
            ' The separator is added only when the directory does not already end in a backslash.
            ' For example, "C:\EDI" becomes "C:\EDI\name" and "C:\EDI\" stays "C:\EDI\name".
            AuxDirActivo = "\"

            If Microsoft.VisualBasic.Right(DirectorioTactil, 1) = "\" Then
                AuxDirActivo = ""
            End If
            If Length(DirectorioTactil) > 0 Then
                If Grid.CheckedRecordsCount > 0 Then
                    DtChecked = Grid.CheckedRecords
                    If Not DtChecked Is Nothing Then
                        'Array de IDPrimaryKey para ejecutar el proceso de obtención del fichero EDI
                        ReDim arrIdPK(-1)
                        'Array para actualizar las Facturas como "Generado Fichero"
                        ReDim arrIDFactura(-1)

                        ' Rows already flagged GeneradoFichero are skipped. Each array grows by
                        ' one per remaining row, and both arrays hold the same IDs: Integers for
                        ' the generation task and Objects for the flag update.
                        For Each Row In DtChecked.Rows
                            If Not Row("GeneradoFichero") Then
                                ReDim Preserve arrIdPK(UBound(arrIdPK) + 1)
                                arrIdPK(UBound(arrIdPK)) = CInt(Row("IDFactura"))
                                ReDim Preserve arrIDFactura(UBound(arrIDFactura) + 1)
                                arrIDFactura(UBound(arrIDFactura)) = Row("IDFactura")
                            End If
                        Next

                        ' Invoices are grouped by header, and the task returns one EstDatosFichero
                        ' for each file to write. Each element carries the file name, the lines
                        ' and the row delimiter.
                        objDatosFicheroEDI = New EstDatosFicheroEDI
                        objDatosFicheroEDI.IDPrimaryKey = arrIdPK
                        objDatosFicheroEDI.IDAgrupEDI = enumFichEDIAgrup.AgrupPorCabecera
                        objDatosFicheroEDI.IDEDIFormato = Me.cbxEDIFormato.Value
                        datosFichero = ExpertisApp.ExecuteTask(Of EstDatosFicheroEDI, EstDatosFichero())(AddressOf FicherosModeloDetalle.GenerarFicheroEDI, objDatosFicheroEDI)

                        ' If the task returns nothing, no file is written and no flag changes, but
                        ' the grid is still unchecked and queried again below.
                        If Not datosFichero Is Nothing AndAlso datosFichero.Length > 0 Then
                            'Creando directorio
                            If Not Directory.Exists(DirectorioTactil) Then
                                Directory.CreateDirectory(DirectorioTactil)
                            End If
                            For cont = 0 To datosFichero.Length - 1
                                dtDatos = datosFichero(cont).DtDatos
                                'Escribimos el archivo EDI
                                NombreFichero = DirectorioTactil & AuxDirActivo & datosFichero(cont).StrFichero
                                ' Declining the overwrite cancels the whole run at once. Files
                                ' written in earlier iterations stay on disk, and the invoice
                                ' flags are not updated.
                                If File.Exists(NombreFichero) Then
                                    If ExpertisApp.GenerateMessage("El Fichero | ya existe en la ruta |. ¿Desea sobreescribir el fichero existente?", MessageBoxButtons.YesNo, MessageBoxIcon.Information, NombreFichero, DirectorioTactil) = DialogResult.Yes Then
                                        File.Delete(NombreFichero)
                                    Else
                                        ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        Grid.UnCheckAllRecords()
                                        Me.Execute()
                                        Exit Sub
                                    End If
                                End If

                                ' False opens the file to overwrite rather than append. ASCII
                                ' encoding replaces any character outside ASCII with a question
                                ' mark.
                                sw = New StreamWriter(NombreFichero, False, Encoding.ASCII)

                                ' Select with no arguments returns every row. Each Linea value is
                                ' followed by the file's delimiter, so the last line also ends
                                ' with one. A delimiter value not listed in the cases causes that
                                ' row to be skipped.
                                For Each DrDatos In dtDatos.Select
                                    Select Case datosFichero(cont).DataDelim.IDDelFila
                                        Case enumFichDelimFila.Slash
                                            sw.Write(DrDatos("Linea") & "/")
                                        Case enumFichDelimFila.RetornoCRLF
                                            sw.Write(DrDatos("Linea") & Chr(13) & Chr(10))
                                        Case enumFichDelimFila.Retorno
                                            sw.Write(DrDatos("Linea") & Chr(13))
                                        Case enumFichDelimFila.RetornoLF
                                            sw.Write(DrDatos("Linea") & Chr(10))
                                        Case enumFichDelimFila.PuntoYComa
                                            sw.Write(DrDatos("Linea") & ";")
                                        Case enumFichDelimFila.Tabulado
                                            sw.Write(DrDatos("Linea") & Chr(9))
                                        Case enumFichDelimFila.Ninguno
                                            sw.Write(DrDatos("Linea"))
                                    End Select
                                Next
                                sw.Close()
                            Next

                            'Actualiza el indicador de Facturas como "Generado Fichero"
                            ExpertisApp.ExecuteTask(Of Object())(AddressOf FacturaVentaCabecera.ActualizarFicheroGeneradoEDI, arrIDFactura)
                            ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    ' The query runs again so the newly flagged invoices drop out of the list
                    ' while the Generado filter is No.
                    Grid.UnCheckAllRecords()
                    Me.Execute()
                Else
                    ExpertisApp.GenerateMessage("Debe seleccionar alguna fila.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                ExpertisApp.GenerateMessage("El Formato seleccionado no tiene una ruta donde generar los ficheros.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            ExpertisApp.GenerateMessage("Seleccione el formato de archivo que desea escribir.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Opens the invoice form for the current grid row, filtered by its IDFactura. Nothing happens
    ''' when that row has no IDFactura.
    ''' </summary>
    Private Sub AbrirFacturaVenta()
        If Length(Me.Grid.Value("IDFactura")) > 0 Then
            ExpertisApp.OpenForm("MFACTV", New NumberFilterItem("IDFactura", Me.Grid.Value("IDFactura")))
        End If
    End Sub

#End Region

#Region " Query "

    Private Sub MntoPrintFVEDI_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        e.Filter.Add("IDCliente", FilterOperator.Equal, Me.AdvIDCliente.Text, FilterType.String)
        e.Filter.Add("IDEDIFormato", FilterOperator.Equal, Me.cbxEDIFormato.Value, FilterType.String)
        e.Filter.Add("IDContador", FilterOperator.Equal, Me.AdvIDContador.Text, FilterType.String)
        e.Filter.Add("IDFactura", FilterOperator.GreaterThanOrEqual, Me.AdvIDFacturaDesde.Value, FilterType.Numeric)
        e.Filter.Add("IDFactura", FilterOperator.LessThanOrEqual, Me.AdvIDFacturaHasta.Value, FilterType.Numeric)
        e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, Me.cbxFechaDesde.Text, FilterType.DateTime)
        e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, Me.cbxFechaHasta.Text, FilterType.DateTime)
        If cbxGenerado.Value <> enumBoolean.Todos Then
            e.Filter.Add("GeneradoFichero", FilterOperator.Equal, Me.cbxGenerado.Value, FilterType.Boolean)
        End If

    End Sub

    ''' <summary>
    ''' Clearing the filter resets the Generado combo to No, the same default set on load, so a
    ''' cleared query still hides invoices that already have a file.
    ''' </summary>
    Private Sub MntoPrintFVEDI_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        cbxFechaDesde.TextBox.Text = String.Empty
        cbxFechaHasta.TextBox.Text = String.Empty

        Me.cbxGenerado.Value = Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.No
    End Sub

#End Region

End Class
