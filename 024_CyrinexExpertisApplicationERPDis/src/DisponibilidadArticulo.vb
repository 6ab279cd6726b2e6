' Collects the filter controls into a DisponibilidadInfo, runs Disponibilidad.AnalisisPorArticulo
' through ExpertisApp.ExecuteTask and binds the returned table to the grid. Rows are styled by
' their QDisponible value, and txtPendiente is reformatted after validation and emptied when the
' filter clears.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Janus.Windows.GridEX

Public Class DisponibilidadArticulo
    Inherits DisponibilidadBase

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada
        InitializeComponent()

        SetCIPrimaryObject(Grid, False)
    End Sub

    Protected Overloads Overrides Sub OnQueryExecuting(ByVal e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs)

        MyBase.OnQueryExecuting(e)

        ' If the base handler cancelled the query, nothing runs and the grid keeps its previous
        ' data.
        If e.Cancel Then Return

        Dim oPar As New DisponibilidadInfo

        oPar.IDArticulo = Me.advArticulo.Text
        oPar.IDTipo = Me.advTipo.Text
        oPar.IDFamilia = Me.advFamilia.Text
        oPar.IDSubfamilia = Me.advSubfamilia.Text
        oPar.Pendiente = Me.txtPendiente.Text
        oPar.Disponible = Me.txtDisponible.Text
        oPar.FechaHasta = Me.clbFecha.Value


        Try
            Dim dt As DataTable = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of DisponibilidadInfo, DataTable) _
              (AddressOf Cyrinex.Expertis.Business.Negocio.Disponibilidad.AnalisisPorArticulo, _
                  oPar)
            Me.Grid.DataSource = dt
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try


    End Sub

    Private Sub txtPendiente_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPendiente.Validated
        If IsNumeric(Me.txtPendiente.Text) Then
            ' At least one and at most four decimals, with the culture's group separator: 1234
            ' becomes "1,234.0". Text that is not numeric is left as typed.
            Me.txtPendiente.Text = Format(CDbl(Me.txtPendiente.Text), "#,0.0###")
        End If
    End Sub

    Private Sub _formattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' Zero gets the "Negativo" style too, so only amounts above zero show as "Positivo".
        If e.Row.Cells("QDisponible").Value <= 0 Then
            e.Row.Cells("QDisponible").FormatStyle = Me.Grid.FormatStyles("Negativo")
        Else
            e.Row.Cells("QDisponible").FormatStyle = Me.Grid.FormatStyles("Positivo")
        End If
    End Sub

    Private Sub DisponibilidadArticulo_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        Me.txtPendiente.Text = Nothing
    End Sub
End Class
