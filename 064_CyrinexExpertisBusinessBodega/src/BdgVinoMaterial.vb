''' <summary>
''' The materials and costs charged to a wine (tbBdgVinoMaterial, keyed by IDVinoMaterial): an item
''' (IDArticulo) on a date, its quantity and unit cost; a harvest's processing cost names its harvest (Vendimia).
''' </summary>
Public Class BdgVinoMaterial
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgVinoMaterial"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    <Serializable()> Public Class StCrearCosteVendimiaVino
        Public Fecha As Date
        Public IDArticulo As String
        Public CosteUnitario As Double
        Public Vendimia As String
        Public IDVino As Guid
        Public Sub New(ByVal Fecha As Date, ByVal IDArticulo As String, ByVal CosteUnitario As Double, ByVal Vendimia As String, ByVal IDVino As Guid)
            Me.Fecha = Fecha
            Me.IDArticulo = IDArticulo
            Me.CosteUnitario = CosteUnitario
            Me.Vendimia = Vendimia
            Me.IDVino = IDVino
        End Sub
    End Class

    ''' <summary>
    ''' Charges the harvest's processing cost to the wine: a line of the item for the quantity of the wine
    ''' the deposits hold, at the unit cost given, dated and marked with its harvest; returns the line.
    ''' </summary>
    <Task()> Public Shared Function CrearCosteVendimiaVino(ByVal data As StCrearCosteVendimiaVino, ByVal services As ServiceProvider) As DataTable
        Dim bm As New BdgVinoMaterial
        Dim dt As DataTable = bm.AddNewForm
        Dim r As DataRow = dt.Rows(0)
        r("IDVinoMaterial") = Guid.NewGuid
        r("IDVino") = data.IDVino
        r("IDArticulo") = data.IDArticulo
        r("Fecha") = data.Fecha
        r("Cantidad") = BdgExplosionVino.CantidadVino(data.IDVino)
        r("Precio") = data.CosteUnitario
        r("Vendimia") = data.Vendimia
        Return bm.Update(dt)
    End Function

End Class
