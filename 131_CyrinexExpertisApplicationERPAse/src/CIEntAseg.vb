' Shows insurer records filtered by client and insurer, and limits editing to a few risk-related
' columns. When the form loads outside the designer, it registers a grid action that opens the
' client form for the selected row. Before each query runs, the values of the client and insurer
' fields are added as equality filters.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessEngineApplication
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.General
Imports Janus.Windows.GridEX

Public Class CIEntAseg
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
    End Sub

    Protected Overridable Sub LoadGridActions()
        Me.Grid.Actions.Add("Ver Cliente", New ActionProcedure(AddressOf GrdAccion_VerCliente), ExpertisApp.GetIcon("xClientes.ico", Nothing))
    End Sub

    Protected Overridable Sub GrdAccion_VerCliente()
        ExpertisApp.OpenForm("MCLIENTE", New StringFilterItem("IDCliente", Grid.GetValue("IDCliente")), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' DesignMode is checked so the action is only registered at runtime.
    ''' </summary>
    Protected Overridable Sub CIEntAseg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadGridActions()
        End If
    End Sub

    Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Dim Key As String
        Key = e.Column.Key

        ' Option Compare Text makes this key match case-insensitive. The listed columns fall
        ' through the empty case and stay editable, while any other column has its edit cancelled.
        Select Case Key
            Case "Riesgo", "RiesgoInterno", "LimiteCapitalAsegurado", "FechaRiesgo", "IDAseguradora"

            Case Else
                e.Cancel = True

        End Select
    End Sub

    Protected Overridable Sub CIEntAseg_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' The filters take the field values each time a query runs.
        e.Filter.Add("IdCliente", FilterOperator.Equal, fwiIDCliente.Text, FilterType.String)
        e.Filter.Add("IdAseguradora", FilterOperator.Equal, fwiIDAseguradora.Value, FilterType.String)
    End Sub
End Class
