' Grid maintenance form that fills the Informe drop-down on load with data from a business task,
' and fills the AnexoVendimia and Destino columns from enumeration value lists. It lets the
' IDInformeVendimia cell be edited only while the grid's row position is -1.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX
Imports Janus.Windows.UI.CommandBars.UICommandBar
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Bodega

Public Class BdgMntoInformeVendimia
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDInformeVendimia"
                ' Any row position other than -1 cancels the edit.
                e.Cancel = Grid.Row <> -1
        End Select
    End Sub

    Private Sub MntoTipoEtiqueta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dtInformes As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf AlbaranVentaCabecera.ObtenerDatosInformes, Nothing)
        ' The drop-down binding is left unchanged when the task returns Nothing or an empty table.
        If Not dtInformes Is Nothing AndAlso dtInformes.Rows.Count > 0 Then
            DirectCast(Grid.Columns("Informe").DropDown, Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(dtInformes, Nothing)
        End If
        EnumData.PopulateValueList("enumBdgAnexoVendimia", Grid.Columns("AnexoVendimia"))

        EnumData.PopulateValueList("enumBdgDestinoAnexoVendimia", Grid.Columns("Destino"))
    End Sub

End Class
