''' <summary>
''' The winery's closings (tbBdgCierreBodegaCabecera; 005 BdgCIDepositos' "Cierre de Bodega", BdgCICierreBodega,
''' frmFechaBorradoCierre): a closing archives, under its date and description, each wine the deposits hold
''' (the deposits with wine of the deposits' query, frmBdgCIDepositos), one row a deposit's wine.
''' </summary>
Public Class BdgCierreBodegaCabecera
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbBdgCierreBodegaCabecera"

    Public Sub New()
        MyBase.New(BdgCierreBodegaCabecera.cnEntidad)
    End Sub

    ''' <summary>The closing's date and description (005 frmConfigCierreBodega).</summary>
    <Serializable()> Public Class StCierreBodega
        Public FechaCierreBodega As Date
        Public DescCierreBodega As String
        Public Sub New(ByVal FechaCierreBodega As Date, ByVal DescCierreBodega As String)
            Me.FechaCierreBodega = FechaCierreBodega : Me.DescCierreBodega = DescCierreBodega
        End Sub
    End Class

    ''' <summary>
    ''' Archives each wine the deposits hold now (frmBdgCIDepositos' rows with Ocupacion above 0) under the closing's
    ''' date and description: its deposit, building and kind, its wine, item, lot, operation and state, and its
    ''' quantity (OcupacionUDArt).
    ''' </summary>
    <Task()> Public Shared Sub CierreBodega(ByVal data As StCierreBodega, ByVal services As ServiceProvider)
        Dim depositos As DataTable = New DataEngine().Filter("frmBdgCIDepositos", New NumberFilterItem("Ocupacion", FilterOperator.GreaterThan, 0))
        Dim cierre As New BdgCierreBodegaCabecera
        Dim dt As DataTable = cierre.AddNew()
        For Each d As DataRow In depositos.Rows
            Dim r As DataRow = dt.NewRow
            r("IDCierreBodega") = Guid.NewGuid
            r("FechaCierreBodega") = data.FechaCierreBodega : r("DescCierreBodega") = data.DescCierreBodega
            r("IDDeposito") = d("IDDeposito") : r("IDNave") = d("IDNave") : r("TipoDeposito") = d("TipoDeposito")
            r("IDVino") = d("IDVino") : r("IDArticulo") = d("IDArticulo") : r("Lote") = d("Lote")
            r("NOperacion") = d("NOperacion") : r("IDEstadoVino") = d("IDEstadoVino") : r("OcupacionUDArt") = d("Ocupacion")
            dt.Rows.Add(r)
        Next
        cierre.Update(dt)
    End Sub

    ''' <summary>Deletes the closings of the date (every row archived on that day).</summary>
    <Task()> Public Shared Sub DeleteCierre(ByVal FechaCierreBodega As Date, ByVal services As ServiceProvider)
        Dim f As New Filter
        f.Add(New DateFilterItem("FechaCierreBodega", FilterOperator.GreaterThanOrEqual, FechaCierreBodega.Date))
        f.Add(New DateFilterItem("FechaCierreBodega", FilterOperator.LessThan, FechaCierreBodega.Date.AddDays(1)))
        Dim cierre As New BdgCierreBodegaCabecera
        cierre.Delete(cierre.Filter(f))
    End Sub

End Class
