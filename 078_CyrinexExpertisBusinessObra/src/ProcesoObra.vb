' Turns an incoming project update package into one or more document objects, then fills in the
' header values before the save. CrearDocumento picks the path. If the package has no header but
' has control or promotion rows, CrearDocumentoDesdeBonos or CrearDocumentoDesdeFichasPromociones
' splits those rows by IDObra, and each group gets its project header reloaded by primary key. If
' the package has a header, it becomes a single document whose class follows TipoMnto. Both
' splitting paths remove the entities they consume from the incoming package. AsignarValores then
' runs the per-entity assignment tasks in a fixed order, starting with the header.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Dal
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class ProcesoObra

  ''' <summary>
  ''' Returns Nothing on an empty package. It also returns Nothing when the header's TipoMnto
  ''' matches none of the three types handled below.
  ''' </summary>
  <Task()> Public Shared Function CrearDocumento(ByVal data As UpdatePackage, ByVal services As ServiceProvider) As DocumentoCabeceraObra()
    If data.Count = 0 Then
      'Salimos sin hacer nada.
      Return Nothing
    End If

    ' The control entities take precedence over the promotion entities. A header-less package
    ' holding both kinds goes down the control path only.
    If data("ObraCabecera").Count = 0 AndAlso _
       (data("ObraMaterialControl").Count > 0 OrElse data("ObraModControl").Count > 0 OrElse _
        data("ObraCentroControl").Count > 0 OrElse data("ObraGastoControl").Count > 0 OrElse _
        data("ObraVariosControl").Count > 0) Then
      Return ProcessServer.ExecuteTask(Of UpdatePackage, DocumentoCabeceraObra())(AddressOf CrearDocumentoDesdeBonos, data, services)

    ElseIf data("ObraCabecera").Count = 0 AndAlso (data("ObraPromoTipoLocal").Count > 0 OrElse data("ObraPromoLocal").Count > 0) Then
      Return ProcessServer.ExecuteTask(Of UpdatePackage, DocumentoObraPromo())(AddressOf CrearDocumentoDesdeFichasPromociones, data, services)

    ElseIf Nz(data("ObraCabecera")(0).Rows(0)("TipoMnto"), enumTipoObra.Obra) = enumTipoObra.Obra Then
      Dim objDocumento As DocumentoObra = New DocumentoObra(data)
      Return New DocumentoCabeceraObra() {objDocumento}

    ElseIf data("ObraCabecera")(0).Rows(0)("TipoMnto") = enumTipoObra.Alquiler Then
      Return New DocumentoCabeceraObra() {New DocumentoAlquiler(data)}

    ElseIf data("ObraCabecera")(0).Rows(0)("TipoMnto") = enumTipoObra.Promocion Then
      Return New DocumentoCabeceraObra() {New DocumentoObraPromo(data)}
    End If
  End Function

  ''' <summary>
  ''' A package carrying control rows for projects 3 and 8 yields two DocumentoObra objects. Each
  ''' one holds its own project's header plus only that project's rows.
  ''' </summary>
  <Task()> Public Shared Function CrearDocumentoDesdeBonos(ByVal data As UpdatePackage, ByVal services As ServiceProvider) As DocumentoCabeceraObra()
    Dim m_objBonos As New Dictionary(Of Integer, UpdatePackage)
    Dim objObra As New Cyrinex.Expertis.Business.Obra.ObraCabecera
    Dim upData As UpdatePackage
    Dim tbObraDestino As DataTable
    Dim lstEntidadesBonos As New List(Of String)
    ' Only entities whose table has an IDObra column are regrouped. Entities without that column
    ' stay in the incoming package untouched.
    For Each item As UpdatePackageItem In data
      If item.Data.Columns.Contains("IDObra") Then
        lstEntidadesBonos.Add(item.EntityName)
        If item.Data.Rows.Count > 0 Then
          For Each rowObraOrigen As DataRow In item.Data.Rows
            ' The dictionary caches one package per project, so the header is loaded from the
            ' database once per IDObra, not once per row.
            If m_objBonos.ContainsKey(rowObraOrigen("IDObra")) Then
              upData = m_objBonos(rowObraOrigen("IDObra"))
            Else
              upData = New UpdatePackage
              upData.Add(objObra.SelOnPrimaryKey(rowObraOrigen("IDObra")))
              m_objBonos.Add(rowObraOrigen("IDObra"), upData)
            End If

            ' Each package receives, from the deleted tables that have an IDObra column, only the
            ' deleted rows of its own project.
            If Not data.DeletedData Is Nothing Then
              AsignarBorradosObra(data, upData, rowObraOrigen("IDObra"))
            End If

            ' Rows of one entity for the same project accumulate in a single table. The table is
            ' created from the source schema on the first row only.
            If upData(item.EntityName).Count > 0 Then
              tbObraDestino = upData(item.EntityName)(0)
            Else
              tbObraDestino = item.Data.Clone
              upData.Add(tbObraDestino)
            End If
            ' ImportRow copies the row into the project's table, keeping its row state, so added
            ' and modified rows are saved as such.
            tbObraDestino.ImportRow(rowObraOrigen)
          Next
        Else
          ' An entity with no rows may still carry deletions. Projects that appear only among
          ' deleted rows still get a package, so their deletions reach a document.
          If Not data.DeletedData Is Nothing Then
            For Each strBotesName As String In data.DeletedData.Keys
              For Each rowDeleted As DataRow In data.DeletedData(strBotesName).Rows
                If rowDeleted.Table.Columns.Contains("IDObra") Then
                  If m_objBonos.ContainsKey(rowDeleted("IDObra")) Then
                    upData = m_objBonos(rowDeleted("IDObra"))
                  Else
                    upData = New UpdatePackage
                    upData.Add(objObra.SelOnPrimaryKey(rowDeleted("IDObra")))
                    m_objBonos.Add(rowDeleted("IDObra"), upData)
                  End If
                  AsignarBorradosObra(data, upData, rowDeleted("IDObra"))
                End If
              Next
            Next
          End If

        End If
      End If
    Next

    ' Removal happens after the loop so the collection being iterated is not modified. Afterwards
    ' the incoming package keeps only the entities that were not regrouped.
    For Each strEntidad As String In lstEntidadesBonos
      data.Remove(strEntidad)
    Next

    ' The per-project documents are built only after every row and deletion has been distributed.
    Dim lstObras As New List(Of DocumentoObra)
    For Each upData In m_objBonos.Values
      lstObras.Add(New DocumentoObra(upData))
    Next
    Return lstObras.ToArray

  End Function

  ''' <summary>
  ''' Follows the same grouping as CrearDocumentoDesdeBonos and builds DocumentoObraPromo documents.
  ''' An entity with no rows creates no package here, so deletions alone produce no document.
  ''' </summary>
  <Task()> Public Shared Function CrearDocumentoDesdeFichasPromociones(ByVal data As UpdatePackage, ByVal services As ServiceProvider) As DocumentoObraPromo()
    Dim m_objPromo As New Dictionary(Of Integer, UpdatePackage)
    Dim objObra As New Cyrinex.Expertis.Business.Obra.ObraCabecera
    Dim upData As UpdatePackage
    Dim tbObraDestino As DataTable
    Dim lstEntidadesBonos As New List(Of String)
    For Each item As UpdatePackageItem In data
      If item.Data.Columns.Contains("IDObra") Then
        lstEntidadesBonos.Add(item.EntityName)
        If item.Data.Rows.Count > 0 Then
          For Each rowObraOrigen As DataRow In item.Data.Rows
            If m_objPromo.ContainsKey(rowObraOrigen("IDObra")) Then
              upData = m_objPromo(rowObraOrigen("IDObra"))
            Else
              upData = New UpdatePackage
              upData.Add(objObra.SelOnPrimaryKey(rowObraOrigen("IDObra")))
              m_objPromo.Add(rowObraOrigen("IDObra"), upData)
            End If

            ' Each project package receives every deleted table that has an IDObra column as a
            ' whole, not split by project. The assignment repeats once per deleted row, with the
            ' same result each time.
            If Not data.DeletedData Is Nothing Then
              For Each strBotesName As String In data.DeletedData.Keys
                For Each rowDeleted As DataRow In data.DeletedData(strBotesName).Rows
                  If rowDeleted.Table.Columns.Contains("IDObra") Then
                    upData.DeletedData(strBotesName) = data.DeletedData(strBotesName)
                  End If
                Next
              Next
            End If

            If upData(item.EntityName).Count > 0 Then
              tbObraDestino = upData(item.EntityName)(0)
            Else
              tbObraDestino = item.Data.Clone
              upData.Add(tbObraDestino)
            End If
            tbObraDestino.ImportRow(rowObraOrigen)
          Next
        End If
      End If
    Next

    For Each strEntidad As String In lstEntidadesBonos
      data.Remove(strEntidad)
    Next

    Dim lstObras As New List(Of DocumentoObraPromo)
    For Each upData In m_objPromo.Values
      lstObras.Add(New DocumentoObraPromo(upData))
    Next
    Return lstObras.ToArray

  End Function

  ''' <summary>
  ''' The header task runs first. The detail tasks that follow rely on the IDObra and other values
  ''' it sets.
  ''' </summary>
  <Task()> Public Shared Sub AsignarValores(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf AsignarValoresObraCabecera, doc, services)
    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf AsignarValoresObraTrabajo, doc, services)
    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf AsignarValoresObraMaterial, doc, services)
    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf AsignarValoresObraMOD, doc, services)
    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf AsignarValoresObraCentros, doc, services)
    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf AsignarValoresObraGastos, doc, services)
    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf AsignarValoresObraVarios, doc, services)
    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf AsignarValoresObraMaterialControl, doc, services)
    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf AsignarValoresObraMODControl, doc, services)
    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf AsignarValoresObraCentrosControl, doc, services)
    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf AsignarValoresObraGastosControl, doc, services)
    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf AsignarValoresObraVariosControl, doc, services)
    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf AsignarValoresObraMedicion, doc, services)
    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf AsignarValoresObraCertificacion, doc, services)
    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf AsignarValoresObraCertificacionTrabajo, doc, services)
    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf AsignarValoresObraCertificacionMedicion, doc, services)
    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf AsignarValoresObraTrabajoFacturacion, doc, services)
    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf AsignarValoresObraTarea, doc, services)
    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf AsignarValoresObraTrabajoOperario, doc, services)
    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf AsignarValoresObraCaracteristica, doc, services)
    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf AsignarValoresObraOperario, doc, services)
    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf AsignarValoresObraCoste, doc, services)
    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf AsignarValoresObraProveedor, doc, services)

  End Sub

  ''' <summary>
  ''' Unchanged and deleted header rows are skipped entirely, so none of these defaults are
  ''' recalculated for them.
  ''' </summary>
  <Task()> Public Shared Sub AsignarValoresObraCabecera(ByVal doc As DocumentoCabeceraObra, ByVal services As ServiceProvider)
    If doc.HeaderRow.RowState = DataRowState.Added Or doc.HeaderRow.RowState = DataRowState.Modified Then
      ProcessServer.ExecuteTask(Of DocumentoCabeceraObra)(AddressOf AsignarIDObra, doc, services)

      'Generamos el NOrden si se trata de un documento nuevo.
      ProcessServer.ExecuteTask(Of DocumentoCabeceraObra)(AddressOf GenerarNObra, doc, services)

      'Asignamos los valores de Clase, Divisa y Nivel a las filas de caber con valor nulo.
      ProcessServer.ExecuteTask(Of DocumentoCabeceraObra)(AddressOf AsignarClaseObra, doc, services)
      ProcessServer.ExecuteTask(Of DocumentoCabeceraObra)(AddressOf AsignarMoneda, doc, services)
      ProcessServer.ExecuteTask(Of DocumentoCabeceraObra)(AddressOf TratarNivelObra, doc, services)

      ProcessServer.ExecuteTask(Of DocumentoCabeceraObra)(AddressOf AsignarCambiosCabecera, doc, services)

      ' Rounding runs last, after currency and the other header changes are applied, so it works
      ' on the final amounts.
      ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, New DataRowPropertyAccessor(doc.HeaderRow), services)

    End If
  End Sub

  ''' <summary>
  ''' Only new rows with an empty IDObra get a number from AdminData.GetAutoNumeric. A preset ID, or
  ''' the ID of a modified row, is kept.
  ''' </summary>
  <Task()> Public Shared Sub AsignarIDObra(ByVal doc As DocumentoCabeceraObra, ByVal services As ServiceProvider)
    'Necesitamos el ID de la Obra para el resto de los cálculos, puesto que en los grid
    'de Precios, Medición, etc, se hace referencia a IDObraPpal. Y, si el parte es nuevo,
    'hay que asignarle un número. De este modo, podemos relacionar este parte con el resto
    'de datos asociados a él, que si son nuevos, tendrán tb un nº al que hacer referencia.
    If doc.HeaderRow.RowState = DataRowState.Added Then
      'Obtenemos el próximo ID y se lo asignamos.
      If Length(doc.HeaderRow("IDObra")) = 0 Then
        doc.HeaderRow("IDObra") = AdminData.GetAutoNumeric
      End If
    End If
  End Sub

  ''' <summary>
  ''' Filters every deleted table that has an IDObra column down to the rows of one project. For
  ''' deleted rows with IDObra 5, 5 and 7 and IDObra 5, the copy holds two rows.
  ''' </summary>
  Private Shared Sub AsignarBorradosObra(ByVal data As UpdatePackage, ByVal upData As UpdatePackage, ByVal IDObra As Object)
    For Each strBotesName As String In data.DeletedData.Keys
      Dim dtBorrados As DataTable = data.DeletedData(strBotesName)
      If dtBorrados.Columns.Contains("IDObra") Then
        Dim dtObra As DataTable = dtBorrados.Clone
        For Each rowDeleted As DataRow In dtBorrados.Rows
          ' The comparison is on object values, so the IDObra types in the row and in the argument
          ' must compare as equal.
          If rowDeleted("IDObra") = IDObra Then dtObra.ImportRow(rowDeleted)
        Next
        ' A table with no matching rows is not assigned. Any entry already stored under that name
        ' in the project package stays as it was.
        If dtObra.Rows.Count > 0 Then upData.DeletedData(strBotesName) = dtObra
      End If
    Next
  End Sub

End Class
