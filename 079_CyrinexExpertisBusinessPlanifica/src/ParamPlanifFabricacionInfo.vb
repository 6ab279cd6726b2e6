' Holds one user's manufacturing-planning parameters as public fields. Keyed Fill reads the row
' through ParamPlanifFabricacion.SelOnPrimaryKey and passes it to the row-based Fill. Compared
' with the purchase info, it adds PorcentajeRechazo and lacks the purchase-only include fields.
Option Compare Text
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

Public Class ParamPlanifFabricacionInfo
    Inherits ClassEntityInfo

    Public IDUsuario As Guid
    Public IncluirPrevisionesVenta As Integer
    Public IncluirOrdenesCompra As Integer
    Public IncluirProgramasVenta As Integer
    Public IncluirOfsIntermedios As Integer
    Public IncluirPedidosVenta As Integer
    Public IncluirOfs As Integer
    Public IncluirNecesidadesObra As Integer
    Public IncluirNecesidadesMantenimiento As Integer
    Public IncluirProgramasCompra As Integer
    Public IncluirProgramasCompraIntermedios As Integer
    Public AgruparOrdenesEnCurso As Integer
    Public AgruparNuevasOrdenes As Integer
    Public NumeroPrevision As String
    Public CalculoSencillo As Integer
    Public ImportarTablas As Integer
    Public FechaHasta As Date?
    Public DiasAgrupacion As Integer
    Public UltimaPlanificacion As Date?
    Public StockSeguridad As Integer
    Public ConsiderarLote As Integer
    Public Pec As Integer
    Public PorcentajeRechazo As Integer
    Public IncluirNecesidadesPT As Integer
    Public IncluirNecesidadesInt As Integer
    Public IncluirSolicitudesTransferenciaPT As Integer
    Public IncluirSolicitudesTransferenciaIntermedios As Integer


    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal data As DataRow)
        MyBase.New(data)
    End Sub

    ''' <summary>
    ''' Uses only the first key. A missing, empty or zero-length first key skips the select and
    ''' falls into the error for a user with no parameters. When rows are found, only the first one
    ''' is loaded.
    ''' </summary>
    Public Overrides Sub Fill(ParamArray PrimaryKey() As Object)
        Dim dt As DataTable = Nothing
        If Not IsNothing(PrimaryKey) AndAlso PrimaryKey.Length > 0 AndAlso Length(PrimaryKey(0)) > 0 Then
            Dim oParams As New ParamPlanifFabricacion
            dt = oParams.SelOnPrimaryKey(PrimaryKey(0))
        End If
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            ApplicationService.GenerateError("No se han especificado Parámetros de Fabricación para el usuario")
        Else
            Me.Fill(dt.Rows(0))
        End If
    End Sub

End Class
