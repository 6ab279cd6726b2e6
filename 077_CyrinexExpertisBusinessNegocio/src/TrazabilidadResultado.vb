#Region "Directivas Imports"

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

#End Region

''' <summary>
''' Holds the origin, destination and stock tables of one traceability query; the parameterless
''' constructor leaves all three Nothing, so readers must check before use.
''' </summary>
<Serializable()> _
Public Class TrazabilidadResultado

	Private mMovimientosOrigen As DataTable
	Private mMovimientosDestino As DataTable
	Private mStockArticulos As DataTable

	''' <summary>
	''' Constructor
	''' </summary>
	Public Sub New()
	End Sub

	''' <summary>
	''' Constructor
	''' </summary>
	''' <param name="origen">Datatable de Movimientos de Origen</param>
       ''' <param name="destino">Datatable de Movimientos Destino</param>
       ''' <param name="stock">Datatable de Movimientos de Stock</param>
	Public Sub New(ByVal origen As DataTable, ByVal destino As DataTable, ByVal stock As DataTable)
		' The tables are kept by reference, so rows changed through the caller's DataTable
		' show up here too.
		mMovimientosOrigen = origen
		mMovimientosDestino = destino
		mStockArticulos = stock
	End Sub

	#Region "Propiedades"

	''' <summary>
	''' Propiedad Datatable de Movimientos de Origen
	''' </summary>
	''' <returns>Datatable de Origen</returns>
	Public Property MovimientosOrigen() As DataTable
		Get
			Return mMovimientosOrigen
		End Get
		Set(ByVal Value As DataTable)
			mMovimientosOrigen = Value
		End Set
	End Property

	''' <summary>
	''' Propiedad Datatable de Movimiento al Destino
	''' </summary>
	''' <returns>Datatable al Destino</returns>
	Public Property MovimientosDestino() As DataTable
		Get
			Return mMovimientosDestino
		End Get
		Set(ByVal Value As DataTable)
			mMovimientosDestino = Value
		End Set
	End Property

	''' <summary>
	''' Propiedad Datatable de Stock
	''' </summary>
	''' <returns>Datatable de Stock</returns>
	Public Property StockArticulos() As DataTable
		Get
			Return mStockArticulos
		End Get
		Set(ByVal Value As DataTable)
			mStockArticulos = Value
		End Set
	End Property
#End Region

End Class
