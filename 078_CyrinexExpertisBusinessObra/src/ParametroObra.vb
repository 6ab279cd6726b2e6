' Gives read-only, lazily loaded access to application parameters used by project code. Each
' property keeps a private backing field that starts as Nothing. On first read it creates a
' Business.General.Parametro, copies one value from it, and returns the cached field on later
' reads. The cache belongs to the ParametroObra instance, so a new instance reads the parameters
' again. Properties never share a Parametro object, so each first read creates its own.
Option Compare Text

Public Class ParametroObra

	''' <summary>
	''' Nothing means not yet loaded. If Parametro returns Nothing, the field stays Nothing and the
	''' next read queries again.
	''' </summary>
	Private mstrMonedaPredeterminada As String
	Public ReadOnly Property MonedaPredeterminada() As String
		Get
			' The check and assignment are not synchronized, so two concurrent first reads may
			' each create a Parametro.
			If mstrMonedaPredeterminada Is Nothing Then
				Dim objRParametro As New Business.General.Parametro
				mstrMonedaPredeterminada = objRParametro.MonedaPred
			End If
			Return mstrMonedaPredeterminada
		End Get
	End Property

	Private mstrArticuloFacturacionProyectos As String
	Public ReadOnly Property ArticuloFacturacionProyectos() As String
		Get
			If mstrArticuloFacturacionProyectos Is Nothing Then
				Dim objRParametro As New Business.General.Parametro
				mstrArticuloFacturacionProyectos = objRParametro.ArticuloFacturacionProyectos
			End If
			Return mstrArticuloFacturacionProyectos
		End Get
	End Property

	Private mstrCentroGestionPredeterminado As String
	Public ReadOnly Property CentroGestionPredeterminado() As String
		Get
			If mstrCentroGestionPredeterminado Is Nothing Then
				Dim objRParametro As New Business.General.Parametro
				' Read from CGestionPredet, whose name differs from the property name.
				mstrCentroGestionPredeterminado = objRParametro.CGestionPredet
			End If
			Return mstrCentroGestionPredeterminado
		End Get
	End Property

	Private mstrBC3MaterialPredeterminado As String
	Public ReadOnly Property BC3MaterialPredeterminado() As String
		Get
			If mstrBC3MaterialPredeterminado Is Nothing Then
				Dim objRParametro As New Business.General.Parametro
				mstrBC3MaterialPredeterminado = objRParametro.BC3MaterialPredeterminado
			End If
			Return mstrBC3MaterialPredeterminado
		End Get
	End Property

	Private mstrBC3MODPredeterminado As String
	Public ReadOnly Property BC3MODPredeterminado() As String
		Get
			If mstrBC3MODPredeterminado Is Nothing Then
				Dim objRParametro As New Business.General.Parametro
				mstrBC3MODPredeterminado = objRParametro.BC3MODPredeterminado
			End If
			Return mstrBC3MODPredeterminado
		End Get
	End Property

	Private mstrBC3CentroPredeterminado As String
	Public ReadOnly Property BC3CentroPredeterminado() As String
		Get
			If mstrBC3CentroPredeterminado Is Nothing Then
				Dim objRParametro As New Business.General.Parametro
				mstrBC3CentroPredeterminado = objRParametro.BC3CentroPredeterminado
			End If
			Return mstrBC3CentroPredeterminado
		End Get
	End Property

	Private mstrUDMedidaPredeterminada As String
	Public ReadOnly Property UDMedidaPredeterminada() As String
		Get
			If mstrUDMedidaPredeterminada Is Nothing Then
				Dim objRParametro As New Business.General.Parametro
				' Copied from UdMedidaPred, whose name differs from the property name.
				mstrUDMedidaPredeterminada = objRParametro.UdMedidaPred
			End If
			Return mstrUDMedidaPredeterminada
		End Get
	End Property

	Private mstrAlmacenPredeterminado As String
	Public ReadOnly Property AlmacenPredeterminado() As String
		Get
			If mstrAlmacenPredeterminado Is Nothing Then
				Dim objRParametro As New Business.General.Parametro
				mstrAlmacenPredeterminado = objRParametro.AlmacenPredeterminado
			End If
			Return mstrAlmacenPredeterminado
		End Get
	End Property

	Private mstrTipoAlbaranDeDeposito As String
	Public ReadOnly Property TipoAlbaranDeDeposito() As String
		Get
			If mstrTipoAlbaranDeDeposito Is Nothing Then
				Dim objRParametro As New Business.General.Parametro
				mstrTipoAlbaranDeDeposito = objRParametro.TipoAlbaranDeDeposito
			End If
			Return mstrTipoAlbaranDeDeposito
		End Get
	End Property

	''' <summary>
	''' Nullable so that a loaded False can be told apart from not yet loaded. A plain Boolean would
	''' start as False and look already loaded.
	''' </summary>
	Private mblnAplicarMultinivelEnObras As Boolean?
	Public ReadOnly Property AplicarMultinivelEnObras() As Boolean
		Get
			If mblnAplicarMultinivelEnObras Is Nothing Then
				Dim objRParametro As New Business.General.Parametro
				' Once this assignment stores a value, later reads skip the lookup whether the
				' setting is True or False.
				mblnAplicarMultinivelEnObras = objRParametro.AplicarMultinivelEnObras
			End If
			Return mblnAplicarMultinivelEnObras
		End Get
	End Property

	''' <summary>
	''' Same nullable caching pattern as AplicarMultinivelEnObras.
	''' </summary>
	Private mblnGestionConstructoras As Boolean?
	Public ReadOnly Property GestionConstructoras() As Boolean
		Get
			If mblnGestionConstructoras Is Nothing Then
				Dim objRParametro As New Business.General.Parametro
				mblnGestionConstructoras = objRParametro.GestionConstructoras
			End If
			Return mblnGestionConstructoras
		End Get
	End Property

	''' <summary>
	''' Only Nothing triggers a lookup, so an empty string returned by Parametro counts as loaded
	''' and is cached.
	''' </summary>
	Private mstrCCVenta As String
	Public ReadOnly Property CCVenta() As String
		Get
			If mstrCCVenta Is Nothing Then
				Dim objRParametro As New Business.General.Parametro
				mstrCCVenta = objRParametro.CCVenta
			End If
			Return mstrCCVenta
		End Get
	End Property

	Private mstrCCCompra As String
	Public ReadOnly Property CCCompra() As String
		Get
			If mstrCCCompra Is Nothing Then
				Dim objRParametro As New Business.General.Parametro
				mstrCCCompra = objRParametro.CCCompra
			End If
			Return mstrCCCompra
		End Get
	End Property

       Private mTrabajoPredeterminado As String
       Public ReadOnly Property TrabajoPredeterminado() As String
           Get
               If mTrabajoPredeterminado Is Nothing Then
                   Dim objRParametro As New Business.General.Parametro
                   ' Read from TrabajoTareaPredefinida, so the property name and its source member
                   ' differ here.
                   mTrabajoPredeterminado = objRParametro.TrabajoTareaPredefinida
               End If
               Return mTrabajoPredeterminado
           End Get
       End Property
End Class
