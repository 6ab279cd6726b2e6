' Serializable set of eight Boolean switches for a cost calculation. Every switch is True unless a
' caller changes it, and the parameterless constructor keeps all those defaults.
Option Compare Text
Option Explicit On
Option Strict On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL

<Serializable()> _
Public Class DataOpcionesCalculoCoste

  Public ActTasaCosteCentros As Boolean = True
  Public ActTasaCosteOperarios As Boolean = True
  Public ActTasaCosteMateriales As Boolean = True
  Public ActCosteEstanciaNave As Boolean = True
  Public SobreescribirEstanciaNave As Boolean = True
  Public CalcPrecioCoste As Boolean = True
  Public ActPrecioCoste As Boolean = True
  Public ActAlbaranesVenta As Boolean = True

  Public Sub New()
  End Sub

  ''' <summary>
  ''' The first five options are copied as given. The last three arrive as Integer and pass through
  ''' CBool, so 0 gives False and any other value, such as 1 or -1, gives True.
  ''' </summary>
  Public Sub New(ByVal ActTasaCosteCentros As Boolean, ByVal ActTasaCosteOperarios As Boolean, ByVal ActTasaCosteMateriales As Boolean, ByVal ActCosteEstanciaNave As Boolean, ByVal SobreescribirEstanciaNave As Boolean, ByVal CalcPrecioCoste As Integer, ByVal ActPrecioCoste As Integer, ByVal ActAlbaranesVenta As Integer)
    Me.ActTasaCosteCentros = ActTasaCosteCentros
    Me.ActTasaCosteOperarios = ActTasaCosteOperarios
    Me.ActTasaCosteMateriales = ActTasaCosteMateriales
    Me.ActCosteEstanciaNave = ActCosteEstanciaNave
    Me.SobreescribirEstanciaNave = SobreescribirEstanciaNave
    Me.CalcPrecioCoste = CBool(CalcPrecioCoste)
    Me.ActPrecioCoste = CBool(ActPrecioCoste)
    Me.ActAlbaranesVenta = CBool(ActAlbaranesVenta)
  End Sub

End Class
