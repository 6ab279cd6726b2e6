' A dialog for creating new articles. The caller hands it a DataTable through Origen. On load,
' each row gets default values, and the table is bound to the grid. The grid's lookup searches are
' narrowed using values already entered in the current row. Accept checks every row for required
' fields before returning OK. Option Compare Text makes the string comparisons on e.Key
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Financiero

Public Class AltaArticulos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' Shared between the caller and the form. It must be set before the form loads, and after
    ''' Accept it holds the grid's table.
    ''' </summary>
    Public Origen As DataTable

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub AltaArticulos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The rows are edited in place, so the defaults end up in the caller's table.
        Dim dtArticulos As DataTable = Me.Origen
        Dim objEstadoArticulo As ArticuloEstado
        Dim dtEstadoArticulos As DataTable
        Dim oParam As Business.General.Parametro
        Dim myRow As DataRow
        Dim cIvaPorDef, cUdInterna As String

        For Each myRow In dtArticulos.Rows
            myRow("FechaAlta") = DateTime.Today
            myRow("RecalcularValoracion") = enumtaValoracionSalidas.Inicio
            myRow("CriterioValoracion") = enumtaValoracion.FIFO
            myRow("Plazo") = 0
            myRow("PlazoFabricacion") = 0
            myRow("PrecioUltimaCompraA") = 0
            myRow("FechaEstandar") = DateTime.Today

            objEstadoArticulo = New ArticuloEstado
            ' The active-state lookup runs again for every row, and only the first row returned
            ' becomes the default state.
            dtEstadoArticulos = objEstadoArticulo.Filter( _
                                        New NumberFilterItem("Activo", 1), String.Empty, "IDEstado")

            ' If there is no active state, the row's IDEstado stays as it was.
            If Not dtEstadoArticulos Is Nothing Then
                If dtEstadoArticulos.Rows.Count > 0 Then
                    myRow("IDEstado") = dtEstadoArticulos.Rows(0).Item("IDEstado")
                End If
            End If

            oParam = New Business.General.Parametro
            cIvaPorDef = oParam.TipoIva
            cUdInterna = oParam.UdMedidaPred

            ' An empty VAT parameter leaves the row's VAT type untouched rather than blanking it.
            If cIvaPorDef.Length > 0 Then
                myRow("IDTipoIVA") = cIvaPorDef
            End If

            ' A single default unit fills the internal, purchase and sales units alike.
            If cUdInterna.Length > 0 Then
                myRow("IDUdInterna") = cUdInterna
                myRow("IDUdCompra") = cUdInterna
                myRow("IDUdVenta") = cUdInterna
            End If
        Next

        Me.grxArticulos.DataSource = dtArticulos
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim myrow As DataRow
        ' Reads back the table bound to the grid, so edits made there are what the caller
        ' receives.
        Me.Origen = CType(Me.grxArticulos.DataSource, DataTable)
        For Each myrow In Me.Origen.Rows
            ' Validation stops at the first row missing any required field. The message names that
            ' field, and the dialog stays open with no result set.
            If Length(myrow("DescArticulo")) = 0 Then
                ExpertisApp.GenerateMessage("La descripción del articulo es un dato obligatorio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If Length(myrow("IdTipo")) = 0 Then
                ExpertisApp.GenerateMessage("El tipo del articulo es un dato obligatorio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If Length(myrow("IdFamilia")) = 0 Then
                ExpertisApp.GenerateMessage("La familia del articulo es un dato obligatorio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If Length(myrow("CCVenta")) = 0 Then
                ExpertisApp.GenerateMessage("La cuenta contable de venta del articulo es un dato obligatorio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

        Next
        ' Reached only when every row has a description, type, family and sales account.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' For a form shown modally, setting DialogResult is enough to close it.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Narrows lookups to consistent choices: families to the row's type, subfamilies to its type
    ''' and family, and sales accounts to today's default fiscal year.
    ''' </summary>
    Private Sub grxArticulos_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles grxArticulos.AdvSearchSetPredefinedFilter
        If e.Key = "IdFamilia" Then
            If Length(grxArticulos.Value("IdTipo")) > 0 Then
                e.Filter.Add(New StringFilterItem("IDTipo", grxArticulos.Value("IdTipo")))
            End If
        ElseIf e.Key = "IdSubFamilia" Then
            If Length(grxArticulos.Value("IdTipo")) > 0 Then
                e.Filter.Add(New StringFilterItem("IDTipo", grxArticulos.Value("IdTipo")))
            End If
            If Length(grxArticulos.Value("IdFamilia")) > 0 Then
                e.Filter.Add(New StringFilterItem("IDFamilia", grxArticulos.Value("IdFamilia")))
            End If
        ElseIf e.Key = "CCVenta" Then
            ' The default fiscal year is resolved for today's date through ExecuteTask and used as
            ' the IdEjercicio filter.
            Dim id As String = ExpertisApp.ExecuteTask(Of DateTime, String)(AddressOf EjercicioContable.Predeterminado, DateTime.Today)
            e.Filter.Add(New StringFilterItem("IdEjercicio", id))
        End If
    End Sub
End Class
