''' <summary>
''' Article master (tbMaestroArticulo). A new article needs a code and a description and its code
''' must not exist yet; the calculation tasks serve planning and production.
''' </summary>
Public Class Articulo
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbMaestroArticulo"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDArticulo")) = 0 Then ApplicationService.GenerateError("El Artículo es un dato obligatorio.")
        If Length(data("DescArticulo")) = 0 Then ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable = New Articulo().SelOnPrimaryKey(data("IDArticulo"))
            If dt.Rows.Count > 0 Then ApplicationService.GenerateError("El Artículo | ya existe.", Quoted(data("IDArticulo")))
        End If
    End Sub

    ''' <summary>Data for the manufacturing lead time of a quantity.</summary>
    <Serializable()> Public Class DatosArtCalculo
        Public IDArticulo As String
        Public IDAlmacen As String
        ''' <summary>Manufacturing lead time of one lot, in days.</summary>
        Public plazo As Double
        ''' <summary>When set, the quantity is made in whole lots of Lote.</summary>
        Public LoteMRP As Boolean
        Public Lote As Double
        ''' <summary>Units made a day; 0 when the article has no daily capacity.</summary>
        Public Capacidad As Double
        Public QFabricar As Double
    End Class

    ''' <summary>
    ''' Lead time of QFabricar: with a daily capacity, the base lead time plus the days the
    ''' quantity takes at that capacity (whole lots when LoteMRP); without one, the base lead time.
    ''' </summary>
    <Task()> Public Shared Function CalcularPlazoFabrica(ByVal data As DatosArtCalculo, ByVal services As ServiceProvider) As Double
        Dim q As Double = data.QFabricar
        If data.LoteMRP AndAlso data.Lote > 0 AndAlso q > 0 Then
            q = Math.Ceiling(q / data.Lote) * data.Lote
        End If
        If data.Capacidad > 0 AndAlso q > 0 Then
            Return data.plazo + Math.Ceiling(q / data.Capacidad)
        End If
        Return data.plazo
    End Function

    ''' <summary>Data for the factor between an article's internal unit and a second unit.</summary>
    <Serializable()> Public Class DataFactorDobleUnidad
        Public IDArticulo As String
        Public IDUdMedidaA As String
        Public IDUdMedidaB As String
        Public Sub New()
        End Sub
        Public Sub New(ByVal IDArticulo As String, ByVal IDUdMedidaA As String, ByVal IDUdMedidaB As String)
            Me.IDArticulo = IDArticulo
            Me.IDUdMedidaA = IDUdMedidaA
            Me.IDUdMedidaB = IDUdMedidaB
        End Sub
    End Class

    ''' <summary>
    ''' Factor of the article's unit pair in tbArticuloUnidadAB (either direction: the inverse when
    ''' only B-to-A is kept); 1 for the same unit, 0 when the pair is not defined.
    ''' </summary>
    <Task()> Public Shared Function FactorDobleUnidad(ByVal data As DataFactorDobleUnidad, ByVal services As ServiceProvider) As Double
        ' No second unit given: the article's second internal unit (the receipt's double unit).
        If Length(data.IDUdMedidaB) = 0 Then
            Dim dtA As DataTable = New Articulo().SelOnPrimaryKey(data.IDArticulo)
            If dtA.Rows.Count > 0 Then data.IDUdMedidaB = dtA.Rows(0)("IDUDInterna2") & String.Empty
        End If
        If Length(data.IDUdMedidaA) > 0 AndAlso data.IDUdMedidaA = data.IDUdMedidaB Then Return 1
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
        f.Add(New StringFilterItem("IDUdMedidaA", data.IDUdMedidaA))
        f.Add(New StringFilterItem("IDUdMedidaB", data.IDUdMedidaB))
        Dim dt As DataTable = New ArticuloUnidadAB().Filter(f)
        If dt.Rows.Count > 0 Then Return Nz(dt.Rows(0)("Factor"), 0)
        f = New Filter
        f.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
        f.Add(New StringFilterItem("IDUdMedidaA", data.IDUdMedidaB))
        f.Add(New StringFilterItem("IDUdMedidaB", data.IDUdMedidaA))
        dt = New ArticuloUnidadAB().Filter(f)
        If dt.Rows.Count > 0 AndAlso Nz(dt.Rows(0)("Factor"), 0) <> 0 Then Return 1 / CDbl(dt.Rows(0)("Factor"))
        Return 0
    End Function

End Class

''' <summary>An article as the rules read it (tbMaestroArticulo row).</summary>
<Serializable()> Partial Public Class ArticuloInfo
    Inherits ClassEntityInfo

    Public IDArticulo As String
    Public DescArticulo As String
    Public IDTipo As String
    Public IDFamilia As String
    Public IDSubfamilia As String
    Public IDUDInterna As String
    Public IDUDVenta As String
    Public IDUDCompra As String
    Public IDTipoIva As String
    Public PrecioEstandarA As Double
    Public PrecioEstandarB As Double
    Public GestionStock As Boolean
    Public GestionStockPorLotes As Boolean
    Public NSerieObligatorio As Boolean
    Public PlazoFabricacion As Double
    Public AplicarLoteMRP As Boolean
    Public CapacidadDiaria As Double
    Public LoteMinimo As Double
    Public Activo As Boolean
    Public IDUDInterna2 As String
    Public UDValoracion As Double
    Public Compra As Boolean
    Public Venta As Boolean
    Public Fabrica As Boolean
    Public Fantasma As Boolean
    Public Configurable As Boolean
    Public GestionPorNumeroSerie As Boolean
    Public Kit As Boolean
    Public PesoNeto As Double
    Public PesoBruto As Double

    Public Sub New()
    End Sub

    Public Sub New(ByVal data As DataRow)
        MyBase.New(data)
    End Sub

    Public Overrides Sub Fill(ByVal ParamArray PrimaryKey() As Object)
        Dim dt As DataTable = New Articulo().SelOnPrimaryKey(PrimaryKey(0))
        If dt.Rows.Count > 0 Then
            Me.Fill(dt.Rows(0))
        Else
            ApplicationService.GenerateError("El Artículo | no existe.", Quoted(PrimaryKey(0)))
        End If
    End Sub
End Class
