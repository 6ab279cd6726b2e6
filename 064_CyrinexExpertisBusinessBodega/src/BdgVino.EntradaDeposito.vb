Partial Public Class BdgVino

    ''' <summary>Must entering a deposit: the deposit, the wine's item and lot, the quantity.</summary>
    <Serializable()> Public Class StEntradaDeposito
        Public IDDeposito As String
        Public IDArticulo As String
        Public Lote As String
        Public Cantidad As Double
        Public Sub New(ByVal IDDeposito As String, ByVal IDArticulo As String, ByVal Lote As String, ByVal Cantidad As Double)
            Me.IDDeposito = IDDeposito
            Me.IDArticulo = IDArticulo
            Me.Lote = Lote
            Me.Cantidad = Cantidad
        End Sub
    End Class

    ''' <summary>
    ''' A new wine of the item and lot, standing in the deposit with the quantity
    ''' (tbBdgDepositoVino); the deposit's occupancy grows by it. Returns the wine's id.
    ''' </summary>
    <Task()> Public Shared Function EntradaEnDeposito(ByVal data As StEntradaDeposito, ByVal services As ServiceProvider) As Guid
        Dim dtDep As DataTable = New BdgDeposito().SelOnPrimaryKey(data.IDDeposito)
        If dtDep.Rows.Count = 0 Then ApplicationService.GenerateError("El depósito | no existe.", data.IDDeposito)
        Dim vino As New BdgVino
        Dim dtVino As DataTable = vino.AddNewForm()
        Dim idVino As Guid = Guid.NewGuid
        dtVino.Rows(0)("IDVino") = idVino
        dtVino.Rows(0)("IDArticulo") = data.IDArticulo
        dtVino.Rows(0)("Lote") = data.Lote
        BusinessHelper.UpdateTable(GetType(BdgVino).Name, dtVino)
        Dim dv As New BdgDepositoVino
        Dim dtDV As DataTable = dv.AddNewForm()
        dtDV.Rows(0)("IDDeposito") = data.IDDeposito
        dtDV.Rows(0)("IDVino") = idVino
        dtDV.Rows(0)("Cantidad") = data.Cantidad
        BusinessHelper.UpdateTable(GetType(BdgDepositoVino).Name, dtDV)
        dtDep.Rows(0)("Ocupacion") = CDbl(Nz(dtDep.Rows(0)("Ocupacion"), 0)) + data.Cantidad
        BusinessHelper.UpdateTable(GetType(BdgDeposito).Name, dtDep)
        Return idVino
    End Function

    ''' <summary>The wine an intake put in the deposit taken out again: its stay and the wine go, the deposit's occupancy falls by its quantity.</summary>
    Public Shared Sub SalidaDeDeposito(ByVal data As StEntradaDeposito, ByVal IDVino As Guid, ByVal services As ServiceProvider)
        Dim dv As New BdgDepositoVino
        Dim dtDV As DataTable = dv.SelOnPrimaryKey(data.IDDeposito, IDVino)
        If dtDV.Rows.Count > 0 Then dv.Delete(dtDV)
        Dim vino As New BdgVino
        Dim dtVino As DataTable = vino.SelOnPrimaryKey(IDVino)
        If dtVino.Rows.Count > 0 Then vino.Delete(dtVino)
        Dim dtDep As DataTable = New BdgDeposito().SelOnPrimaryKey(data.IDDeposito)
        If dtDep.Rows.Count = 0 Then Exit Sub
        dtDep.Rows(0)("Ocupacion") = CDbl(Nz(dtDep.Rows(0)("Ocupacion"), 0)) - data.Cantidad
        BusinessHelper.UpdateTable(GetType(BdgDeposito).Name, dtDep)
    End Sub

    ''' <summary>Whether an item may be a wine's: it exists and is marked as a wine item (Vino).</summary>
    <Task()> Public Shared Function ValidarArticuloVino(ByVal IDArticulo As String, ByVal services As ServiceProvider) As Boolean
        If Length(IDArticulo) = 0 Then Return False
        Dim dt As DataTable = New Articulo().SelOnPrimaryKey(IDArticulo)
        If dt.Rows.Count = 0 Then Return False
        If dt.Columns.Contains("Vino") Then Return CBool(Nz(dt.Rows(0)("Vino"), False))
        Return True
    End Function
End Class
