Imports Cyrinex.Expertis.Business.Obra

''' <summary>
''' A project's structure: the project and, below it, the projects whose parent it is, level by
''' level, each with its works.
''' </summary>
Public Class frmEstructuraObra
    Inherits DialogoObra

    Public ReadOnly tvwEstructura As New TreeView With {.Name = "tvwEstructura", .Dock = DockStyle.Fill}

    Public Sub New()
        MyBase.New()
        Me.Text = "Estructura del Proyecto"
        Me.ClientSize = New System.Drawing.Size(560, 420)
        btnCancelar.Visible = False
        Me.Controls.Add(tvwEstructura)
        tvwEstructura.BringToFront()
    End Sub

    Public Sub AbrirEstructuraObra(ByVal IDObra As Integer, ByVal NObra As String, ByVal DescObra As String)
        tvwEstructura.Nodes.Clear()
        PintarObra(IDObra, NObra, DescObra, tvwEstructura.Nodes, New List(Of Integer))
        tvwEstructura.ExpandAll()
        Me.ShowDialog()
    End Sub

    Private Sub PintarObra(ByVal IDObra As Integer, ByVal NObra As String, ByVal DescObra As String, ByVal nodos As TreeNodeCollection, ByVal vistos As List(Of Integer))
        vistos.Add(IDObra)
        Dim nodo As TreeNode = nodos.Add("Proyecto: " & NObra & " - " & DescObra)
        nodo.Tag = IDObra
        Dim dtTrabajos As DataTable = New ObraTrabajo().Filter(New NumberFilterItem("IDObra", IDObra), "CodTrabajo", "CodTrabajo, DescTrabajo")
        For Each dr As DataRow In dtTrabajos.Rows
            nodo.Nodes.Add("Trabajo: " & dr("CodTrabajo") & " - " & dr("DescTrabajo"))
        Next
        Dim dtHijas As DataTable = New ObraCabecera().Filter(New NumberFilterItem("IDObraPadre", IDObra), "NObra", "IDObra, NObra, DescObra")
        For Each dr As DataRow In dtHijas.Rows
            If Not vistos.Contains(CInt(dr("IDObra"))) Then PintarObra(dr("IDObra"), dr("NObra") & String.Empty, dr("DescObra") & String.Empty, nodo.Nodes, vistos)
        Next
    End Sub

End Class
