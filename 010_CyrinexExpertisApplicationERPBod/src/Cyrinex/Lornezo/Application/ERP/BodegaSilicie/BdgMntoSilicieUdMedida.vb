' At load time, outside design mode, adds a grid action that opens the unit-of-measure screen and
' fills the grid's unit dropdown from the code-list business object. Each query the form runs is
' restricted to the unit entered in the advanced IDUdMedida field.
Imports Cyrinex.Expertis.Application.ERP.BodegaSilicie
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DD
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BodegaSilicie

Namespace Global.Cyrinex.Expertis.Application.ERP.BodegaSilicie
Public Class BdgMntoSilicieUdMedida

#Region " Código generado por el Diseñador de Windows Forms "

    Protected cnABRIR_UDMEDIDA As String = "Abrir Unidades de Medida"

    Protected Overridable Sub BdgMntoSilicieUdMedida_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This runs only at run time, so the designer never registers actions or queries the
        ' business layer.
        If Not Me.DesignMode Then
            LoadGridActions()

            LoadEnums()
        End If
    End Sub

    Protected Overridable Sub LoadGridActions()

        Grid.Actions.Add(cnABRIR_UDMEDIDA, New ActionProcedure(AddressOf AccionAbrirUDMedida), ExpertisApp.GetIcon("xMedida.ico", Nothing))

    End Sub

    Protected Overridable Sub LoadEnums()
        Dim objBusiness As New Cyrinex.Expertis.Business.BodegaSilicie.BdgSilicieListaCodigosLinea
        Dim dt As DataTable

        ' The filter is empty, so all code-list rows are requested; when none come back, the
        ' dropdown keeps whatever binding it already had.
        dt = objBusiness.Filter(New Cyrinex.Expertis.Engine.Filter, Nothing, Nothing)
        If dt.Rows.Count <> 0 Then
            ' The whole code table is passed to GeneralSilicie.LoadLista with the UnidMedida
            ' selector, and the returned table becomes the dropdown's source.
            Dim dtLista As DataTable = GeneralSilicie.LoadLista(dt, SilicieListaCodigos.UnidMedida)
            Grid.DropDowns("DropDownUdMedidaSilicie").SetDataBinding(dtLista, String.Empty)
        End If
    End Sub

    Protected Overridable Sub AccionAbrirUDMedida()
        GeneralSilicie.AbrirUDMedida()
    End Sub

    Protected Overridable Sub BdgMntoSilicieUdMedida_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' This equality condition is added on every query, using whatever value AdvIDUdMedida
        ' holds at that moment.
        e.Filter.Add("IDUdMedida", FilterOperator.Equal, AdvIDUdMedida.Value, FilterType.String)
    End Sub

#End Region
End Class
End Namespace
