' Dialog that reverses the accounting of a set of stock movement lines. The caller passes the
' lines in through LineasMovimiento before showing the form. On load they are sent to
' GetLineasDescontabilizar, and the returned table fills the grid. Accept first rejects the whole
' batch if any row lies in a closed period. Otherwise it passes that same table to Descontabilizar
' and closes with OK.
Option Compare Text

Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessEngineInterop
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Negocio

Public Class frmDescontabilizar

    Private mLineasMovimiento As List(Of Object)
    Private mApuntesDescontabilizar As DataTable

    Private Sub frmDescontabilizar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadGrids()
        End If
    End Sub

    Private Sub LoadGrids()
        Me.mApuntesDescontabilizar = ExpertisApp.ExecuteTask(Of Object(), DataTable)( _
                    AddressOf Cyrinex.Expertis.Business.Negocio.ProcesoStocks.GetLineasDescontabilizar, _
                    Me.mLineasMovimiento.ToArray)

        Me.GrdApuntes.DataSource = mApuntesDescontabilizar
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Try

            'Compruebo el estado del período (solo descontabilizamos lo no cerrado)
            Dim oRows As List(Of DataRow) = mApuntesDescontabilizar.AsEnumerable.Where(Function(a) Not a.IsNull("MesCierre") OrElse CBool(a("EjercicioCerrado") <> 0)).ToList
            If (oRows.Count > 0) Then
                ExpertisApp.GenerateMessage("Existen Movimientos contabilizados en un período cerrado. No se pueden descontabilizar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If



            Dim oData As New DataDescontabilizacion(mApuntesDescontabilizar, -1)
            Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of DataDescontabilizacion)( _
                            AddressOf Cyrinex.Expertis.Business.Financiero.ContabilizacionMovtoStocks.Descontabilizar, _
                            oData)

            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ' Any failure in the check or the reversal is shown here, and the dialog stays open
            ' without a result.
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Must be set before the form loads, because LoadGrids calls ToArray on it.
    ''' </summary>
    Public WriteOnly Property LineasMovimiento() As List(Of Object)
        Set(ByVal value As List(Of Object))
            mLineasMovimiento = value
        End Set
    End Property

End Class
