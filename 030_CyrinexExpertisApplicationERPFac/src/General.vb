' Purchase-invoice generation from a table of marked delivery-note rows. Facturar filters the
' marked rows and asks the user to confirm. It then collects either delivery-note IDs (normal
' invoicing) or per-line quantities (self-billing) through the two collector functions, which
' first run the stock-posting check. The resulting data goes to the invoicing process, whose
' proposal is shown in a provisional form, and only an OK there runs the update process and logs
' the created invoices. Option Compare Text makes string comparisons in this module
' case-insensitive.
Option Compare Text

Imports System.Windows.Forms

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DatosGenericos
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI.FilterEditor

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero

Imports Cyrinex.Expertis.Business.BusinessEnum

Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Module General

  Public Const cnEntidad As String = "FacturaCompraCabecera"

#Region " Funcionalidad "
  Public Enum IconIndex
    ExistenEntregas = 0
  End Enum
#End Region

  ''' <summary>
  ''' Runs the default-counter lookup through ExpertisApp.ExecuteTask with the FacturaCompra counter
  ''' entity and returns the resulting counter ID string.
  ''' </summary>
  Public Function LoadContadorPorDefecto() As String
    Return CType(ExpertisApp.ExecuteTask(Of CentroGestion.ContadorEntidad, String)(AddressOf CentroGestion.GetContadorPredeterminadoCGestionUsuario, CentroGestion.ContadorEntidad.FacturaCompra), String)
  End Function

#Region " Ir a... "
  Public Sub AbrirMntoAlbaran(ByVal intIDAlbaran As Integer)
    ' IDs of zero or below are ignored without any message.
    If intIDAlbaran > 0 Then ExpertisApp.OpenForm("MALBC", New NumberFilterItem("IDAlbaran", intIDAlbaran), Nothing, Nothing)
  End Sub
  Public Sub AbrirMntoProveedor(ByVal StrIDProveedor As String)
    If Length(StrIDProveedor) > 0 Then ExpertisApp.OpenForm("MPROV", New StringFilterItem("IDProveedor", StrIDProveedor), Nothing, Nothing)
  End Sub
#End Region

  ''' <summary>
  ''' Returns True straight away when GestionInventarioPermanente is off. Otherwise it returns
  ''' False, after showing a message, as soon as the view holds any unposted row among the given IDs
  ''' whose stock state blocks invoicing. ID must be non-empty; both callers check this.
  ''' </summary>
  Private Function ValidarLineasAlbaranContabilizadas(ByVal ID() As Integer, Optional ByVal Cabeceras As Boolean = False) As Boolean
    ValidarLineasAlbaranContabilizadas = True
    Dim oParam As New Parametro
    If Not oParam.GestionInventarioPermanente Then Exit Function
    ' The Integer IDs are copied into an Object array because that is the form InListFilterItem is
    ' given here.
    Dim arr(ID.Length - 1) As Object
    ID.CopyTo(arr, 0)
    Dim oFiltro As New Filter, ofEstadoStock As Filter, ofFin As Filter
    Dim dtLin As DataTable
    ' Cabeceras selects what the IDs are: True matches whole delivery notes by IDAlbaran, False
    ' matches single lines by IDLineaAlbaran.
    If Cabeceras Then
      oFiltro.Add(New InListFilterItem("IDAlbaran", arr, FilterType.Numeric))
    Else
      oFiltro.Add(New InListFilterItem("IDLineaAlbaran", arr, FilterType.Numeric))
    End If

    oFiltro.Add(New NumberFilterItem("Contabilizado", FilterOperator.NotEqual, 1))

    ' Las líneas del albarán no deben estar contabilizadas si stock = actualizado
    ofFin = New Filter(FilterUnionOperator.Or)
    ofEstadoStock = New Filter
    ofFin.Add(New NumberFilterItem("EstadoStock", EnumEstadoStock.EstadoStock_Actualizado))
    ofEstadoStock.Add(New NumberFilterItem("EstadoStock", EnumEstadoStock.EstadoStock_NoActualizar))
    ofEstadoStock.Add(New BooleanFilterItem("Especial", True))
    ofFin.Add(ofEstadoStock)
    oFiltro.Add(ofFin)

    dtLin = New BE.DataEngine().Filter("vNegEnlaceContableMovimientosACFacturacion", oFiltro, Nothing, Nothing, False, False)
    If dtLin.Rows.Count > 0 Then
      ValidarLineasAlbaranContabilizadas = False
      ExpertisApp.GenerateMessage("Existen Líneas con Stock actualizado no Contabilizadas. Se cancelará el proceso.")
    End If
  End Function


  ' -----------------------------------------------------------------------------
  ' Facturación
  ' -----------------------------------------------------------------------------
  Public Sub Facturar(ByVal dtMarcados As DataTable, ByVal strIDContador As String, ByVal oCursor As Cursor, _
                      Optional ByVal blnAutoFacturacion As Boolean = False, Optional ByVal DteFechaFactura As Date = #12:00:00 AM#)

    Dim Marcado() As DataRow = Nothing
    Dim fil As New Filter

    ' In self-billing only rows with a non-zero CantidadMarca1 count as marked, so rows marked
    ' with no quantity give "No se han seleccionado líneas".
    If blnAutoFacturacion Then fil.Add(New NumberFilterItem("CantidadMarca1", FilterOperator.NotEqual, 0))

    Marcado = dtMarcados.Select(fil.Compose(New AdoFilterComposer))

    If Not IsNothing(Marcado) AndAlso Marcado.Length > 0 Then

      Cursor.Current = Cursors.WaitCursor

      ' The wait cursor is set before this prompt, so a No answer leaves it active.
      If ExpertisApp.GenerateMessage("Se va a proceder a la Facturación de las líneas seleccionadas. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then

        Dim oDataEngine As New DataEngine
        Dim oRes As ResultFacturacion
        Dim aIDSAlbaranes() As Integer
        Dim Data As DataPrcFacturacionCompra
        Dim DataAuto As DataPrcAutofacturacionCompra
        Dim dtAlbs() As DataAutoFact

        If Not blnAutoFacturacion Then
          ' Facturar
          aIDSAlbaranes = AlbaranesFacturar(dtMarcados)
          ' An empty or Nothing result means there were no rows, or the posting check failed and
          ' has already shown its own message, so the method leaves without a further message.
          If aIDSAlbaranes Is Nothing OrElse aIDSAlbaranes.Length = 0 Then Exit Sub
          ' When the caller omits DteFechaFactura, the default Date value (midnight of the zero
          ' date) is passed on unchanged.
          Data = New DataPrcFacturacionCompra(aIDSAlbaranes, strIDContador, DteFechaFactura, "")
          oRes = oDataEngine.RunProcess(GetType(PrcFacturacionCompra), Data)
        Else
          'AutoFacturar
          dtAlbs = AlbaranesAutoFacturar(dtMarcados)
          If dtAlbs Is Nothing OrElse dtAlbs.Length = 0 Then Exit Sub
          DataAuto = New DataPrcAutofacturacionCompra(dtAlbs, strIDContador, DteFechaFactura, "")
          oRes = oDataEngine.RunProcess(GetType(PrcAutofacturacionCompra), DataAuto)
        End If

        Cursor.Current = Cursors.Default

        ' A result with no proposal rows counts as failure; its log is still handed to TratarLog
        ' when a result exists.
        If Not IsNothing(oRes) AndAlso Not oRes.PropuestaFacturas Is Nothing AndAlso oRes.PropuestaFacturas.Rows.Count > 0 Then

          Dim frmFactProv As New frmFacturacionProvisional
          ' Nothing is committed until the user accepts the provisional proposal. The whole
          ' first-pass result, not just the accepted table, is passed to
          ' PrcActualizarFacturaCompra.
          Dim result As DialogResult = frmFactProv.AbrirFormulario(oRes.PropuestaFacturas)

          If result = DialogResult.OK Then
            Cursor.Current = Cursors.WaitCursor

            Dim oDataFacturas As New DataPrcActualizarFactura(oRes, EnumTipoFactura.Facturación)

            Dim oResultActualizarFacturas As ResultFacturacion = oDataEngine.RunProcess(GetType(PrcActualizarFacturaCompra), oDataFacturas)

            TratarLog(oResultActualizarFacturas.Log, EnumTipoDocumentoCreado.Factura, True, True, Nothing)

            Cursor.Current = Cursors.Default

          Else
            ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
          End If

        Else
          ExpertisApp.GenerateMessage("No se ha podido generar la Factura.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
          If Not IsNothing(oRes) Then TratarLog(oRes.Log, EnumTipoDocumentoCreado.Factura, True, False, Nothing)
        End If

      Else
        ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
      End If

    Else
      ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End If
  End Sub

  ''' <summary>
  ''' Returns Nothing for a Nothing or empty table, and an empty array when the posting check fails.
  ''' </summary>
  Private Function AlbaranesFacturar(ByVal dtMarcados As DataTable) As Integer()
    If Not (dtMarcados Is Nothing OrElse dtMarcados.Rows.Count <= 0) Then
      Dim aIDAlbs() As Integer = {}
      ' Select with no arguments returns every row, so one ID is added per row. A delivery note
      ' with several marked lines therefore appears several times.
      For Each dr As DataRow In dtMarcados.Select
        ' The array starts empty with UBound -1, so each ReDim grows it by exactly one slot; the
        ' first pass makes it one element long.
        ReDim Preserve aIDAlbs(UBound(aIDAlbs) + 1)
        aIDAlbs(UBound(aIDAlbs)) = dr("IDAlbaran")
      Next
      If aIDAlbs.Length > 0 AndAlso Not ValidarLineasAlbaranContabilizadas(aIDAlbs, True) Then aIDAlbs = New Integer() {}
      Return aIDAlbs
    End If
  End Function

  ''' <summary>
  ''' Builds one self-billing entry per row with a non-zero CantidadMarca1. The entry carries the
  ''' line ID, CantidadMarca1 as QFacturar and CantidadMarca2 as QIntAFacturar. A parallel list of
  ''' line IDs is kept for the posting check.
  ''' </summary>
  Private Function AlbaranesAutoFacturar(ByVal dtMarcados As DataTable) As DataAutoFact()
    If Not (dtMarcados Is Nothing OrElse dtMarcados.Rows.Count <= 0) Then
      Dim dtLineaAutoFact() As DataAutoFact = {}
      Dim aIDLinAlbs() As Integer = {}
      Dim UDTLineaAutoFact As DataAutoFact
      Dim fil As New Filter

      fil.Add(New NumberFilterItem("CantidadMarca1", FilterOperator.NotEqual, 0))

      For Each dr As DataRow In dtMarcados.Select(fil.Compose(New AdoFilterComposer))
        UDTLineaAutoFact = New DataAutoFact
        ReDim Preserve dtLineaAutoFact(UBound(dtLineaAutoFact) + 1)

        UDTLineaAutoFact.IDLineaAlbaran = dr("IDLineaAlbaran")
        UDTLineaAutoFact.QFacturar = dr("CantidadMarca1")
        UDTLineaAutoFact.QIntAFacturar = dr("CantidadMarca2")

        dtLineaAutoFact(UBound(dtLineaAutoFact)) = UDTLineaAutoFact
        ' Growing to the current Length adds one slot; for example, length 2 becomes length 3 and
        ' index 2 is written.
        ReDim Preserve aIDLinAlbs(aIDLinAlbs.Length)
        aIDLinAlbs(aIDLinAlbs.Length - 1) = dr("IDLineaAlbaran")
      Next

      ' When every row is filtered out the check is skipped and an empty array is returned, which
      ' makes Facturar exit silently.
      If aIDLinAlbs.Length > 0 AndAlso Not ValidarLineasAlbaranContabilizadas(aIDLinAlbs) Then dtLineaAutoFact = New DataAutoFact() {}
      Return dtLineaAutoFact
    End If
  End Function

End Module
