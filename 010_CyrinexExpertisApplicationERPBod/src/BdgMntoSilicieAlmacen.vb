' At runtime the form adds one grid action, labelled by cnABRIR_ALMACEN, that calls
' GeneralSilicie.AbrirAlmacen. Each query is filtered by the AdvIDAlmacen and txtIDCAE values, and
' rows carrying an IDCAE are drawn with FormatStyleSYNOLOR.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports System.Windows.Forms


Public Class BdgMntoSilicieAlmacen
    Protected cnABRIR_ALMACEN As String = "Abrir Almacén"

    Protected Overridable Sub BdgMntoSilicieAlmacen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The DesignMode check keeps the action from being registered while the form is open in
        ' the designer.
        If Not Me.DesignMode Then LoadGridActions()
    End Sub
    Protected Overridable Sub LoadGridActions()
        Me.Grid.Actions.Add(Me.cnABRIR_ALMACEN, New Engine.UI.ActionProcedure(AddressOf Me.AccionAbrirAlmacen), ExpertisApp.GetIcon("xMenuLogistico.ico"))
    End Sub
    Protected Overridable Sub AccionAbrirAlmacen()
        ' AbrirAlmacen takes no argument, so no value from the selected grid row is passed from
        ' here.
        Cyrinex.Expertis.Application.ERP.BodegaSilicie.GeneralSilicie.AbrirAlmacen()
    End Sub
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' Rows with a non-empty IDCAE get FormatStyleSYNOLOR. The Else branch clears the style, so a
        ' row without IDCAE never keeps it from an earlier pass.
        If Engine.Global.Length(e.Row.Cells("IDCAE").Value) > 0 Then
            e.Row.RowStyle = Me.Grid.FormatStyles("FormatStyleSYNOLOR")
        Else
            e.Row.RowStyle = Nothing
        End If
    End Sub
    Protected Overridable Sub BdgMntoSilicieAlmacen_QueryExecuting(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Both filters compare for equality as strings, using the control values exactly as they
        ' stand when the query runs.
        e.Filter.Add("IDAlmacen", FilterOperator.Equal, Me.AdvIDAlmacen.Value, FilterType.String)
        e.Filter.Add("IDCAE", FilterOperator.Equal, Me.txtIDCAE.Text, FilterType.String)
    End Sub
End Class
