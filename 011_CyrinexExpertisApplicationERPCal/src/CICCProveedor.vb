' Works as a query form over supplier homologation data: on load it fills the homologable combo
' and adds a grid action that opens the supplier form for the selected row. Before each query
' runs, it turns the filter controls into filter conditions. Clearing the filter puts the date and
' combo back to their starting values. Clicking the certificate icon column lets the user edit the
' row's certificate number in a text dialog.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class CICCProveedor
    Inherits CIMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Load"

    Private Sub CICCProveedor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combo must be filled before its default value is set and before any query reads it.
        LoadEnumDatos()
        LoadGridActions()
    End Sub

    Private Sub LoadEnumDatos()
        Me.CmbHomologable.DataSource = EnumData.EnumView("enumBoolean")
        ' The same value is set again when the filter is cleared, so the form starts and resets in
        ' the same state.
        Me.CmbHomologable.Value = 2
    End Sub


#End Region

#Region "Inicializar Grid"

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Proveedor", AddressOf AccionAbrirProveedor, ExpertisApp.GetIcon("xProveedores.ico", Nothing))
    End Sub

#End Region

#Region "Acciones"

    Private Sub AccionAbrirProveedor()
        ' The filter uses the IDProveedor of the grid's current row, so the action acts on
        ' whichever row is selected.
        ExpertisApp.OpenForm("MPROV", New StringFilterItem("IDProveedor", FilterOperator.Equal, Me.Grid.GetValue("IDProveedor")), Nothing, Nothing)
    End Sub
#End Region

#Region "Eventos "

    Private Sub CIProveedorAuditoria_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) _
                Handles Me.QueryExecuting
        e.Filter.Add("FechaValidezHomologacion", FilterOperator.GreaterThanOrEqual, Me.ClbFechaValidezHomologacion.Value, FilterType.DateTime)
        e.Filter.Add("IDReferencial", FilterOperator.Equal, Me.AdvReferencial.Value, FilterType.String)
        e.Filter.Add("IDProveedor", FilterOperator.Equal, Me.AdvProveedor.Value, FilterType.String)
        ' Only Cierto or Falso add a Homologable condition, and any other combo value leaves that
        ' column unfiltered.
        Select Case Me.CmbHomologable.Value
            Case enumBoolean.Cierto
                e.Filter.Add("Homologable", FilterOperator.Equal, True)
            Case enumBoolean.Falso
                e.Filter.Add("Homologable", FilterOperator.Equal, False)
        End Select
    End Sub

    Private Sub CICCProveedor_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles Me.FilterCleared
        Me.ClbFechaValidezHomologacion.Value = Nothing
        Me.ClbFechaValidezHomologacion.Text = String.Empty
        Me.CmbHomologable.Value = 2
    End Sub

    Private Sub Grid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid.Click
        Select Case Me.Grid.HitTest()

            ' Clicks on headers or other grid areas are ignored.
            Case Janus.Windows.GridEX.GridArea.Cell, Janus.Windows.GridEX.GridArea.Row
                Dim col As Janus.Windows.GridEX.GridEXColumn
                col = Me.Grid.ColumnFromPoint()
                If Not IsNothing(col) Then
                    ' Option Compare Text makes this key match case-insensitive.
                    Select Case col.Key
                        Case "IconoCertificado"
                            ' The starting value is kept for the later comparison, and appending
                            ' String.Empty turns a missing value into an empty string.
                            Dim strTemp = CStr(Grid.GetValue("NCertificado") & String.Empty)
                            Dim frmTexto As New FormularioTexto
                            frmTexto.Text = CStr(Me.Grid.Columns("NCertificado").Caption)
                            frmTexto.Texto = CStr(Grid.GetValue("NCertificado") & String.Empty)

                            If frmTexto.ShowDialog() = DialogResult.OK Then
                                ' The ordinal comparison means a change in letter case alone still
                                ' counts as an edit and is written back.
                                If Not String.Equals(frmTexto.Texto & String.Empty, strTemp, System.StringComparison.Ordinal) Then
                                    Grid.SetValue("NCertificado", frmTexto.Texto & String.Empty)
                                End If
                            End If
                            ' The dialog is disposed whether or not the user confirmed.
                            frmTexto.Dispose()
                    End Select
                End If
        End Select
    End Sub

#End Region


End Class
