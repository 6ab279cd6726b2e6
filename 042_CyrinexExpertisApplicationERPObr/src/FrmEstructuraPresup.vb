''' <summary>
''' A budget's structure (MntoObraPresup, "Estructura Presupuesto"): its works as a tree, each below
''' its parent work in sequence order, with its quantity and sale amount.
''' </summary>
Public Class FrmEstructuraPresup
    Inherits System.Windows.Forms.Form

    Friend tvwEstructura As New TreeView

    Public Sub New()
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(640, 480)
        tvwEstructura.Name = "tvwEstructura"
        tvwEstructura.Dock = DockStyle.Fill
        Me.Controls.Add(tvwEstructura)
    End Sub

    Public Sub AbrirEstructuraPresupuesto(ByVal IDPresup As Integer, ByVal NumPresup As String, ByVal RevPresup As String, ByVal DescPresup As String)
        Me.Text = "Estructura del Presupuesto " & NumPresup & " / " & RevPresup & " " & DescPresup
        Dim dt As DataTable = New DataEngine().Filter("vFrmObraPresupTrabajos", New NumberFilterItem("IDPresup", IDPresup), Nothing, "Secuencia", False, False)
        Dim raiz As TreeNode = tvwEstructura.Nodes.Add(NumPresup & " / " & RevPresup & " " & DescPresup)
        Nodos(dt, DBNull.Value, raiz)
        tvwEstructura.ExpandAll()
        Me.Show()
    End Sub

    Private Sub Nodos(ByVal dt As DataTable, ByVal IDPadre As Object, ByVal nodo As TreeNode)
        For Each dr As DataRow In dt.Rows
            If (IsDBNull(IDPadre) AndAlso dr.IsNull("IDTrabajoPresupPadre")) OrElse (Not IsDBNull(IDPadre) AndAlso Not dr.IsNull("IDTrabajoPresupPadre") AndAlso CInt(dr("IDTrabajoPresupPadre")) = CInt(IDPadre)) Then
                Dim hijo As TreeNode = nodo.Nodes.Add(dr("CodTrabajo") & " - " & dr("DescTrabajo") & "   Ctd: " & Format(Nz(dr("QPresup"), 0), "#,##0.00") & "  Importe: " & Format(Nz(dr("ImpPresupQTrabajoVentaA"), 0), "#,##0.00"))
                Nodos(dt, dr("IDTrabajoPresup"), hijo)
            End If
        Next
    End Sub

End Class
