' Maintains observation records in an editable grid. On load it fills the Entidad column's
' drop-down with entity values from a business task. Editing IDObservacion is refused once that
' cell holds text, and double-clicking grid data opens a text dialog whose result replaces
' DescObservacion. Option Compare Text makes the string comparisons below case-insensitive.
Option Compare Text
#Region " Imports "
Imports System.Math
Imports Cyrinex.Expertis.Engine.UI.CommonExceptions
Imports Cyrinex.Expertis.Engine.UI.ExpertisApp
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Expertis.Engine.UI.WinControls
Imports Cyrinex.Expertis.Engine.UI
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
#End Region

Public Class MntoObservacion
    Inherits GridMnto

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

    Private Sub MntoObservacion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim tb As DataTable = ExecuteTask(Of Object, DataTable)(AddressOf Cyrinex.Expertis.Business.Negocio.Observacion.ObtenerxEntidades, New Object)

        Dim gc As Janus.Windows.GridEX.GridEXColumn = Grid.Columns("Entidad")
        ' Entidad serves as both value and display member, so the cell stores exactly the text
        ' shown.
        gc.ValueList.PopulateValueList(tb.DefaultView, "Entidad", "Entidad")

    End Sub

    Private Sub Grid_EditingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Try
            With Grid

                Select Case e.Column.Key

                    Case "IDObservacion"
                        ' A non-blank key locks the cell unless the grid's Row is -1; blank or
                        ' Nothing keys stay editable.
                        If Grid.Value("IDObservacion") IsNot Nothing AndAlso Grid.Value("IDObservacion").ToString.Trim <> "" Then
                            e.Cancel = Not (.Row = -1)
                        End If

                End Select

            End With
        Catch ex As Exception
            ' Any error while checking cancels the edit instead of leaving it open.
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Grid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.DoubleClick

        ' MousePosition is in screen coordinates, so it is converted before hit testing.
        Dim pg As Point = Grid.PointToClient(Control.MousePosition)
        Dim gaHitTest As Janus.Windows.GridEX.GridArea = Grid.HitTest(pg.X, pg.Y)

        If gaHitTest = Janus.Windows.GridEX.GridArea.Cell Or gaHitTest = Janus.Windows.GridEX.GridArea.Data _
        Or gaHitTest = Janus.Windows.GridEX.GridArea.Address Then

            Dim f As New FormularioTexto

            ' A DBNull description leaves the dialog text unset rather than failing the String
            ' conversion.
            If Not IsDBNull(grid.GetValue("DescObservacion")) Then
                f.Texto = CType(grid.GetValue("DescObservacion"), String)
            End If

            ' Only OK writes back; on Cancel the cell is unchanged.
            If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                grid.SetValue("DescObservacion", f.Texto)
            End If
            f.Dispose()
        End If
    End Sub
End Class
