' Sets up a contract form whose line grid takes its defaults from the header controls. On load it
' fills the price-type combo and the grid's price-type and state value lists from their enums,
' then sets default values for new lines. Changing the header price type or freight price updates
' the matching column default, so lines added afterwards inherit the current header values.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Bodega

Public Class BdgContrato

    Private Sub BdgContrato_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        cmbTipoPrecio.DataSource = New Engine.UI.EnumData("TipoPrecioContrato")
        cmbTipoPrecio.Value = TipoPrecioContrato.Medio
        Engine.UI.EnumData.PopulateValueList(GetType(TipoPrecioContrato), Lineas.Columns("TipoPrecio"))
        Engine.UI.EnumData.PopulateValueList(GetType(EstadoLineaContrato), Lineas.Columns("Estado"))

        LoadGridDefaultValues()
    End Sub

    ''' <summary>
    ''' New lines start pending receipt, with quantity, price, received quantity and freight all at
    ''' zero.
    ''' </summary>
    Private Sub LoadGridDefaultValues()

        Me.Lineas.Columns("TipoPrecio").DefaultValue = TipoPrecioContrato.Medio
        Me.Lineas.Columns("Cantidad").DefaultValue = 0
        Me.Lineas.Columns("Precio").DefaultValue = 0
        Me.Lineas.Columns("Estado").DefaultValue = EstadoLineaContrato.PteRecibir
        Me.Lineas.Columns("QRecibida").DefaultValue = 0
        Me.Lineas.Columns("PrecioPorte").DefaultValue = 0

    End Sub

    Private Sub cmbTipoPrecio_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipoPrecio.ValueChanged

        ' Only the column default changes, so lines already in the grid keep their own price type.
        Me.Lineas.Columns("TipoPrecio").DefaultValue = Me.cmbTipoPrecio.Value

    End Sub

    Private Sub ntbPrecioPorte_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntbPrecioPorte.ValueChanged
        ' Lines added from now on get this freight price, and existing lines are left as they are.
        Me.Lineas.Columns("PrecioPorte").DefaultValue() = Me.ntbPrecioPorte.Value
    End Sub
End Class
