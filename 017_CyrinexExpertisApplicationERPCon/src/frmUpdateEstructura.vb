' A dialog that lists characteristic-structure rows in a grid so the user can tick which ones to
' update. The caller sets IDArticulo and DataSource before showing it. Accept passes the table to
' ActualizarEstructuraCaracteristica through ExpertisApp.ExecuteTask if any row is ticked.
' Otherwise it asks whether to leave without updating. Row formatting draws an icon per TipoAccion
' and highlights rows of the current article. Option Compare Text makes that article comparison
' ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine

Public Class frmUpdateEstructura
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Dim mIDArticulo As String

    WriteOnly Property IDArticulo() As String
        Set(ByVal Value As String)
            mIDArticulo = Value
        End Set
    End Property

    WriteOnly Property DataSource() As DataTable
        Set(ByVal Value As DataTable)
            Grid.DataSource = Value
        End Set
    End Property

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        Dim dtAUX As DataTable
        dtAUX = CType(Grid.DataSource, DataTable)

        ' With no table or no rows, Accept does nothing and the dialog stays open.
        If Not IsNothing(Grid.DataSource) AndAlso dtAUX.Rows.Count > 0 Then
            Dim f As Filter
            f = New Filter
            f.Add(New BooleanFilterItem("Actualizar", True))

            Dim drAUX() As DataRow
            ' The filter is turned into an ADO.NET Select expression, so only rows whose
            ' Actualizar column is True are returned.
            drAUX = dtAUX.Select(f.Compose(New AdoFilterComposer))

            If IsNothing(drAUX) OrElse drAUX.Length = 0 Then
                ' Answering No keeps the dialog open so the user can still tick rows.
                If ExpertisApp.GenerateMessage("No ha marcado ninguna Característica para actualizar. ¿Desea salir sin actualizar?", _
                                    MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Me.Close()
                End If
            Else
                ' The whole table is sent, not just the ticked rows, so the Actualizar column goes
                ' along with the data.
                ExpertisApp.ExecuteTask(Of DataTable)(AddressOf Business.Configurador.CfgEstructuraCaracteristica.ActualizarEstructuraCaracteristica, Grid.DataSource)
                Me.Close()
            End If
        End If
    End Sub

    Private Sub cmbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancel.Click
        Me.Close()
    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' The row's TipoAccion value is used directly as the key into ImageList1 to pick the icon.
        e.Row.Cells("TipoAccion").Image = _
                    ImageList1.Images.Item(e.Row.DataRow("TipoAccion"))

        ' Because of Option Compare Text this match ignores case, so "a1" matches "A1".
        If e.Row.DataRow("IDArticulo") = mIDArticulo Then
            e.Row.RowStyle = Grid.FormatStyles("fmsArticulo")
        End If
    End Sub
End Class
