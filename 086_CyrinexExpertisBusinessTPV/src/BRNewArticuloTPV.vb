' Two serializable data holders that carry an article entry (code, quantity, target entity,
' default line type and lot) together with the current and context business data, so they can be
' passed around as one object. The article-entry constructors set the target entity to
' AlbaranVenta when none is given or a negative value is given.
Imports Cyrinex.Expertis.Engine

<System.Serializable()> _
Public Class DataBusinessRulesNewArticuloTPV
    Public Current As BusinessData
    Public Context As BusinessData
    Public DatosArticuloIntro As DataArticuloIntro

    Public Sub New(ByVal datIntro As DataArticuloIntro, ByVal Current As BusinessData, ByVal Context As BusinessData)
        Me.DatosArticuloIntro = datIntro
        Me.Current = Current
        Me.Context = Context
    End Sub
End Class

<System.Serializable()> _
Public Class DataArticuloIntro
    Public Entidad As EnumEntidadArticulo
    Public Cantidad As Double
    Public CodArticulo As String
    ''' <summary>
    ''' TipoLineaPorDefecto is not set by any constructor and stays Nothing until a caller assigns
    ''' it.
    ''' </summary>
    Public TipoLineaPorDefecto As String
    Public Lote As String

    Public Sub New()
        Entidad = EnumEntidadArticulo.AlbaranVenta
    End Sub

    Public Sub New(ByVal CodArticulo As String, ByVal Cantidad As Double, ByVal Entidad As EnumEntidadArticulo)
        Me.CodArticulo = CodArticulo
        Me.Cantidad = Cantidad
        Me.Entidad = Entidad
        ' A negative entity, such as -1, becomes AlbaranVenta, while zero and positive values are
        ' kept as given.
        If Me.Entidad < 0 Then Me.Entidad = EnumEntidadArticulo.AlbaranVenta
    End Sub

    ''' <summary>
    ''' Only this overload sets Lote; with the other constructors it stays Nothing.
    ''' </summary>
    Public Sub New(ByVal CodArticulo As String, ByVal Cantidad As Double, ByVal Entidad As EnumEntidadArticulo, ByVal lote As String)
        Me.CodArticulo = CodArticulo
        Me.Cantidad = Cantidad
        Me.Entidad = Entidad
        Me.Lote = lote
        If Me.Entidad < 0 Then Me.Entidad = EnumEntidadArticulo.AlbaranVenta
    End Sub
End Class
