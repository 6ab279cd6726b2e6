' Shows the planning detail of one article: a header of quantities and a grid of rows from a
' planning task. Clicking a grid cell drills into that row's article and pushes the previous one
' onto the history menu. Choosing a history entry goes back to it and removes it from the menu.
' StrIDArticulo and TxtArticulo are kept equal before each reload, since both data tasks read
' TxtArticulo.Text.
Option Compare Text
Option Explicit On
Imports Cyrinex.Expertis.Business.Planificacion
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Public Class frmPlanifDetalle
    Inherits Cyrinex.Expertis.Engine.UI.FormBase
    ''' <summary>
    ''' Set by the caller before the form loads; Load copies it into TxtArticulo.
    ''' </summary>
    Public StrIDArticulo As String

    Private Sub LoadDatos()

        Me.TxtArticulo.Text = Me.StrIDArticulo
        'No Carga historico
        Me.UiCommandManager1.Commands("CmdHistorico").Commands.Clear()

    End Sub

    Private Sub CargarCabecera()

        Dim businessExample As New Cyrinex.Expertis.Business.Planificacion.AlmacenTrabajoFabricacion
        Dim dt As DataTable
        Dim intNecesidad As Double

        dt = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf AlmacenTrabajoFabricacion.ObtenerArticuloAlmacen, Me.TxtArticulo.Text)
        ' Only the first row is read; with no rows the header is left empty.
        If dt.Rows.Count = 0 Then
            Me.TxtDenominacion.Text = String.Empty
            Me.TxtBruto.Text = String.Empty
            Me.TxtNeto.Text = String.Empty
            Me.TxtStock.Text = String.Empty
            Me.TxtEnCurso.Text = String.Empty
            Me.TxtNecesidad.Text = String.Empty
            Me.TxtAComprar.Text = String.Empty
            RefreshGrid()
            Exit Sub
        End If
        Me.TxtDenominacion.Text = CStr(dt.Rows(0)("DescArticulo"))
        Me.TxtBruto.Text = CStr(dt.Rows(0)("Bruto"))
        Me.TxtNeto.Text = CStr(dt.Rows(0)("Neto"))
        Me.TxtStock.Text = CStr(dt.Rows(0)("Stock"))
        Me.TxtEnCurso.Text = CStr(dt.Rows(0)("EnCurso"))
        ' Need is Neto minus Stock, floored at zero: Neto 10 and Stock 4 give 6, while Neto 3 and
        ' Stock 5 give 0.
        intNecesidad = CDbl(IIf(dt.Rows(0)("Neto") > dt.Rows(0)("Stock"), dt.Rows(0)("Neto") - dt.Rows(0)("Stock"), 0))
        Me.TxtNecesidad.Text = CStr(intNecesidad)
        ' Amount to buy is need minus EnCurso, floored at zero: need 6 and EnCurso 2 give 4.
        Me.TxtAComprar.Text = CStr(IIf(intNecesidad > dt.Rows(0)("EnCurso"), intNecesidad - dt.Rows(0)("EnCurso"), 0))
        RefreshGrid()

    End Sub

    Private Sub RefreshGrid()

        Dim businessExample As New PlanificacionFabricacion

        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf PlanificacionFabricacion.GetPlanifFabArticuloDetalle, Me.TxtArticulo.Text)
        With Me.GridEstructura
            ' Pending grid edits are committed before the data source is replaced.
            If .DataChanged Then .Update()
            .DataSource = dt
        End With

    End Sub

    Private Sub CargarArticulo()

        ' Relies on RefreshGrid having already bound a DataTable to the grid.
        Dim dt As DataTable = CType(Me.GridEstructura.DataSource, DataTable)
        If dt.Rows.Count > 0 Then
            Dim blnExiste As Boolean = False
            ' Looks for the current article among the history entries by command key.
            For Each cm As Janus.Windows.UI.CommandBars.UICommand In Me.UiCommandManager1.Commands("CmdHistorico").Commands
                If cm.Key = Me.StrIDArticulo Then
                    blnExiste = True
                End If
            Next
            ' If the current article is already in the history, nothing happens, not even the
            ' drill-down.
            If Not blnExiste Then
                'no se añade repetidos
                Dim cmDetalle As New Janus.Windows.UI.CommandBars.UICommand
                cmDetalle.Key = Me.StrIDArticulo
                cmDetalle.Text = "Artículo: " & Me.StrIDArticulo
                cmDetalle.CommandType = Janus.Windows.UI.CommandBars.CommandType.Menu
                cmDetalle.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.TextImage
                Me.UiCommandManager1.Commands("CmdHistorico").Commands.Add(cmDetalle)
                ' Reads IDArticulo from the grid's current row, which is the clicked row.
                Me.StrIDArticulo = CStr(Me.GridEstructura.GetValue("IDArticulo"))
                Me.TxtArticulo.Text = CStr(Me.GridEstructura.GetValue("IDArticulo"))
                CargarCabecera()

            End If

        End If

    End Sub

    Private Sub VolveraArticulo(ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)

        ' The history parent command has this key, so only its child entries trigger navigation.
        If e.Command.Key <> "CmdHistorico" Then
            Me.StrIDArticulo = e.Command.Key
            Me.TxtArticulo.Text = Me.StrIDArticulo
            CargarCabecera()
            Me.CmdBArticulos.Commands("CmdHistorico").Commands.Remove(e.Command)
        End If


    End Sub

    Private Sub FrmPlanifDetalle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadDatos()
        CargarCabecera()

    End Sub


    Private Sub CmdBArticulos_CommandClick(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CmdBArticulos.CommandClick
        VolveraArticulo(e)
    End Sub


    Private Sub GridEstructura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridEstructura.Click

        ' Only clicks on data cells drill down; clicks on headers or empty areas are ignored.
        If Me.GridEstructura.HitTest = Janus.Windows.GridEX.GridArea.Cell Then
            CargarArticulo()
        End If

    End Sub

    Private Sub TxtArticulo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtArticulo.Validated
        ' Leaving the article box after editing it reloads the header and grid for the typed code.
        Me.StrIDArticulo = Me.TxtArticulo.Text
        CargarCabecera()
    End Sub

End Class
