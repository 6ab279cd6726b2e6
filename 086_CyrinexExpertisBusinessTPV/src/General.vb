' Shared task functions for a point-of-sale layer over sales delivery notes, invoices, cash boxes
' and payment methods. Each task takes one data argument plus a ServiceProvider and works only
' through business entities, views and AdminData, so tasks share no in-memory state. Several tasks
' read rows, reload each record by primary key, change flags and save record by record. The result
' classes (DataInfoCajaB, StDataReturnNewTPV, DataTotalesControlCaja) carry values back to the
' caller. Option Compare Text makes string comparisons case-insensitive, including the boEntidad
' tests below.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE

Public Class General

#Region "ImporteAlbaranesContado"

  ''' <summary>
  ''' Sums Importe over the rows of DtDatos flagged both Ticket and PredContado, but only for
  ''' delivery notes that have more than one line. Each qualifying row triggers its own line query.
  ''' For example, note A with 3 lines and Importe 10 plus note B with 1 line and Importe 5 give 10.
  ''' A note that appears in two rows is counted twice.
  ''' </summary>
  <Task()> Public Shared Function ImporteAlbaranesContado(ByVal DtDatos As DataTable, ByVal services As ServiceProvider) As Double
    Dim Importe As Double = 0

    'Recuperar lineas de los albaranes a contado
    'Obtener las lineas de albaran para ver si este esta compuesto por mas de una linea
    Dim fil As New Filter()
    fil.Add("Ticket", FilterOperator.Equal, True)
    fil.Add("PredContado", FilterOperator.Equal, True)

    Dim L As DataRow
    Dim DtLinAlbCab As DataTable

    ' The Filter is composed into an ADO expression so DataTable.Select can apply it in memory.
    For Each L In DtDatos.Select(fil.Compose(New AdoFilterComposer))
      DtLinAlbCab = New AlbaranVentaLinea().Filter(New FilterItem("IDAlbaran", FilterOperator.Equal, L("IDAlbaran")), Nothing, Nothing)
      ' Notes whose line query returns Nothing or a single line add nothing.
      If Not DtLinAlbCab Is Nothing AndAlso DtLinAlbCab.Rows.Count > 1 Then
        Importe += L("Importe")
      End If
    Next

    Return Importe
  End Function

#End Region

#Region "Albaraes por Caja B"

  ''' <summary>
  ''' DataInfoCajaB carries the input (Filtro for the view, ImpReservado as the target) and the
  ''' output (ImpAcumulado and DtLineasAlbaran) of ImporteAsignadoCajaB.
  ''' </summary>
  <Serializable()> _
  Public Class DataInfoCajaB
    Public Filtro As Filter
    Public ImpReservado As Double
    Public ImpAcumulado As Double
    Public DtLineasAlbaran As DataTable
  End Class

  ''' <summary>
  ''' Greedily picks rows from vGestCajaB whose ImportePVP totals at most ImpReservado, taking at
  ''' most one row per IDAlbaran. With a target of 100 and rows (1,60),(1,30),(2,50),(3,40): it
  ''' takes (1,60) for a sum of 60, skips (1,30) as the same note, skips (2,50) because the sum
  ''' would be 110, then takes (3,40) to reach exactly 100 and stops. Within a note, the largest row
  ''' that still fits is taken.
  ''' </summary>
  <Task()> Public Shared Function ImporteAsignadoCajaB(ByVal data As DataInfoCajaB, ByVal services As ServiceProvider) As DataInfoCajaB
    Dim filtro As New Filter
    Dim ImpAlbaranes As Double
    Dim ImpAcumAct As Double
    Dim IDAlbaran As Integer
    Dim Dt As DataTable

    ' A positive reservation pre-filters rows above it. With zero or less there is no pre-filter,
    ' but the loop test still allows only rows whose ImportePVP keeps the sum within the target.
    If data.ImpReservado > 0 Then filtro.Add(New NumberFilterItem("ImportePVP", FilterOperator.LessThanOrEqual, data.ImpReservado))

    'Obtenemos los albaranes pendientes de Cliente Varios
    Dim DtAlbGestCajaB As DataTable = New DataEngine().Filter("vGestCajaB", data.Filtro, Nothing, Nothing, False, False)
    ' Clone copies only the schema, so accepted rows can be added through ItemArray without
    ' touching the source table.
    Dim DtLineasAlb As DataTable = DtAlbGestCajaB.Clone

    ' Sorting by IDAlbaran keeps each note's rows together, which the same-note check depends on.
    ' Sorting ImportePVP descending tries each note's largest row first.
    For Each DrAlbaran As DataRow In DtAlbGestCajaB.Select(filtro.Compose(New AdoFilterComposer), "IDAlbaran, ImportePVP DESC")
      If ImpAcumAct + DrAlbaran("ImportePVP") <= data.ImpReservado AndAlso _
         IDAlbaran <> DrAlbaran("IDAlbaran") Then
        ImpAcumAct += DrAlbaran("ImportePVP")
        If ImpAcumAct <= data.ImpReservado Then
          ImpAlbaranes = ImpAcumAct
          DtLineasAlb.Rows.Add(DrAlbaran.ItemArray)
          ' Stops scanning once the target is hit exactly, since no further row can fit.
          If ImpAcumAct = data.ImpReservado Then Exit For
        Else
          ImpAcumAct = ImpAlbaranes
        End If
        ' The last accepted note is remembered only here, so when a note's first row does not fit,
        ' a smaller row of the same note can still be taken. It starts at 0, so any nonzero first
        ' ID passes.
        IDAlbaran = DrAlbaran("IDAlbaran")
      End If
    Next

    ' ImpAlbaranes holds the sum of the accepted rows, or 0 when none was accepted.
    data.ImpAcumulado = ImpAlbaranes
    data.DtLineasAlbaran = DtLineasAlb

    Return data

  End Function

  ''' <summary>
  ''' For each row (IDAlbaran, IDLineaAlbaran): loads the note header, deletes the note's existing
  ''' payment rows, marks the line as a non-invoiceable gift, saves the lines and the header, then
  ''' inserts one payment row per header. Two rows for the same note each delete and recreate the
  ''' payments, so the note ends up with one payment row per pass over its header.
  ''' </summary>
  <Task()> Public Shared Sub ModificarAlbaranesPorCajaB(ByVal dtLineas As DataTable, ByVal services As ServiceProvider)

    If Not dtLineas Is Nothing AndAlso dtLineas.Rows.Count > 0 Then
      For Each drLinea As DataRow In dtLineas.Rows

        Dim AlbC As New AlbaranVentaCabecera()
        Dim tlAlbCab As DataTable = AlbC.SelOnPrimaryKey(drLinea("IDAlbaran"))

        Dim bdata As New BusinessData()

        ' The note must exist, because Rows(0) is read without a check. These header values become
        ' the business-rule context for the line rule below.
        bdata("IDCliente") = tlAlbCab.Rows(0)("IDCliente")
        bdata("Fecha") = tlAlbCab.Rows(0)("FechaAlbaran")
        bdata("IDMoneda") = tlAlbCab.Rows(0)("IDMoneda")
        bdata("IDTarifa") = tlAlbCab.Rows(0)("IDTarifa")

        'Eliminamos las formas de pago
        Dim DtAlbFraP As DataTable
        Dim AlbForFP As New AlbaranVentaFormaPago
        DtAlbFraP = AlbForFP.Filter(New FilterItem("IDAlbaran", FilterOperator.Equal, drLinea("IDAlbaran")), Nothing, Nothing)
        If Not IsNothing(DtAlbFraP) AndAlso DtAlbFraP.Rows.Count > 0 Then
          AlbForFP.Delete(DtAlbFraP)
        End If

        Dim AlbLin As New AlbaranVentaLinea

        'Actualizar flag de linea regalo
        Dim DtAlbLinOriginal As DataTable

        DtAlbLinOriginal = AlbLin.SelOnPrimaryKey(drLinea("IDLineaAlbaran"))

        If Not DtAlbLinOriginal Is Nothing AndAlso DtAlbLinOriginal.Rows.Count > 0 Then

          For Each dr As DataRow In DtAlbLinOriginal.Rows
            dr("Regalo") = True
            dr("Facturable") = False

            ' Re-applies the QServida rule with its unchanged value after Regalo and Facturable
            ' are set, using the header context in bdata. The row the rule returns replaces dr.
            dr = AlbLin.ApplyBusinessRule("QServida", dr("QServida"), dr, bdata)

          Next
          AlbLin.Update(DtAlbLinOriginal)
        End If

        'Actualizar Forma de Pago en Albaranes
        Dim AlbQa As New AlbaranVentaCabecera
        ' The header table is saved as it was loaded, before the new payment rows are inserted.
        AlbQa.Update(tlAlbCab)

        'Insertar Forma de pago en albaranes
        Dim DtAlbFP As DataTable

        ' AddNew yields an empty table with the payment schema for the new rows.
        DtAlbFP = AlbForFP.AddNew()
        For Each DrAlb As DataRow In tlAlbCab.Rows
          Dim DrAlbFP As DataRow = DtAlbFP.NewRow()

          DrAlbFP("IDAlbaran") = DrAlb("IDAlbaran")

          Dim objfil As New Filter
          objfil.Add("IDCentroGestion", FilterOperator.Equal, DrAlb("IDCentroGestion"))
          objfil.Add("IDFormaPago", FilterOperator.Equal, DrAlb("IDFormaPago"))

          ' The bank comes from the centre-and-payment-method view. When no match is found,
          ' IDBancoPropio is left unset.
          Dim dtaux As DataTable = New DataEngine().Filter("vFrmCentroGestFP", objfil, Nothing, Nothing, False, False)
          If Not dtaux Is Nothing AndAlso dtaux.Rows.Count > 0 Then
            DrAlbFP("IDBancoPropio") = dtaux.Rows(0)("IDBancoPropio")
          End If
          DrAlbFP("IDFormaPago") = DrAlb("IDFormaPago")
          ' Entregado and Importe both equal the header total ImpTotalA, so the note is recorded
          ' as paid exactly.
          DrAlbFP("Entregado") = DrAlb("ImpTotalA")
          DrAlbFP("Importe") = DrAlb("ImpTotalA")

          DtAlbFP.Rows.Add(DrAlbFP)
        Next
        AlbForFP.Update(DtAlbFP)

      Next
    End If

  End Sub

#End Region

#Region "Arqueo"

  <Serializable()> _
  Public Class DataArqueo
    Public IDCentroGestion As String
    Public IDTPV As String
    Public FechaDesde As Date
    Public FechaHasta As Date
    Public ModoArqueo As Boolean
    Public Diferencia As Double
    Public IDCierre As Integer
  End Class

  ''' <summary>
  ''' Closes the count (ModoArqueo True) or reopens it (False). It flags every matching delivery
  ''' note and invoice with Arqueo = ModoArqueo, then marks the cash box record closed or open. When
  ''' reopening, only notes currently flagged Arqueo are selected. Invoices are selected by filter
  ''' and dates alone in both modes.
  ''' </summary>
  <Task()> Public Shared Sub ArqueoDesArqueo(ByVal data As DataArqueo, ByVal services As ServiceProvider)

    Dim Filtro As New Filter

    If Length(data.IDCentroGestion) > 0 Then
      Filtro.Add("IDCentroGestion", FilterOperator.Equal, data.IDCentroGestion)
    End If

    If Length(data.IDTPV) > 0 Then
      Filtro.Add("IDTPV", FilterOperator.Equal, data.IDTPV)
    End If

    ' An IDCierre of 0 means no closure filter is applied.
    If Length(data.IDCierre) > 0 AndAlso data.IDCierre <> 0 Then
      Filtro.Add("IDCierre", FilterOperator.Equal, data.IDCierre)
    End If

    Dim filA As New Filter
    ' The shared criteria are nested in separate filters for notes and invoices because each uses
    ' its own date column (FechaAlbaran or FechaFactura).
    filA.Add(Filtro)
    If Length(data.FechaDesde) > 0 Then
      filA.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, data.FechaDesde, FilterType.DateTime)
    End If
    If Length(data.FechaHasta) > 0 Then
      filA.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, data.FechaHasta, FilterType.DateTime)
    End If
    If data.ModoArqueo = False Then
      filA.Add(New BooleanFilterItem("Arqueo", FilterOperator.Equal, True))
    End If

    'Se ha incluido el cambio al nuevo método de los Ticket - Factura

    Dim DtAlb As DataTable = New DataEngine().Filter("vFrmTPVVentasAlbArqueo", filA, Nothing, Nothing, False, False)
    Dim Alb As New AlbaranVentaCabecera

    'marcar albaranes del Arqueo
    For Each DrAlb As DataRow In DtAlb.Rows
      ' Each note is reloaded from its entity by key and saved one at a time. The view row itself
      ' is not updated.
      Dim AlbC As DataTable = Alb.SelOnPrimaryKey(DrAlb("IDAlbaran"))
      If Not IsNothing(AlbC) AndAlso AlbC.Rows.Count > 0 Then
        AlbC.Rows(0)("Arqueo") = data.ModoArqueo
        BusinessHelper.UpdateTable(AlbC)
      End If
    Next

    'Rellenar datatable de azules
    Dim filF As New Filter
    filF.Add(Filtro)
    If Length(data.FechaDesde) > 0 Then
      filF.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, data.FechaDesde, FilterType.DateTime)
    End If
    If Length(data.FechaHasta) > 0 Then
      filF.Add("FechaFactura", FilterOperator.LessThanOrEqual, data.FechaHasta, FilterType.DateTime)
    End If

    Dim DtFac As DataTable = New DataEngine().Filter("vFrmTPVVentasFactArqueo", filF, Nothing, Nothing, False, False)
    Dim Fac As New FacturaVentaCabecera

    'marcar facturas del Arqueo
    For Each DrFac As DataRow In DtFac.Rows
      Dim FacC As DataTable = Fac.SelOnPrimaryKey(DrFac("IDFactura"))
      If Not IsNothing(FacC) AndAlso FacC.Rows.Count > 0 Then
        FacC.Rows(0)("Arqueo") = data.ModoArqueo
        BusinessHelper.UpdateTable(FacC)
      End If
    Next

    'Marcar caja como cerrada
    Dim FilCJ As New Filter
    FilCJ.Add("IDTPV", FilterOperator.Equal, data.IDTPV)
    ' The cash box is matched by the TPV and FechaDesde only, so FechaHasta plays no part in
    ' finding it.
    FilCJ.Add("Fecha", FilterOperator.Equal, data.FechaDesde)
    If Length(data.IDCierre) > 0 AndAlso data.IDCierre <> 0 Then
      FilCJ.Add("ID", FilterOperator.Equal, data.IDCierre)
    End If
    Dim Caja As New TPVCaja
    Dim DtCaja As DataTable
    DtCaja = Caja.Filter(FilCJ, Nothing, Nothing)
    If Not IsNothing(DtCaja) AndAlso DtCaja.Rows.Count > 0 Then
      ' Only the first matching cash box row changes. Reopening also resets DiferenciaCaja to 0.
      If data.ModoArqueo = True Then
        DtCaja.Rows(0)("Cerrado") = True
      Else
        DtCaja.Rows(0)("DiferenciaCaja") = 0
        DtCaja.Rows(0)("Cerrado") = False
      End If
      Caja.Update(DtCaja)
    End If

  End Sub

#End Region

#Region "TRATAMIENTO SIMBOLOS ESPECIALES"

  ''' <summary>
  ''' Removes the ordinal indicators, turns ñ/Ñ into N and accented vowels into unaccented capitals,
  ''' then strips characters with codes 128–255 from Chr except 198 and 230. Text comparison makes
  ''' each replacement match both cases. For example, "Nº 5 Año" becomes "N 5 ANo". Chr maps codes
  ''' through the current ANSI code page.
  ''' </summary>
  <Task()> Public Shared Function TratarSimbolosEspeciales(ByVal data As String, ByVal services As ServiceProvider) As String
    Dim i As Integer

    data = Replace(data, "º", "", compare:=CompareMethod.Text)
    data = Replace(data, "ª", "", compare:=CompareMethod.Text)
    data = Replace(data, "ñ", "N", compare:=CompareMethod.Text)
    data = Replace(data, "Ñ", "N", compare:=CompareMethod.Text)
    data = Replace(data, "Á", "A", compare:=CompareMethod.Text)
    data = Replace(data, "á", "A", compare:=CompareMethod.Text)
    data = Replace(data, "É", "E", compare:=CompareMethod.Text)
    data = Replace(data, "é", "E", compare:=CompareMethod.Text)
    data = Replace(data, "Í", "I", compare:=CompareMethod.Text)
    data = Replace(data, "í", "I", compare:=CompareMethod.Text)
    data = Replace(data, "Ó", "O", compare:=CompareMethod.Text)
    data = Replace(data, "ó", "O", compare:=CompareMethod.Text)
    data = Replace(data, "Ú", "U", compare:=CompareMethod.Text)
    data = Replace(data, "ú", "U", compare:=CompareMethod.Text)

    For i = 128 To 255
      Select Case i
        Case 198, 230
        Case Else
          data = Replace(data, Chr(i), "", compare:=CompareMethod.Text)
      End Select
    Next

    ' Concatenating String.Empty guarantees a String result even when Replace yields Nothing for
    ' empty input.
    Return data & String.Empty

  End Function

#End Region

#Region "NUEVO REGISTRO DE TPV"

  ''' <summary>
  ''' Input to NuevoRegistroTPV. DtNew must already contain the new note as its first row.
  ''' </summary>
  <Serializable()> _
  Public Class StDataNewTPV

    Public DtNew As DataTable
    Public IDCentroGestion As String
    Public IDCaja As String
    Public IDVendedor As String

    Public Sub New()
    End Sub

    Public Sub New(ByVal DtNew As DataTable, ByVal IDCentroGestion As String, ByVal IDCaja As String, ByVal IDVendedor As String)

      Me.DtNew = DtNew
      Me.IDCentroGestion = IDCentroGestion
      Me.IDCaja = IDCaja
      Me.IDVendedor = IDVendedor

    End Sub

  End Class

  <Serializable()> _
  Public Class StDataReturnNewTPV
    Public DtNew As DataTable
    Public DescCentroGestion As String
    Public IDContadorTPV As String

    Public Sub New()
    End Sub

    Public Sub New(ByVal DtNew As DataTable, ByVal DescCentroGestion As String, ByVal IDContadorTPV As String)

      Me.DtNew = DtNew
      Me.DescCentroGestion = DescCentroGestion
      Me.IDContadorTPV = IDContadorTPV

    End Sub

  End Class

  ''' <summary>
  ''' Initialises the first row of DtNew as an unparked ticket for the given centre. It runs the
  ''' centre's IDCentroGestion rule, then the IDCliente rule when the centre has a default client,
  ''' and copies the rule results back into every column. Only after that does it set the TPV, the
  ''' seller and the centre's default cash payment method. It returns the row with the centre
  ''' description and its TPV counter.
  ''' </summary>
  <Task()> Public Shared Function NuevoRegistroTPV(ByVal data As StDataNewTPV, ByVal services As ServiceProvider) As StDataReturnNewTPV
    Dim objAlb As New AlbaranVentaCabecera

    'Inicializamos el registro
    data.DtNew.Rows(0)("Ticket") = True
    data.DtNew.Rows(0)("Aparcado") = False
    data.DtNew.Rows(0)("IDCentroGestion") = data.IDCentroGestion

    'Obtenemos los datos del centro de gestión
    Dim CGestion As New CentroGestion
    Dim DtCGestion As DataTable = CGestion.SelOnPrimaryKey(data.DtNew.Rows(0)("IDCentroGestion"))
    ' The centre must exist, because Rows(0) is read without a check.
    Dim DescCentroGestion As String = DtCGestion.Rows(0)("DescCentroGestion")

    'Aplicamos evento change en campo IDCentroGestion del albaran
    Dim bdata As BusinessData = New BusinessData(data.DtNew.Rows(0))
    bdata = objAlb.ApplyBusinessRule("IDCentroGestion", data.DtNew.Rows(0)("IDCentroGestion"), bdata, Nothing)

    If Length(DtCGestion.Rows(0)("IDCliente")) > 0 Then
      bdata = objAlb.ApplyBusinessRule("IDCliente", DtCGestion.Rows(0)("IDCliente"), bdata, Nothing)
    End If

    'Asignamos al dt los datos asignados al la clase businessdata
    Dim Col As Data.DataColumn
    ' Every column is overwritten from bdata. Because bdata was built from this row, the Ticket
    ' and Aparcado values set above flow through unless a rule changes them.
    For Each Col In data.DtNew.Columns
      data.DtNew.Rows(0)(Col.ColumnName) = bdata(Col.ColumnName)
    Next

    'Actualizamos los datos del registro
    data.DtNew.Rows(0)("IDTPV") = data.IDCaja
    data.DtNew.Rows(0)("IDVendedor") = data.IDVendedor

    'Insertar FormaPago Prededefinida
    If Length(data.DtNew.Rows(0)("IDCentroGestion")) > 0 Then
      Dim fil As New Filter()
      fil.Add(New StringFilterItem("IDCentroGestion", data.DtNew.Rows(0)("IDCentroGestion")))
      fil.Add(New StringFilterItem("PredContado", True))

      Dim DtCGFP As DataTable = New CentroGestionFormaPago().Filter(fil, Nothing, Nothing)

      If Not DtCGFP Is Nothing AndAlso DtCGFP.Rows.Count > 0 Then
        data.DtNew.Rows(0)("IDFormaPago") = DtCGFP.Rows(0)("IDFormaPago")
      End If
    End If

    'Retornamos los datos
    Dim stRet As StDataReturnNewTPV = New StDataReturnNewTPV(data.DtNew, DescCentroGestion, DtCGestion.Rows(0)("IDContadorAlbaranVentaTPV"))
    Return stRet

  End Function

#End Region

#Region "Autonumérico TPV"

  ''' <summary>
  ''' The data argument is ignored. The value comes straight from AdminData.
  ''' </summary>
  <Task()> Public Shared Function GetAutonumericTPV(ByVal data As Object, ByVal services As ServiceProvider) As Integer
    Return AdminData.GetAutoNumeric()
  End Function

#End Region

#Region "TPV Facturar"

  ''' <summary>
  ''' True when the note has any payment row or any TPVVale row. AndAlso binds tighter than OrElse,
  ''' so each table is checked for Nothing and emptiness separately.
  ''' </summary>
  <Task()> Public Shared Function ComprobarTicketsGenerados(ByVal data As Integer, ByVal services As ServiceProvider) As Boolean
    Dim Dt1 As DataTable = New AlbaranVentaFormaPago().Filter(New FilterItem("IDAlbaran", FilterOperator.Equal, data), Nothing, Nothing)
    Dim Dt2 As DataTable = New TPVVale().Filter(New FilterItem("IDAlbaran", FilterOperator.Equal, data), Nothing, Nothing)

    If Not Dt1 Is Nothing AndAlso Dt1.Rows.Count > 0 OrElse _
       Not Dt2 Is Nothing AndAlso Dt2.Rows.Count > 0 Then
      Return True
    Else
      Return False
    End If
  End Function

#End Region

#Region "TPV Control caja"

  <Serializable()> _
  Public Class DataTotalesControlCaja
    Public Total As Double = 0.0
    Public Cobrado As Double = 0.0
    Public Devolver As Double = 0.0
    Public Actualizar As Boolean = False

    Public Sub New()
    End Sub

    Public Sub New(ByVal Total As Double, ByVal Cobrado As Double, ByVal Devolver As Double, ByVal Actualizar As Boolean)
      Me.Total = Total
      Me.Cobrado = Cobrado
      Me.Devolver = Devolver
      Me.Actualizar = Actualizar
    End Sub
  End Class

  ''' <summary>
  ''' Total is the sum of Importe. Cobrado is the sum of Importe for rows without Entregado plus the
  ''' sum of Entregado. Devolver is Cobrado minus Total, rounded to 2 decimals. For example, a card
  ''' row (Importe 30, no Entregado) and a cash row (Importe 20, Entregado 50) give Total 50,
  ''' Cobrado 80 and Devolver 30. With no rows, the result keeps zeros and Actualizar is False.
  ''' </summary>
  <Task()> Public Shared Function CalcularTotalesControlCaja(ByVal data As Integer, ByVal services As ServiceProvider) As DataTotalesControlCaja

    Dim tlCajaCobros As DataTable
    Dim DbCobrado As Double = 0
    Dim DbEntregado As Double = 0
    Dim strFiltro As String
    Dim TotalesControlCaja As New DataTotalesControlCaja

    strFiltro = "vFrmTPVFormaPago"
    tlCajaCobros = New DataEngine().Filter(strFiltro, New FilterItem("IDAlbaran", FilterOperator.Equal, data), Nothing, Nothing, False, False)

    If Not IsNothing(tlCajaCobros) AndAlso tlCajaCobros.Rows.Count > 0 Then
      'Si es multiforma de pago restamos de este importe los albaranes que se han pagado con entregado elevad
      'para poder hacer el cambio o la devolución.
      Dim DrEntregado() As DataRow = tlCajaCobros.Select("Entregado > 0")

      DbEntregado = 0
      ' Nz turns the DBNull of an empty sum into 0.
      DbEntregado = Nz(tlCajaCobros.Compute("SUM (Entregado)", "Entregado not IS NULL OR Entregado <> 0"), 0)

      'Calculamos el Total del Ticket.
      TotalesControlCaja.Total = Math.Round(Nz(tlCajaCobros.Compute("sum(Importe)", "IDAlbaran = " & data), 0), 2)

      DbCobrado = Math.Round(Nz(tlCajaCobros.Compute("SUM (Importe)", "(Entregado IS NULL OR Entregado = 0)"), 0) + DbEntregado, 2)

      'Calculamos el importe a devolver
      TotalesControlCaja.Cobrado = DbCobrado
      TotalesControlCaja.Devolver = Nz(DbCobrado, 0) - Nz(TotalesControlCaja.Total, 0)
      TotalesControlCaja.Devolver = Math.Round(TotalesControlCaja.Devolver, 2)
      TotalesControlCaja.Actualizar = True
    End If

    Return TotalesControlCaja

  End Function

  ''' <summary>
  ''' Tri-state answer: True or False from the tariff's TarifaPVP flag, and NotDefine when the
  ''' tariff is not found.
  ''' </summary>
  <Task()> Public Shared Function GetIsTarifaPVPControlCaja(ByVal data As String, ByVal services As ServiceProvider) As enumBoolean

    Dim objTarifas As New Tarifa
    Dim dt As DataTable = objTarifas.SelOnPrimaryKey(data)

    If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
      If dt.Rows(0)("TarifaPVP") Then
        Return enumBoolean.True
      Else
        Return enumBoolean.False
      End If
    Else
      Return enumBoolean.NotDefine
    End If

  End Function

#End Region

#Region "Nuevo Artículo TPV"

  ''' <summary>
  ''' Picks the line entity from Entidad, then applies the IDArticulo rule and afterwards the
  ''' Cantidad rule, so the quantity rule runs on a row that already has its article. For
  ''' delivery-note lines that carry a lot, on articles managed by serial number, it marks the
  ''' serial number as mandatory in the context, applies the lote rule and sets the line's asset
  ''' state to sold.
  ''' </summary>
  <Task()> Public Shared Function BusinessRulesNewArticuloTPV(ByVal data As DataBusinessRulesNewArticuloTPV, ByVal services As ServiceProvider) As DataBusinessRulesNewArticuloTPV

    If Not data Is Nothing AndAlso Not data.DatosArticuloIntro Is Nothing Then
      'Creamos el modulo de BE
      Dim boEntidad As String
      Select Case data.DatosArticuloIntro.Entidad
        Case EnumEntidadArticulo.AlbaranVenta : boEntidad = "AlbaranVentaLinea"
        Case EnumEntidadArticulo.PedidoVenta : boEntidad = "PedidoVentaLinea"
      End Select

      Dim bh As BusinessHelper = BusinessHelper.CreateBusinessObject(boEntidad)

      'Asignamos Artículo
      data.Current = bh.ApplyBusinessRule("IDArticulo", data.DatosArticuloIntro.CodArticulo, data.Current, data.Context)

      'Asignamos Cantidad
      data.Current = bh.ApplyBusinessRule("Cantidad", data.DatosArticuloIntro.Cantidad, data.Current, data.Context)

      Dim entArticulos As EntityInfoCache(Of ArticuloInfo) = services.GetService(Of EntityInfoCache(Of ArticuloInfo))()
      ' The cache lookup uses the IDArticulo that the rule left in Current, not CodArticulo.
      Dim articulo As ArticuloInfo = entArticulos.GetEntity(data.Current("IDArticulo"))
      data.Current("GestionStockPorLotes") = articulo.GestionStockPorLotes

      'Lote <> null
      If boEntidad = "AlbaranVentaLinea" AndAlso Length(data.DatosArticuloIntro.Lote) > 0 AndAlso articulo.GestionPorNumeroSerie Then
        ' The flag goes into the shared Context before the lote rule runs, so the rule sees it.
        data.Context("nSerieObligatorio") = True

        'Asignamos Lote
        data.Current = bh.ApplyBusinessRule("lote", data.DatosArticuloIntro.Lote, data.Current, data.Context)

        data.Current("IDEstadoActivo") = NegocioGeneral.ESTADOACTIVO_VENDIDO
      End If
    End If

    Return data

  End Function

#End Region

#Region "DevolucionTPV = nuevo azul y SetFromAlbaran"
  ''' <summary>
  ''' For a return line, re-applies the PVP rule with the line's own current PVP so the original
  ''' price is kept through the rule. Delivery-note lines that carry a lot get the available asset
  ''' state instead of sold.
  ''' </summary>
  <Task()> Public Shared Function BusinessRulesDevolucionTPV(ByVal data As DataBusinessRulesNewArticuloTPV, ByVal services As ServiceProvider) As DataBusinessRulesNewArticuloTPV


    If Not data Is Nothing AndAlso Not data.DatosArticuloIntro Is Nothing Then

      'Creamos el modulo de BE
      Dim boEntidad As String
      Select Case data.DatosArticuloIntro.Entidad
        Case EnumEntidadArticulo.AlbaranVenta : boEntidad = "AlbaranVentaLinea"
        Case EnumEntidadArticulo.PedidoVenta : boEntidad = "PedidoVentaLinea"
      End Select

      Dim bh As BusinessHelper = BusinessHelper.CreateBusinessObject(boEntidad)

      'Copiamos el PVP de la linea original
      data.Current = bh.ApplyBusinessRule("PVP", data.Current("PVP"), data.Current, data.Context)

      'Lote <> null
      'Si el articulo es de tipo lote coger IDEstadoActivo DISPONIBLE
      If boEntidad = "AlbaranVentaLinea" AndAlso Length(data.Current("lote")) > 0 Then
        data.Current("IDEstadoActivo") = NegocioGeneral.ESTADOACTIVO_DISPONIBLE
      End If

    End If

    Return data

  End Function
#End Region

#Region "Utilidades"
  ''' <summary>
  ''' Pass-through to AdminData, which turns the Filter into SQL text.
  ''' </summary>
  <Task()> Public Shared Function GetComposeFilterSql(ByVal f As Filter, ByVal services As ServiceProvider) As String
    Return AdminData.ComposeFilter(f)
  End Function

  <Task()> Public Shared Function GetConnectionString(ByVal data As Object, ByVal services As ServiceProvider) As String
    Return AdminData.GetConnectionString()
  End Function

#End Region

#Region "Obtiene contador de ticket online"
  ''' <summary>
  ''' Works only on the first row of data. AsignarContadorTPV runs on a property accessor over that
  ''' row to find the ticket counter. The next number is then drawn from that counter for the row's
  ''' FechaAlbaran and written to NAlbaran. With no counter, an error is raised and no number is
  ''' assigned.
  ''' </summary>
  <Task()> Public Shared Function AsignarContadorTPVDesconectado(ByVal data As DataTable, ByVal services As ServiceProvider) As DataTable
    Dim factory As IPropertyAccessor = New DataRowPropertyAccessor(data.Rows(0))
    Dim br As New BusinessRuleData
    br.Current = factory

    ' Le preguntamos el Contador que le corresponde al Albaran
    ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AlbaranVentaCabecera.AsignarContadorTPV, br, services)

    ' Si coincide que el ticket se genera en la misma fecha que el albaran obtenemos su numeración
    If Length(br.Current("IDContador")) > 0 Then
      Dim NV As New Contador.DatosCounterValue(br.Current("IDContador"), New AlbaranVentaCabecera, "NAlbaran", "FechaAlbaran", CDate(data.Rows(0)("FechaAlbaran")))
      data.Rows(0)("NAlbaran") = ProcessServer.ExecuteTask(Of Contador.DatosCounterValue, String)(AddressOf Contador.CounterValue, NV, services)
    Else
      ApplicationService.GenerateError("No hay un contador asignado para los Tickets. Proceso cancelado.")
    End If

    Return data

  End Function

  ''' <summary>
  ''' Guarda los datos de una TPV desconectada
  ''' </summary>
  ''' <param name="data">DataTable con los datos de la TPV</param>
  ''' <returns>Si todo ha ido bien u no</returns>
  <Task()> Public Shared Function UpdateDataTPVDesconectado(ByVal data As List(Of DataTable), ByVal services As ServiceProvider) As Boolean
    ' Writes each table back to the database table of the same name inside an AdminData
    ' transaction. Each table goes through its own SqlConnection, opened from AdminData's
    ' connection string, and the adapter applies inserts, updates and deletes according to each
    ' row's state. Any exception is reported, the transaction is rolled back and False is
    ' returned. Otherwise the transaction is committed and True is returned.
    AdminData.BeginTx()
    Try

      If Not data Is Nothing Then
        For Each dt As DataTable In data
          If Not dt Is Nothing Then
            Dim cnx As New SqlClient.SqlConnection(AdminData.GetConnectionString)
            Try
              ' QuoteIdentifier brackets the table name so names with spaces or reserved words
              ' still form a valid SELECT.
              Dim sql As String = "SELECT * FROM " & New SqlClient.SqlCommandBuilder().QuoteIdentifier(dt.TableName)
              Dim da As New SqlClient.SqlDataAdapter(sql, cnx)
              ' The builder attaches to the adapter and generates its insert, update and delete
              ' commands from the SELECT's schema, which needs a primary key for updates and
              ' deletes.
              Dim cmBd As New SqlClient.SqlCommandBuilder(da)
              cnx.Open()
              da.Update(dt)
              cnx.Close()
            Catch ex As DBConcurrencyException
              cnx.Close()
              ApplicationService.GenerateError("Error de concurrencia. Los datos han sido modificados por otro usuario")
            Catch ex As SqlClient.SqlException
              cnx.Close()
              ApplicationService.GenerateError("Error en Base de Datos: |", ex.Message)
            End Try
          End If
        Next
      End If
    Catch ex As Exception
      ApplicationService.GenerateError("Error Actualización: |", ex.Message)
      AdminData.RollBackTx()
      Return False
    End Try

    AdminData.CommitTx(True)

    Return True

  End Function

#End Region

#Region "Obtiene las formas de pago del cierre del día"

  ''' <summary>
  ''' Totals the payment amounts per payment-method description for the delivery notes that match
  ''' FilData. The SQL joins note headers, their payment rows and the payment-method master, so
  ''' filter columns must resolve against these joined tables.
  ''' </summary>
  <Task()> Public Shared Function ObtenerFormasPagoCierreDia(ByVal FilData As Filter, ByVal services As ServiceProvider) As DataTable

    Dim strSQL As String
    Dim DtFormasPago As DataTable

    strSQL = "SELECT tbMaestroFormaPago.DescFormaPago, SUM(tbAlbaranVentaFormaPago.Importe) AS Importe "
    strSQL &= "FROM tbAlbaranVentaCabecera INNER JOIN tbAlbaranVentaFormaPago ON tbAlbaranVentaCabecera.IDAlbaran = tbAlbaranVentaFormaPago.IDAlbaran INNER JOIN "
    strSQL &= "tbMaestroFormaPago ON tbAlbaranVentaFormaPago.IDFormaPago = tbMaestroFormaPago.IDFormaPago "
    strSQL &= "WHERE " & AdminData.ComposeFilter(FilData)
    strSQL &= "GROUP BY tbMaestroFormaPago.DescFormaPago"

    ' ExecuteReader mode returns the grouped rows as a DataTable.
    DtFormasPago = AdminData.Execute(strSQL, ExecuteCommand.ExecuteReader, False)

    Return DtFormasPago

  End Function

#End Region

End Class
