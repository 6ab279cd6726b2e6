' Holds the data for one production control record of a manufacturing order, built from a single
' control DataRow. The constructor copies the current good, rejected and doubtful quantities (in
' both units), the article, the date and the sequence. It also works out the increments to post
' from the row's state: full values for a new row, and differences between current and original
' values for an edited one. The remaining public fields, such as operation flags, structure and
' lot tables and the stock logs, are left for the calling code to fill in and read.
Option Compare Text
Option Strict Off

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.DAL

Public Class DataControlProduccion
  ''' <summary>
  ''' The constructor defaults these to production for the entry movement and consumption for the
  ''' exit movement.
  ''' </summary>
  Public TipoMovimientoEntrada As enumTipoMovimiento
  Public TipoMovimientoSalida As enumTipoMovimiento
  Public OFControl As DataRow
  Public IDOrden As Integer
  Public NOrden As String
  Public ParametrizacionEntradaPT As enumofParametrosEntrada
  Public ParametrizacionSalidaMP As enumofParametrosSalida
  Public OrdenHeaderRow As DataRow
  Public IDArticulo As String
  Public QBuena As Double
  ''' <summary>
  ''' Stays Nothing when the row's QBuena2 is empty.
  ''' </summary>
  Public QBuena2 As System.Nullable(Of Double)
  Public QRechazada As Double
  Public QDudosa As Double
  Public QBuenaUDProduccion As Double
  Public QRechazadaUDProduccion As Double
  Public QDudosaUDProduccion As Double
  ''' <summary>
  ''' The Inc fields hold the quantities still to post. A new row posts its whole values, and an
  ''' edited row with an unchanged sequence posts the difference.
  ''' </summary>
  Public IncQBuenaUDProduccion As Double
  Public IncQRechazadaUDProduccion As Double
  Public IncQDudosaUDProduccion As Double
  ''' <summary>
  ''' These OriginalInc fields are filled only when the sequence changed, so the old quantities can
  ''' be handled apart from the new ones. Otherwise they stay 0.
  ''' </summary>
  Public IncQBuenaOriginalUDProduccion As Double
  Public IncQRechazadaOriginalUDProduccion As Double
  Public IncQDudosaOriginalUDProduccion As Double
  Public IncQBuena As Double
  Public IncQBuena2 As System.Nullable(Of Double)
  Public IncQRechazada As Double
  Public IncQDudosa As Double
  Public IncQBuenaOriginal As Double
  Public IncQRechazadaOriginal As Double
  Public IncQDudosaOriginal As Double
  ''' <summary>
  ''' Set only in the changed-sequence branch of the constructor.
  ''' </summary>
  Public IDOrdenRutaOriginal As Integer
  Public FechaProduccion As Date
  Public FechaProduccionOriginal As Date
  Public Secuencia As Integer
  Public OFCompletaOrigen As Boolean
  Public OFCompleta As Boolean
  Public CerrarOf As Boolean
  Public EsPrimeraOperacion As Boolean
  Public EsUltimaOperacion As Boolean
  Public Operacion As DataRow
  Public OperacionesContablizar As DataTable
  Public SalidaMateriales As Boolean
  Public GestionRechazadas As Boolean
  Public GestionDudosas As Boolean
  Public NumeroMovimiento As Integer
  Public IDCausa As String
  Public IDCuenta As String

  Public EsBorrado As Boolean
  Public NumeroDePartesOrden As Integer

  Public OrdenEstructura As DataTable
  Public ControlEstructura As DataTable
  Public LoteProductoTerminado As DataTable
  Public LotesComponentes As New Hashtable
  ''' <summary>
  ''' Both logs start as empty arrays with upper bound -1, so they have zero elements until callers
  ''' add entries.
  ''' </summary>
  Public EntradaLog(-1) As StockUpdateData
  Public SalidaLog(-1) As StockUpdateData

  ''' <summary>
  ''' With Option Strict Off, the row's Object values are converted to the field types at run time.
  ''' A missing column or an incompatible value fails here.
  ''' </summary>
  Public Sub New(ByVal OFControl As DataRow)
    Me.OFControl = OFControl
    Me.IDOrden = OFControl("IDOrden")
    Me.NOrden = OFControl("NOrden")
    Me.OFCompleta = OFControl("ControlOFCompleta")
    TipoMovimientoEntrada = enumTipoMovimiento.MovimientoProduccion
    TipoMovimientoSalida = enumTipoMovimiento.MovimientoConsumo
    Me.QBuena = OFControl("QBuena")
    Me.QBuenaUDProduccion = OFControl("QBuenaUDProduccion")
    If Length(OFControl("QBuena2")) > 0 Then
      Me.QBuena2 = CType(OFControl("QBuena2"), Double)
    End If
    Me.QRechazada = OFControl("QRechazada")
    Me.QRechazadaUDProduccion = OFControl("QRechazadaUDProduccion")
    Me.QDudosa = OFControl("QDudosa")
    Me.QDudosaUDProduccion = OFControl("QDudosaUDProduccion")
    Me.IDArticulo = OFControl("IDArticulo")
    ' Rows in any other state, for example Unchanged, leave all increments at 0 and
    ' FechaProduccionOriginal at its default.
    Select Case OFControl.RowState
      Case DataRowState.Added
        Me.FechaProduccionOriginal = OFControl("FechaInicio")
        Me.IncQBuena = OFControl("QBuena")
        Me.IncQBuenaUDProduccion = OFControl("QBuenaUDProduccion")
        If Length(OFControl("QBuena2")) > 0 Then
          Me.IncQBuena2 = CType(OFControl("QBuena2"), Double)
        End If
        Me.IncQRechazada = OFControl("QRechazada")
        Me.IncQRechazadaUDProduccion = OFControl("QRechazadaUDProduccion")
        Me.IncQDudosa = OFControl("QDudosa")
        Me.IncQDudosaUDProduccion = OFControl("QDudosaUDProduccion")
      Case DataRowState.Modified
        Me.FechaProduccionOriginal = OFControl("FechaInicio", DataRowVersion.Original)
        ' A changed sequence means the record now belongs to another route step. The full new
        ' quantities become the increment, and the original quantities and route are kept
        ' separately.
        If OFControl("secuencia") <> OFControl("secuencia", DataRowVersion.Original) Then
          Me.IncQBuena = OFControl("QBuena")
          Me.IncQBuenaUDProduccion = OFControl("QBuenaUDProduccion")
          If Length(OFControl("QBuena2")) > 0 Then Me.IncQBuena2 = CType(OFControl("QBuena2"), Double)
          Me.IncQRechazada = OFControl("QRechazada")
          Me.IncQRechazadaUDProduccion = OFControl("QRechazadaUDProduccion")
          Me.IncQDudosa = OFControl("QDudosa")
          Me.IncQDudosaUDProduccion = OFControl("QDudosaUDProduccion")
          Me.IncQBuenaOriginal = OFControl("QBuena", DataRowVersion.Original)
          Me.IncQBuenaOriginalUDProduccion = OFControl("QBuenaUDProduccion", DataRowVersion.Original)
          Me.IncQRechazadaOriginal = OFControl("QRechazada", DataRowVersion.Original)
          Me.IncQRechazadaOriginalUDProduccion = OFControl("QRechazadaUDProduccion", DataRowVersion.Original)
          Me.IncQDudosaOriginal = OFControl("QDudosa", DataRowVersion.Original)
          Me.IncQDudosaOriginalUDProduccion = OFControl("QDudosaUDProduccion", DataRowVersion.Original)
          Me.IDOrdenRutaOriginal = OFControl("IDOrdenruta", DataRowVersion.Original)
        Else
          ' Example: original QBuena 10 edited to 15 gives IncQBuena 5, and edited to 8 gives -2.
          Me.IncQBuena = OFControl("QBuena") - OFControl("QBuena", DataRowVersion.Original)
          Me.IncQBuenaUDProduccion = OFControl("QBuenaUDProduccion") - OFControl("QBuenaUDProduccion", DataRowVersion.Original)
          ' Computed only when both versions of QBuena2 are non-empty. Otherwise IncQBuena2 stays
          ' Nothing.
          If Length(OFControl("QBuena2")) > 0 AndAlso Length(OFControl("QBuena2", DataRowVersion.Original)) > 0 Then _
           Me.IncQBuena2 = CType(Nz(OFControl("QBuena2"), 0), Double) - CType(Nz(OFControl("QBuena2", DataRowVersion.Original), 0), Double)
          Me.IncQRechazada = OFControl("QRechazada") - OFControl("QRechazada", DataRowVersion.Original)
          Me.IncQRechazadaUDProduccion = OFControl("QRechazadaUDProduccion") - OFControl("QRechazadaUDProduccion", DataRowVersion.Original)
          Me.IncQDudosa = OFControl("QDudosa") - OFControl("QDudosa", DataRowVersion.Original)
          Me.IncQDudosaUDProduccion = OFControl("QDudosaUDProduccion") - OFControl("QDudosaUDProduccion", DataRowVersion.Original)
        End If
    End Select
    Me.FechaProduccion = OFControl("FechaInicio")
    ' An empty Secuencia raises an error naming the order, quoted from NOrden, and asks the user
    ' to check that the order has a route.
    If Length(OFControl("Secuencia")) > 0 Then
      Me.Secuencia = OFControl("Secuencia")
    Else
      ApplicationService.GenerateError("Compruebe que la Orden de Fabricación | tiene alguna Ruta asociada.", Quoted(OFControl("NOrden")))
    End If
  End Sub

End Class
