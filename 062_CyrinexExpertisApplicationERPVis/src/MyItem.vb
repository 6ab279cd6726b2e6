' Base for timeline items backed by a DataRow. The shared column names are the keys that
' subclasses, O_F and Pedido use to read that row. The typed properties read their column straight
' from mRw. Carga turns the quantity still to make into execution and setup time, expressed in
' seconds through OP.ConvertASegundos.
Option Compare Text
Imports Cyrinex.Expertis.Business

Public MustInherit Class MyItem
    Inherits TimeLine.Item
    ''' <summary>
    ''' The column properties and Carga read this row directly, so it must be assigned before they
    ''' run; PedidoOpItem assigns it after calling the base constructor.
    ''' </summary>
    Public mRw As DataRow
    Public Sub New(ByVal StartDate As Date, ByVal EndDate As Date, ByVal Text As String)
        MyBase.New(StartDate, EndDate, Text)
    End Sub
    Public Sub New(ByVal StartDate As Date, ByVal EndDate As Date, ByVal Color As Color, ByVal Text As String)
        MyBase.New(StartDate, EndDate, Color, Text)
    End Sub

    ''' <summary>
    ''' O_F and Pedido also use these names to read the row of their first item.
    ''' </summary>
    Public Shared colIDArticulo As String = "IDArticulo"
    Public Shared colQFabricar As String = "QFabricar"
    Public Shared colSecuencia As String = "Secuencia"
    Public Shared colIDCentro As String = "IDCentro"
    Public Shared colCritica As String = "Critica"
    Public Shared colCiclo As String = "Ciclo"
    Public Shared colLoteCiclo As String = "LoteCiclo"
    Public Shared colTiempoCiclo As String = "TiempoCiclo"
    Public Shared colUdTiempoCiclo As String = "UdTiempoCiclo"
    Public Shared colTiempoEjecUnit As String = "TiempoEjecUnit"
    Public Shared colUdTiempoEjec As String = "UdTiempoEjec"
    Public Shared colTiempoPrep As String = "TiempoPrep"
    Public Shared colUdTiempoPrep As String = "UdTiempoPrep"
    Public Shared colTipoOperacion As String = "TipoOperacion"
    Public Shared colPlazoSub As String = "PlazoSub"
    Public Shared colUdTiempoPlazo As String = "UdTiempoPlazo"
    Public Shared colSolapePor As String = "SolapePor"
    Public Shared colSolapeLote As String = "SolapeLote"

    Public ReadOnly Property Secuencia() As Integer
        Get
            Return mRw(colSecuencia)
        End Get
    End Property
    Public ReadOnly Property IDCentro() As String
        Get
            Return mRw(colIDCentro)
        End Get
    End Property
    Public ReadOnly Property Critica() As Boolean
        Get
            Return mRw(colCritica)
        End Get
    End Property

    Public ReadOnly Property Tipo() As BusinessEnum.enumtrTipoOperacion
        Get
            Return mRw(colTipoOperacion)
        End Get
    End Property

    Public MustOverride Property Estado() As BusinessEnum.enumofEstado

    ''' <summary>
    ''' Returns objCarga untouched when nothing is pending. Setup time is charged only while no good
    ''' units exist.
    ''' </summary>
    Public Function Carga() As Carga
        Dim dblOFUnidadesBuenas As Double = 0
        Dim dblOFUnidadesPendientes As Double

        ' QBuena is optional. Without it nothing counts as produced, so the full QFabricar is
        ' pending and setup is charged.
        If mRw.Table.Columns.Contains(OPItem.colQBuena) Then dblOFUnidadesBuenas = mRw(OPItem.colQBuena)
        dblOFUnidadesPendientes = mRw(colQFabricar) - dblOFUnidadesBuenas

        Dim objCarga As Carga
        If dblOFUnidadesPendientes > 0 Then
            If mRw(colCiclo) Then
                'Si es por ciclo
                Dim lngBatches As Long = 1
                ' A LoteCiclo of zero or less leaves one batch for the whole quantity.
                If mRw(colLoteCiclo) > 0 Then
                    'Se calcula en primer lugar los ciclos completos
                    lngBatches = dblOFUnidadesPendientes \ mRw(colLoteCiclo)
                    ' A partial batch still costs a full cycle. For example, 10 pending with
                    ' LoteCiclo 4 gives 10\4 = 2 with remainder 2, so 3 batches; a 5-minute
                    ' TiempoCiclo then becomes 15 minutes, or 900 seconds.
                    If dblOFUnidadesPendientes Mod mRw(colLoteCiclo) Then lngBatches = lngBatches + 1
                End If
                objCarga.CargaEjecucion = OP.ConvertASegundos(lngBatches * mRw(colTiempoCiclo), mRw(colUdTiempoCiclo))
            Else
                objCarga.CargaEjecucion = OP.ConvertASegundos(dblOFUnidadesPendientes * mRw(colTiempoEjecUnit), mRw(colUdTiempoEjec))
            End If
            If dblOFUnidadesBuenas = 0 Then
                'Si no se lleva producida ninguna unidad
                'la carga en preparación es el total
                objCarga.CargaPreparacion = OP.ConvertASegundos(mRw(colTiempoPrep), mRw(colUdTiempoPrep))
            End If
        End If

        Return objCarga
    End Function
End Class
