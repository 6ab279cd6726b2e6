' Grid maintenance for VAT types, tied to the default accounting year. On load, LoadERPData stores
' that year in strEjerActual, binds the Tipo drop-down to the enumTipoIVA enum view, and loads
' tbMaestroTipoIva with no filter. The stored year then limits the account look-ups, validates the
' accounts before a row is updated, and is passed as context on business calls for this entity.
' After each record update the whole table is saved as "TipoIVA" and the grid is requeried; a
' cancelled record is also requeried.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE

Public Class MntoTipoIva
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    Private strEjerActual As String

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDTipoIva"
                ' IDTipoIva can only be typed while Grid.Row is -1; on any other row the edit is
                ' cancelled, so existing keys stay unchanged.
                e.Cancel = Not (Me.Grid.Row = -1)
        End Select
    End Sub

    Private Sub Grid_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles Grid.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "CCRepercutido", "CCSoportado"
                ' Both account look-ups offer only auxiliary accounts of the year in
                ' strEjerActual.
                e.Filter.Add(New Cyrinex.Expertis.Engine.StringFilterItem("IDEjercicio", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.strEjerActual))
                e.Filter.Add(New Cyrinex.Expertis.Engine.BooleanFilterItem("Auxiliar", Cyrinex.Expertis.Engine.FilterOperator.Equal, True))
        End Select
    End Sub

    Private Sub Grid_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.UpdatingRecord
        Dim objAPC As Cyrinex.Expertis.Application.ERP.CommonClasses.AltaPlanContable
        With Me.Grid
            objAPC = New Cyrinex.Expertis.Application.ERP.CommonClasses.AltaPlanContable
            ' Empty accounts are not checked. Results are combined with Or, so an invalid
            ' CCSoportado (Cancel True) stays cancelled even when CCRepercutido is valid: True Or
            ' False gives True.
            If Length(.Value("CCSoportado")) > 0 Then
                e.Cancel = Not objAPC.ValidaCuentaContable(.Value("CCSoportado"), Me.strEjerActual, "", False, "")
            End If
            If Length(.Value("CCRepercutido")) > 0 Then
                e.Cancel = e.Cancel Or Not objAPC.ValidaCuentaContable(.Value("CCRepercutido"), Me.strEjerActual, "", False, "")
            End If
        End With
    End Sub

    Private Sub MntoTipoIva_BusinessCalling(ByVal sender As Object, ByVal e As Engine.UI.BusinessCallingEventArgs) Handles Me.BusinessCalling
        ' The context is cleared on every call, so only calls for this form's own entity carry
        ' IDEjercicio; calls for other entities go out with an empty context.
        e.Data.Context.Clear()
        Select Case e.EntityName
            Case Me.EntityName
                e.Data.Context("IDEjercicio") = Me.strEjerActual
        End Select
    End Sub

    Private Sub MntoTipoIva_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadERPData()
    End Sub

    Private Sub LoadERPData()
        ' The year must be set before the grid is used, because the filters, validation and
        ' business context all read strEjerActual.
        Me.strEjerActual = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf Cyrinex.Expertis.Business.Financiero.EjercicioContable.Predeterminado, Nothing)

        Dim dv As DataView

        dv = Expertis.Engine.UI.EnumData.EnumView("enumTipoIVA")
        CType(Me.Grid.Columns("Tipo").DropDown, Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(dv, Nothing)

        Dim objBusinessObject As DataEngine
        Dim tbBase As DataTable

        objBusinessObject = New DataEngine
        tbBase = objBusinessObject.Filter("tbMaestroTipoIva", CType(Nothing, IFilter), Nothing, Nothing, False, False)

        BindEditEvents(tbBase)
        Me.Grid.DataSource = tbBase
    End Sub

    Private Sub MntoTipoIva_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating
        Dim tbBase As DataTable = Me.Grid.DataSource
        Dim objFicheros As Cyrinex.Expertis.Business.Ficheros.FicherosModelo

        objFicheros = New Cyrinex.Expertis.Business.Ficheros.FicherosModelo
        ' The whole bound table, not just the edited row, is passed to ActualizarDatosEntidad
        ' under the name "TipoIVA". Requery then reloads the grid.
        tbBase.TableName = "TipoIVA"
        ExpertisApp.ExecuteTask(Of DataTable)(AddressOf Cyrinex.Expertis.Business.Ficheros.FicherosModelo.ActualizarDatosEntidad, tbBase)
        Me.Requery.InvokeOnClick()
    End Sub

    Private Sub MntoTipoIva_RecordCanceled(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordCanceled
        ' Cancelling requeries the grid the same way a save does.
        Me.Requery.InvokeOnClick()
    End Sub
End Class
