' Lists albarán rows, filtered by the form's controls, and writes EDI files for the checked rows.
' On load the form fills the enum combos, locks the Estado column, registers a toolbar action and
' a grid action, and loads the EDI formats. GenerarFicheroEDI checks the selected format, its
' directory and the checked rows, in that order. It then gets the file contents from a business
' task, writes one file per returned item, marks the albaranes as generated and re-runs the query.
' QueryExecuting builds the query filter from the controls, and FilterClearing resets them to the
' same defaults that load sets.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports System.IO
Imports System.Text

Public Class MntoPrintAVEDI

    Private Sub MntoPrintAVEDI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()
        LoadDiseño()
        LoadToolbarActions()
        LoadGridActions()
        ' Only formats whose Entidad equals 2 are offered; the selected item must expose
        ' DirectorioFichero, which GenerarFicheroEDI reads as the output folder.
        cbxEDIFormato.DataSource = New Business.EDI.EDIFormatoLineas().Filter(New NumberFilterItem("Entidad", 2), Nothing, Nothing)
    End Sub

    Private Sub LoadEnums()
        'combos enums desple
        EnumData.PopulateValueList("enumavcEstadoFactura", Grid.Columns("Estado"))

        Me.cbxGenerado.DataSource = New EnumData("enumBoolean")
        ' Defaulting to No makes the first query show only rows whose file has not been generated
        ' yet; FilterClearing restores the same value.
        Me.cbxGenerado.Value = Business.BusinessEnum.enumBoolean.No

    End Sub

    Private Sub LoadDiseño()
        Grid.Columns("Estado").EditType = Janus.Windows.GridEX.EditType.NoEdit

    End Sub

    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Generar fichero EDI", AddressOf Me.GenerarFicheroEDI, ExpertisApp.GetIcon("disk_blue_ok.ico", Nothing))

    End Sub

    Private Sub LoadGridActions()
        Grid.Actions.Add("Abrir Albarán Venta", AddressOf Me.AbrirAlbaranVenta, ExpertisApp.GetIcon("xAlbaranesVenta.ico", Nothing))

    End Sub


    Private Sub GenerarFicheroEDI()

        Dim strBarra, strDireccionFichero As String
        Dim Dt As DataTable
        Dim arrObjKeyAlbarurl As Object()
        Dim arrIDAlbaran() As Integer
        Dim EstDatosOperacion As Business.Ficheros.FicherosModeloDetalle.EstDatosFicheroEDI
        Dim EstDatosFichero() As Business.Ficheros.FicherosModeloDetalle.EstDatosFichero
        Dim Dr As DataRow

        ' Each failed check shows its own warning and stops before any task is called or any file
        ' is touched.
        If Length(cbxEDIFormato.Value) > 0 Then

            strDireccionFichero = Me.cbxEDIFormato.SelectedItem("DirectorioFichero")
            strBarra = "\"
            ' Decides whether to add a separator: "C:\EDI" gets "\" and gives "C:\EDI\name", while
            ' "C:\EDI\" gets nothing and avoids a double backslash.
            If Microsoft.VisualBasic.Right(strDireccionFichero, 1) = "\" Then
                strBarra = ""
            End If

            If Length(strDireccionFichero) > 0 Then

                If Grid.CheckedRecordsCount > 0 Then
                    Dt = Grid.CheckedRecords

                    If Not Dt Is Nothing Then
                        ' Zero-length arrays, so the first UBound(...) + 1 below is 0 and each
                        ' append lands at the next free index.
                        ReDim arrIDAlbaran(-1)
                        ReDim arrObjKeyAlbarurl(-1)

                        For Each Dr In Dt.Rows
                            ' Checked rows already marked GeneradoFichero are skipped, so if every
                            ' checked row was generated, both arrays stay empty and are still
                            ' passed on.
                            If Not Dr("GeneradoFichero") Then
                                ' The two arrays grow in step: the integer IDs go to the
                                ' file-building task, and the object keys go to the update that
                                ' marks rows generated.
                                ReDim Preserve arrIDAlbaran(UBound(arrIDAlbaran) + 1)
                                arrIDAlbaran(UBound(arrIDAlbaran)) = CInt(Dr("IDAlbaran"))
                                ReDim Preserve arrObjKeyAlbarurl(UBound(arrObjKeyAlbarurl) + 1)
                                arrObjKeyAlbarurl(UBound(arrObjKeyAlbarurl)) = Dr("IDAlbaran")
                            End If
                        Next

                        EstDatosOperacion = New Business.Ficheros.FicherosModeloDetalle.EstDatosFicheroEDI()
                        EstDatosOperacion.IDPrimaryKey = arrIDAlbaran
                        EstDatosOperacion.IDAgrupEDI = Business.BusinessEnum.enumFichEDIAgrup.Ninguno
                        EstDatosOperacion.IDEDIFormato = CStr(cbxEDIFormato.Value)

                        ' Returns one entry per file to write, each carrying its file name
                        ' (StrFichero), its lines (DtDatos) and its row delimiter (DataDelim);
                        ' Nothing or an empty array skips writing, updating and the final message.
                        EstDatosFichero = ExpertisApp.ExecuteTask(Of Business.Ficheros.FicherosModeloDetalle.EstDatosFicheroEDI, Business.Ficheros.FicherosModeloDetalle.EstDatosFichero())( _
                           AddressOf Business.Ficheros.FicherosModeloDetalle.GenerarFicheroEDI, _
                           EstDatosOperacion)

                        If Not EstDatosFichero Is Nothing Then
                            If EstDatosFichero.Length > 0 Then

                                ' The folder is created only when at least one file will be
                                ' written.
                                If Not Directory.Exists(strDireccionFichero) Then
                                    Directory.CreateDirectory(strDireccionFichero)
                                End If

                                For inx As Integer = 0 To EstDatosFichero.Length - 1

                                    Dim nombre As String = strDireccionFichero + strBarra + EstDatosFichero(inx).StrFichero

                                    Dim stwFich As StreamWriter
                                    ' Declining the overwrite ends the whole run: files written
                                    ' earlier in this loop stay on disk, but the generated flag
                                    ' update below is never reached, so no row is marked.
                                    If File.Exists(nombre) Then
                                        If ExpertisApp.GenerateMessage("El Fichero | ya existe en la ruta |. ¿Desea sobreescribir el fichero existente?", _
                                                                       MessageBoxButtons.YesNo, MessageBoxIcon.Information, nombre, strDireccionFichero) = Windows.Forms.DialogResult.Yes Then
                                            File.Delete(nombre)
                                        Else
                                            ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            Me.Grid.UnCheckAllRecords()
                                            Me.Execute()
                                            Exit Sub
                                        End If
                                    End If
                                    ' False opens the file in overwrite mode; the ASCII encoding
                                    ' turns any character outside ASCII into '?'.
                                    stwFich = New StreamWriter(nombre, False, System.Text.ASCIIEncoding.ASCII)
                                    For Each Dr In EstDatosFichero(inx).DtDatos.Select()
                                        ' The delimiter follows every line, the last one included:
                                        ' with Barra, lines "A" and "B" give "A/B/", and with
                                        ' Ninguno they run together as "AB".
                                        Select Case EstDatosFichero(inx).DataDelim.IDDelFila
                                            Case Business.BusinessEnum.enumFichDelimFila.Barra
                                                stwFich.Write(Dr("Linea") & "/")
                                            Case Business.BusinessEnum.enumFichDelimFila.CRLF
                                                stwFich.Write(Dr("Linea") & vbCrLf)
                                            Case Business.BusinessEnum.enumFichDelimFila.CR
                                                stwFich.Write(Dr("Linea") & ControlChars.Cr)
                                            Case Business.BusinessEnum.enumFichDelimFila.LF
                                                stwFich.Write(Dr("Linea") & ControlChars.Lf)
                                            Case Business.BusinessEnum.enumFichDelimFila.PuntoComa
                                                stwFich.Write(Dr("Linea") & ";")
                                            Case Business.BusinessEnum.enumFichDelimFila.Tabulador
                                                stwFich.Write(Dr("Linea") & vbTab)
                                            Case Business.BusinessEnum.enumFichDelimFila.Ninguno
                                                stwFich.Write(Dr("Linea"))
                                        End Select
                                    Next
                                    ' Closing flushes the buffered text to disk before the next
                                    ' file is opened or the rows are marked generated.
                                    stwFich.Close()
                                Next
                                ' Actualizamos el Campo Generado Fichero
                                ExpertisApp.ExecuteTask(Of Object())(AddressOf Business.Negocio.AlbaranVentaCabecera.ActualizarFicheroGeneradoEDI, arrObjKeyAlbarurl)
                                ' Reached only after every file was written without a cancel, and
                                ' after the rows were flagged as generated.
                                ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        End If

                    End If
                    ' Runs whether or not any file was produced, so the checks are cleared and the
                    ' grid reloads with the new GeneradoFichero values.
                    Me.Grid.UnCheckAllRecords()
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

    Private Sub AbrirAlbaranVenta()
        ' Uses the grid's current row rather than the checked rows, and does nothing when that row
        ' has no IDAlbaran.
        If Length(Me.Grid.Value("IDAlbaran")) > 0 Then
            ExpertisApp.OpenForm("MALB", New StringFilterItem("IDAlbaran", Me.Grid.Value("IDAlbaran")))
        End If
    End Sub


    Private Sub MntoPrintAVEDI_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        'filtro avanzado de cliente
        e.Filter.Add("IDCliente", FilterOperator.Equal, Me.AdvIDCliente.Text, FilterType.String)
        ' The selected EDI format also filters the list, so the rows shown belong to the format
        ' that generation will use.
        e.Filter.Add("IDEDIFormato", FilterOperator.Equal, Me.cbxEDIFormato.Value, FilterType.String)
        e.Filter.Add("IDContador", FilterOperator.Equal, Me.AdvIDContador.Text, FilterType.String)
        'filtro avanzado de albarán desde hasta
        e.Filter.Add("IDAlbaran", FilterOperator.GreaterThanOrEqual, Me.AdvIDAlbaranDesde.Value, FilterType.Numeric)
        e.Filter.Add("IDAlbaran", FilterOperator.LessThanOrEqual, Me.AdvIDAlbaranHasta.Value, FilterType.Numeric)

        'filtro de fecha desde - hasta
        e.Filter.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, cbxFechaDesde.Text, FilterType.Date)
        e.Filter.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, cbxFechaHasta.Text, FilterType.Date)
        ' SinEstablecer means no condition on GeneradoFichero, so both generated and pending rows
        ' appear; Yes or No limits the list to one of the two.
        If cbxGenerado.Value <> Business.BusinessEnum.enumBoolean.SinEstablecer Then
            e.Filter.Add("GeneradoFichero", FilterOperator.Equal, cbxGenerado.Value, FilterType.Boolean)
        End If
    End Sub

    Private Sub MntoPrintAVEDI_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        'en el onclick limpiar de los botones incluir las fecha desde hasta
        cbxFechaDesde.TextBox.Text = String.Empty
        ' Date boxes are cleared through their inner TextBox, which QueryExecuting then reads back
        ' as text.
        cbxFechaHasta.TextBox.Text = String.Empty
        ' Resets to No, the same default the load sets, so a cleared filter shows pending rows
        ' again.
        cbxGenerado.Value = Business.BusinessEnum.enumBoolean.No

    End Sub


End Class
