''' <summary>
''' Confirms a settlement: the lines about to be settled (Source, the checked lines of LiquidRepres)
''' summed by agent (the commission, or what is pending of it, ImpALiquidar, when settling by
''' collection). Liquidar (OK) goes on with the settlement, Cancelar drops it.
''' </summary>
Public Class frmImportesRep

    Private mSource As DataView

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>The lines to settle (IDRepresentante, DescRepresentante, ImpALiquidar).</summary>
    Public Property Source() As DataView
        Get
            Return mSource
        End Get
        Set(ByVal value As DataView)
            mSource = value
            Me.GridImportes.DataSource = ImportesPorRepresentante(value)
            Me.GridImportes.RetrieveStructure()
        End Set
    End Property

    ''' <summary>One row per agent, in the order the lines bring them: its lines and their amount.</summary>
    Private Shared Function ImportesPorRepresentante(ByVal lineas As DataView) As DataTable
        Dim dt As New DataTable("ImportesRepresentante")
        dt.Columns.Add("IDRepresentante", GetType(String))
        dt.Columns.Add("DescRepresentante", GetType(String))
        dt.Columns.Add("Lineas", GetType(Integer))
        dt.Columns.Add("Importe", GetType(Double))
        dt.PrimaryKey = New DataColumn() {dt.Columns("IDRepresentante")}
        If lineas Is Nothing Then Return dt
        Dim tieneDesc As Boolean = lineas.Table.Columns.Contains("DescRepresentante")
        For Each drv As DataRowView In lineas
            Dim id As String = Nz(drv("IDRepresentante"), String.Empty)
            Dim dr As DataRow = dt.Rows.Find(id)
            If dr Is Nothing Then
                dr = dt.Rows.Add(id, If(tieneDesc, Nz(drv("DescRepresentante"), String.Empty), String.Empty), 0, 0)
            End If
            dr("Lineas") = dr("Lineas") + 1
            dr("Importe") = dr("Importe") + Nz(drv("ImpALiquidar"), 0)
        Next
        Return dt
    End Function

End Class
