#Region "Directivas Imports"

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

#End Region

''' <summary>
''' Marked Serializable, so every field, including the result tables, must itself stay
''' serializable.
''' </summary>
<Serializable()> _
Public Class TrazabilidadDatos

	Private mIdArticulo As String
   Private mLote As String
	Private mIdArticuloInicial As String
	Private mIdArticuloAnterior As String
	Private mDatosTrazabilidad As TrazabilidadResultado

	''' <summary>
	''' Constructor
	''' </summary>
	''' <param name="idArticulo">Porpiedad ID Artículo</param>
   ''' <param name="lote">Propiedad Número de Lote</param>
   ''' 
	Public Sub New(ByVal idArticulo As String, ByVal lote As String)
		' All three item ids start equal to the requested item; IdArticuloInicial and
		' IdArticuloAnterior differ only after a caller sets them.
		mIdArticulo = idArticulo
     mIdArticuloInicial = idArticulo
		mLote = lote
		mIdArticuloAnterior = idArticulo
		' The result object is created once here and exposed read-only, so the three
		' Trazabilidad properties below always have an object to delegate to rather than
		' holding tables of their own.
		mDatosTrazabilidad = New TrazabilidadResultado()
	End Sub

	#Region "Propiedades"

	''' <summary>
	''' Propiedad ID Artículo
	''' </summary>
	''' <returns>Identificado del Artículo</returns>
	Public Property IdArticulo() As String
		Get
			Return mIdArticulo
		End Get
		Set(ByVal Value As String)
			mIdArticulo = Value
		End Set
	End Property


	''' <summary>
   ''' Propiedad Número de Lote
	''' </summary>
   ''' <returns>Identificador de Lote</returns>
   Public Property Lote() As String
		Get
       Return mLote
		End Get
		Set(ByVal Value As String)
       mLote = Value
		End Set
	End Property

	''' <summary>
	''' Propiedad ID Artículoe Inicial
	''' </summary>
       ''' <returns>El Artículo de Origen</returns>
	''' <remarks>En el caso de artículos kit o ensamblado es el artículo a partir del cual se 
	''' genera el nuevo artículo </remarks>
	Public Property IdArticuloInicial() As String
		Get
			Return mIdArticuloInicial
		End Get
		Set(ByVal Value As String)
			mIdArticuloInicial = Value
		End Set
	End Property

	''' <summary>
	''' Propiedad ID Artículo Anterior
	''' </summary>
	''' <returns>Identificador del Artículo</returns>
	Public Property IdArticuloAnterior() As String
		Get
			Return mIdArticuloAnterior
		End Get
		Set(ByVal Value As String)
			mIdArticuloAnterior = Value
		End Set
	End Property

	''' <summary>
	''' Propiedad Datos de Trazabilidad
	''' </summary>
	''' <returns>Resultado de la Trazabilidad</returns>
	Public ReadOnly Property DatosTrazabilidad() As TrazabilidadResultado
		Get
			Return mDatosTrazabilidad
		End Get
	End Property

	''' <summary>
	''' Propiedad Trazabilidad en Origen
	''' </summary>
	''' <returns>Datatable con la Trazabilidad desde Origen</returns>
	Public Property TrazabilidadOrigen() As DataTable
		Get
			' Returns Nothing until a table is assigned, because the result starts with no
			' tables.
			Return mDatosTrazabilidad.MovimientosOrigen
		End Get
		Set(ByVal Value As DataTable)
			mDatosTrazabilidad.MovimientosOrigen = Value
		End Set
	End Property

	''' <summary>
	''' Propiedad Trazabilidad en Destino
	''' </summary>
	''' <returns>Datatable con la Trazabilidad al Destino</returns>
	Public Property TrazabilidadDestino() As DataTable
		Get
			Return mDatosTrazabilidad.MovimientosDestino
		End Get
		Set(ByVal Value As DataTable)
			mDatosTrazabilidad.MovimientosDestino = Value
		End Set
	End Property

	''' <summary>
	''' Propiedad Trazabilidad en STOCK
	''' </summary>
       ''' <returns>Datatable con la Trazabilidad de STOCK</returns>
	Public Property TrazabilidadStock() As DataTable
		Get
			Return mDatosTrazabilidad.StockArticulos
		End Get
		Set(ByVal Value As DataTable)
			mDatosTrazabilidad.StockArticulos = Value
		End Set
	End Property
	#End Region

End Class
