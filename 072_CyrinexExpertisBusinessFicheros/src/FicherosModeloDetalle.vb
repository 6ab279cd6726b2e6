' Holds the business rules for the detail lines of a file model, stored in tbFicherosModeloDetalle
' and keyed by model, page and number. New rows get default output settings, and validation checks
' required fields by line type and output type, then checks for a duplicate key. After an insert,
' or a change of number or length, ComprobarSecuencias calls ReordenarSecuencias to rewrite the
' page's lines from the affected number onward in steps of 10, recomputing positions. The
' rewritten lines are merged into a DataTable service, which EsPrimero reads so that later rows of
' the same batch that stood on those lines skip their update tasks. Option Compare Text makes the
' string comparisons below case-insensitive.
Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE

#End Region

Partial Public Class FicherosModeloDetalle
	Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region "Declaraciones"

       ''' <summary>
       ''' The same table name is written directly into the DELETE statement built in
       ''' ReordenarSecuencias.
       ''' </summary>
       Private Const cnEntidad As String = "tbFicherosModeloDetalle"
       Private Const StrOrder As String = "Pagina, Numero, Posicion"

#End Region

#Region "Constructor"

       Public Sub New()

           ' Binds this helper to the detail table, so SelOnPrimaryKey and Filter query that
           ' table.
           MyBase.New(cnEntidad)

       End Sub

#End Region

#Region " Rutinas de AddNew "

       Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)

           MyBase.RegisterAddnewTasks(addnewProcess)
           ' Runs after the base add-new tasks, so these defaults are set on the new row after
           ' whatever the base class prepares.
           addnewProcess.AddTask(Of DataRow)(AddressOf AsignDefaultValues)

       End Sub

       <Task()> Public Shared Sub AsignDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)

           data("Impresion") = False
           data("GenerarFichero") = False
           ' Because of this default, new lines fall under the text-file branch of
           ' ValidarDatosObligatorios unless TipoSalida is changed.
           data("TipoSalida") = enumTipoSalidaFicheroDeclaracion.Ficherotexto

       End Sub

#End Region

#Region " Rutinas de Delete "

       Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Process)

           MyBase.RegisterDeleteTasks(deleteProcess)
           deleteProcess.AddTask(Of DataRow)(AddressOf Comunes.DeleteEntityRow)
           deleteProcess.AddTask(Of DataRow)(AddressOf Comunes.MarcarComoEliminado)
           ' Runs after the row has been deleted and marked, so any reordering would see the page
           ' without the removed line.
           deleteProcess.AddTask(Of DataRow)(AddressOf ReordenarSecuenciasDelete)

       End Sub

       <Task()> Public Shared Sub ReordenarSecuenciasDelete(ByVal data As DataRow, ByVal services As ServiceProvider)

       End Sub

#End Region

#Region " Rutinas de Validate "

       Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)

           MyBase.RegisterValidateTasks(validateProcess)
           validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
           ' Required fields are checked before the key lookup, so the lookup runs only on rows
           ' that passed the earlier checks.
           validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimariaDuplicada)

       End Sub

       <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

           ' Validaciones de campos Obligatorios
           If Length(data("IDTipoFichero")) = 0 Then
               ApplicationService.GenerateError("El Tipo de Fichero es un dato Obligatorio.")
           End If

           If Length(data("Pagina")) = 0 Then
               ApplicationService.GenerateError("La Página es un dato obligatorio.")
           End If

           If Length(data("Numero")) = 0 Then
               ApplicationService.GenerateError("El campo Número es un dato obligatorio.")
           End If

           If Length(data("Tipo")) = 0 Then
               ApplicationService.GenerateError("El Campo Tipo es un dato obligatorio.")
           End If

           ' Export and import lines take their value from a list, so they also need Expresion.
           Select Case CInt(data("Tipo"))
               Case enumtbTipoDeclaracion.tbDeclaracionExport, enumtbTipoDeclaracion.tbDeclaracionImport
                   If Length(data("Expresion")) = 0 Then
                       ApplicationService.GenerateError("Debe seleccionar un elemento de la lista de valores para el tipo de datos seleccionado.")
                   End If
           End Select

           ' The extra rules depend on the output type: printed output checks loop and
           ' XML-attribute lines, and text output checks definition, loop and totals lines.
           If data("TipoSalida") = enumTipoSalidaFicheroDeclaracion.Impresion Then
               If data("Tipo") = enumtbTipoDeclaracion.tbSubBucle OrElse data("Tipo") = enumtbTipoDeclaracion.tbSubBucleVista Then
                   ' A sub-loop needs both its own ID and the IDSub that ties it to an outer loop.
                   If Length(data("ID")) = 0 OrElse Length(data("IDSub")) = 0 Then
                       ApplicationService.GenerateError("En el tipo Subbucle/SubBucleVista es obligatorio especificar un ID y un IDSub.")
                   End If
               ElseIf data("Tipo") = enumtbTipoDeclaracion.tbDefinicionAtributoXML Then
                   If Length(data("CampoAtributoXML")) = 0 Then
                       ApplicationService.GenerateError("El Campo de Atributo XML es obligatorio para tipo Definición Atributo XML.")
                   End If
                   If Length(data("ValorAtributoXML")) = 0 Then
                       ApplicationService.GenerateError("El Valor de Atributo XML es obligatorio para tipo Definición Atributo XML.")
                   End If
               End If
           ElseIf data("TipoSalida") = enumTipoSalidaFicheroDeclaracion.Ficherotexto Then
               If data("Tipo") = enumtbTipoDeclaracion.tbBucle _
               OrElse data("Tipo") = enumtbTipoDeclaracion.tbBucleVista _
               OrElse data("Tipo") = enumtbTipoDeclaracion.tbFichDefinición _
               OrElse data("Tipo") = enumtbTipoDeclaracion.tbTotales _
               OrElse data("Tipo") = enumtbTipoDeclaracion.tbTotalesVista Then
                   If Length(data("ID")) = 0 Then
                       ApplicationService.GenerateError("Es obligatorio especificar un ID en los tipos: Definición, Bucle, BucleVista, Totales, TotalesVista.")
                   End If
               End If
           End If

       End Sub

       '''<summary>Comprueba que no existan claves duplicadas
       '''</summary>
       <Task()> Public Shared Sub ValidarClavePrimariaDuplicada(ByVal data As DataRow, ByVal services As ServiceProvider)

           ' The lookup runs only for a new row or for a row whose model, page or number changed.
           ' Because of Option Compare Text, a change that only alters letter case in the model ID
           ' does not count as a change.
           If data.RowState = DataRowState.Added OrElse (data.RowState = DataRowState.Modified AndAlso (data("IDTipoFichero") <> data("IDTipoFichero", DataRowVersion.Original) OrElse data("Pagina") <> data("Pagina", DataRowVersion.Original) OrElse data("Numero") <> data("Numero", DataRowVersion.Original))) Then
               ' Any row found with the new key counts as a duplicate, because an unchanged key
               ' was excluded by the condition above.
               Dim dt As DataTable = New FicherosModeloDetalle().SelOnPrimaryKey(data("IDTipoFichero"), data("Pagina"), data("Numero"))
               If dt.Rows.Count > 0 Then ApplicationService.GenerateError("Clave primaria duplicada.")
           End If

       End Sub

#End Region

#Region " Rutinas de Update "

       Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)

           MyBase.RegisterUpdateTasks(updateProcess)
           ' EsPrimero guards each of the three tasks separately. The row is saved first and then
           ' marked, and only then are the sequences checked, so the renumbering reads the row
           ' already stored.
           updateProcess.AddIfThenTask(Of DataRow)(AddressOf EsPrimero, AddressOf Comunes.UpdateEntityRow)
           updateProcess.AddIfThenTask(Of DataRow)(AddressOf EsPrimero, AddressOf Comunes.MarcarComoActualizado)
           updateProcess.AddIfThenTask(Of DataRow)(AddressOf EsPrimero, AddressOf ComprobarSecuencias)

       End Sub


       ''' <summary>
       ''' Returns False for a row whose stored line an earlier row's renumbering has already
       ''' rewritten (same model and page, number at or above the renumbered start), and marks
       ''' the update context as done so the row is not treated as pending.
       ''' </summary>
       <Task()> Public Shared Function EsPrimero(ByVal data As DataRow, ByVal services As ServiceProvider) As Boolean
           Dim bSkip As Boolean = False
           Dim dtRenumeradas As DataTable = Nothing
           ' Added rows have no original version to compare, so they are never skipped. The table
           ' found here is the same DataTable service that ComprobarSecuencias merges renumbered
           ' lines into.
           If data.RowState <> DataRowState.Added AndAlso services.TryGetValue(dtRenumeradas) Then
               For Each dr As DataRow In dtRenumeradas.Rows
                   ' The loop does not stop at the first match. Any renumbered line on the same
                   ' model and page, with a number at or below this row's original number, marks
                   ' the row as skipped.
                   If dr("IDTipoFichero") = data("IDTipoFichero", DataRowVersion.Original) AndAlso dr("Pagina") = data("Pagina", DataRowVersion.Original) AndAlso dr("Numero") <= data("Numero", DataRowVersion.Original) Then bSkip = True
               Next
           End If
           If bSkip Then
               'Es un update batch, ya se han ejecutado las tareas
               services.GetService(Of Cyrinex.Expertis.Engine.BE.UpdateProcessContext)().Updated = True
           End If
           Return Not bSkip
       End Function

       <Task()> Public Shared Sub ComprobarSecuencias(ByVal data As DataRow, ByVal services As ServiceProvider)

           ' Only inserts and changes to Numero or Longitud shift the lines that follow. Other
           ' edits leave positions as they are.
           If data.RowState = DataRowState.Added OrElse data.RowState = DataRowState.Modified Then
               If data.RowState = DataRowState.Added Then
                   ' A previous number of -1 tells ReordenarSecuencias that this is an insert, so
                   ' it starts renumbering at the new row's number.
                   Dim dt As DataTable = ProcessServer.ExecuteTask(Of DataReordenarSec, DataTable)(AddressOf ReordenarSecuencias, New DataReordenarSec(data("IDTipoFichero"), data("Pagina"), data("Longitud"), data("Numero"), -1, False), services)
                   BusinessHelper.UpdateTable(dt)
                   ' The renumbered lines are kept so that EsPrimero skips the later rows of the
                   ' batch that stood on them, because those lines have already been rewritten
                   ' and saved; the batch's other rows are still saved.
                   services.GetService(Of DataTable)().Merge(dt)
               ElseIf data.RowState = DataRowState.Modified AndAlso (data("Numero") <> data("Numero", DataRowVersion.Original) OrElse data("Longitud") <> data("Longitud", DataRowVersion.Original)) Then
                   ' Nz turns a missing original number into -1, so such a row is renumbered as if
                   ' it were an insert.
                   Dim dt As DataTable = ProcessServer.ExecuteTask(Of DataReordenarSec, DataTable)(AddressOf ReordenarSecuencias, New DataReordenarSec(data("IDTipoFichero"), data("Pagina"), data("Longitud"), data("Numero"), Nz(data("Numero", DataRowVersion.Original), -1), False), services)
                   BusinessHelper.UpdateTable(dt)
                   services.GetService(Of DataTable)().Merge(dt)
               End If
           End If

       End Sub

#End Region

#Region " Métodos "

       ''' <summary>
       ''' Example of a move: a line moved from 20 to 50 on a page has a previous number of 20, and
       ''' 50 &gt;= 20, so renumbering starts at 20. A line moved from 40 to 10 starts at 10. Every
       ''' line from the start on is then numbered 20, 30, 40 and so on, in the order the filter
       ''' returns them.
       ''' </summary>
       <Task()> Public Shared Function ReordenarSecuencias(ByVal data As DataReordenarSec, ByVal services As ServiceProvider) As DataTable

           'La reordenación se hace secuenciando de 10 en 10. A partir del numero de movimiento insertado, se recorren 
           'los regs. siguientes y se les suma 10
           ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)

           Dim dtCampos As DataTable
           Dim f As New Filter
           'Actualizamos el nuevo numero de orden.
           f.Add("IDTipoFichero", FilterOperator.Equal, data.IDModelo)
           f.Add("Pagina", FilterOperator.Equal, data.Pagina)
           ' The start is the lower of the old and new numbers when the line moved up, otherwise
           ' the new number, so every line whose number or position can change is read.
           f.Add("Numero", FilterOperator.GreaterThanOrEqual, IIf(data.NumeroAnterior <> -1 AndAlso data.Numero >= data.NumeroAnterior, data.NumeroAnterior, data.Numero))
           ' The rows are read ordered by Numero before being deleted, so the order of the
           ' rewritten lines follows that ordering.
           dtCampos = New FicherosModeloDetalle().Filter(f, "Numero", Nothing)
           If Not dtCampos Is Nothing AndAlso dtCampos.Rows.Count > 0 Then
               ' Clone copies only the structure, so the rows added below are new rows that
               ' UpdateTable can insert after the DELETE removes the originals.
               Dim dtResul As DataTable = dtCampos.Clone
               Dim Sql As String

               Sql = "DELETE FROM tbFicherosModeloDetalle "
               ' The WHERE clause repeats the start number from the filter above, so it removes
               ' exactly the rows that were read.
               Sql = Sql & "WHERE (IDTipoFichero = '" & Replace(data.IDModelo, "'", "''") & "' AND Pagina = '" & Replace(data.Pagina, "'", "''") & "' AND Numero >= " & IIf(data.NumeroAnterior <> -1 AndAlso data.Numero >= data.NumeroAnterior, data.NumeroAnterior, data.Numero) & ")"
               AdminData.Execute(Sql, DAL.ExecuteCommand.ExecuteNonQuery, False)
               If data.NumeroAnterior <> -1 AndAlso data.Numero >= data.NumeroAnterior Then data.Numero = data.NumeroAnterior

               For n As Integer = 0 To dtCampos.Rows.Count - 1
                   dtResul.Rows.Add(dtCampos.Rows(n).ItemArray())
                   dtResul.Rows(n)("Numero") = data.Numero

                   If n > 0 Then
                       ' Each later line starts where the previous one ends. For example, a
                       ' previous line at Posicion 10 with Longitud 5 puts this line at 15.
                       dtResul.Rows(n)("Posicion") = dtResul.Rows(n - 1)("Posicion") + dtResul.Rows(n - 1)("Longitud")
                   Else

                       f.Clear()
                       f.Add("IDTipoFichero", FilterOperator.Equal, data.IDModelo)
                       f.Add("Pagina", FilterOperator.Equal, data.Pagina)
                       ' The first rewritten line continues from the nearest earlier line on the
                       ' page, which is outside the renumbered range. If there is none, the line
                       ' keeps the Posicion it had.
                       f.Add("Numero", FilterOperator.LessThan, data.Numero)

                       Dim dt As DataTable = New FicherosModeloDetalle().Filter(f, "Numero DESC", Nothing)
                       If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                           dtResul.Rows(n)("Posicion") = dt.Rows(0)("Posicion") + dt.Rows(0)("Longitud")
                       End If
                   End If
                   data.Numero = data.Numero + 10
               Next

               ' The transaction begun above is left open here while the caller saves the returned
               ' rows.
               Return dtResul
           Else
               'Si no hay registros termina la transacción
               ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)
           End If

       End Function

       ''' <summary>
       ''' Returns the text-qualifier, row-delimiter and column-delimiter IDs of the model. When the
       ''' model is not found, the structure comes back with none of them set.
       ''' </summary>
       <Task()> Public Shared Function GetInfoDelimFich(ByVal IDFichero As String, ByVal services As ServiceProvider) As EstDatosDelim

           Dim dt As DataTable
           Dim oEstDatos As EstDatosDelim
           oEstDatos = New EstDatosDelim

           dt = New FicherosModelo().SelOnPrimaryKey(IDFichero)
           If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
               oEstDatos.IDCalTexto = dt.Rows(0)("IDCalTexto")
               oEstDatos.IDDelFila = dt.Rows(0)("IDDelFila")
               oEstDatos.IDDelCol = dt.Rows(0)("IDDelCol")
           End If

           Return oEstDatos

       End Function

       ''' <summary>
       ''' Builds the name as the file type followed by the parts that are present, each after a
       ''' hyphen, in this order: month description, quarter text, start date, end date, year. Dates
       ''' use the yyyyMMdd format.
       ''' </summary>
       <Task()> Public Shared Function ComponerNombreFichero(ByVal EstDatos As EstFinalDataFile, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As String

           Dim sNomFich As String = EstDatos.IDTipoFichero

           ' A month of 0 is treated as no month, so no month description is added.
           If Length(EstDatos.Mes) > 0 AndAlso EstDatos.Mes <> 0 Then sNomFich = sNomFich & "-" & EstDatos.DescMes
           If Length(EstDatos.TextoTrimestre) > 0 Then sNomFich = sNomFich & "-" & EstDatos.TextoTrimestre
           ' Date.MinValue is treated as an unset date and is left out of the name.
           If Length(EstDatos.FechaDesde) > 0 AndAlso EstDatos.FechaDesde <> Date.MinValue Then
               sNomFich = sNomFich & "-" & Format(EstDatos.FechaDesde, "yyyyMMdd")
           End If
           If Length(EstDatos.FechaHasta) > 0 AndAlso EstDatos.FechaHasta <> Date.MinValue Then
               sNomFich = sNomFich & "-" & Format(EstDatos.FechaHasta, "yyyyMMdd")
           End If
           If EstDatos.Año <> 0 Then sNomFich = sNomFich & "-" & EstDatos.Año

           Return sNomFich

       End Function

#End Region

End Class
