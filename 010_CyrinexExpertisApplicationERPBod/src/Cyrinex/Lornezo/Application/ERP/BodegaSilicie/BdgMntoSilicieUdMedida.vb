Imports Cyrinex.Expertis.Application.ERP.BodegaSilicie
Imports Cyrinex.Lornezo.Engine
Imports Cyrinex.Lornezo.Engine.BE
Imports Cyrinex.Lornezo.Engine.DD
Imports Cyrinex.Lornezo.Engine.UI
Imports Cyrinex.Lornezo.Business.BodegaSilicie

Namespace Global.Cyrinex.Lornezo.Application.ERP.BodegaSilicie
Public Class BdgMntoSilicieUdMedida

#Region " Código generado por el Diseñador de Windows Forms "

    Protected cnABRIR_UDMEDIDA As String = "Abrir Unidades de Medida"

    Protected Overridable Sub BdgMntoSilicieUdMedida_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Actions and lookups run only at runtime, not when the designer loads the form.
        If Not Me.DesignMode Then
            LoadGridActions()

            LoadEnums()
        End If
    End Sub

    Protected Overridable Sub LoadGridActions()

        Grid.Actions.Add(cnABRIR_UDMEDIDA, New ActionProcedure(AddressOf AccionAbrirUDMedida), LornezoApp.GetIcon("xMedida.ico", Nothing))

    End Sub

    Protected Overridable Sub LoadEnums()
        Dim objBusiness As New Cyrinex.Lornezo.Business.BodegaSilicie.BdgSilicieListaCodigosLinea
        Dim dt As DataTable

        ' An empty filter fetches every line of every list; only the unit-of-measure list goes to
        ' the dropdown.
        dt = objBusiness.Filter(New Cyrinex.Lornezo.Engine.Filter, Nothing, Nothing)
        ' With no lines the dropdown stays unbound.
        If dt.Rows.Count <> 0 Then
            Dim dtLista As DataTable = GeneralSilicie.LoadLista(dt, SilicieListaCodigos.UnidMedida)
            ' The dropdown name must match one in the grid layout.
            Grid.DropDowns("DropDownUdMedidaSilicie").SetDataBinding(dtLista, String.Empty)
        End If
    End Sub

    Protected Overridable Sub AccionAbrirUDMedida()
        GeneralSilicie.AbrirUDMedida()
    End Sub

    Protected Overridable Sub BdgMntoSilicieUdMedida_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Lornezo.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("IDUdMedida", FilterOperator.Equal, AdvIDUdMedida.Value, FilterType.String)
    End Sub

#End Region
End Class
End Namespace
