''' <summary>
''' Shows where the serial numbers of an article are: every serial of the article (tbArticuloNSerie)
''' with its warehouse, location, state, operator and whether it is available or written off.
''' </summary>
Public Class NSerieSituacion

    Private ReadOnly mIDArticulo As String

    Public Sub New(ByVal IDArticulo As String)
        MyBase.New()
        InitializeComponent()
        mIDArticulo = IDArticulo & String.Empty
        Me.Text = ExpertisApp.Traslate("Situación de los números de serie")
        lblResumen.Text = ExpertisApp.Traslate("Artículo") & ": " & mIDArticulo
        Dim motor As New DataEngine
        Dim series As DataTable = motor.Filter(NSerie.cnTablaSeries, New StringFilterItem("IDArticulo", mIDArticulo), Nothing, "IDAlmacen, NSerie")
        grdSeries.DataSource = series
        grdSeries.RetrieveStructure()
        grdSeries.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        grdSeries.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        grdSeries.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        ColumnasSerie(grdSeries)
    End Sub

    ''' <summary>Shows the columns of a serial (number, warehouse, location, state, operator, availability).</summary>
    Friend Shared Sub ColumnasSerie(ByVal grid As Janus.Windows.GridEX.GridEX)
        For Each col As Janus.Windows.GridEX.GridEXColumn In grid.RootTable.Columns
            Select Case col.Key
                Case "NSerie"
                    col.Caption = ExpertisApp.Traslate("Nº Serie")
                Case "IDArticulo"
                    col.Caption = ExpertisApp.Traslate("Artículo")
                Case "IDAlmacen"
                    col.Caption = ExpertisApp.Traslate("Almacén")
                Case "Ubicacion"
                    col.Caption = ExpertisApp.Traslate("Ubicación")
                Case "IDEstadoActivo"
                    col.Caption = ExpertisApp.Traslate("Estado")
                Case "IDOperario"
                    col.Caption = ExpertisApp.Traslate("Operario")
                Case "Disponible", "Baja"
                Case Else
                    col.Visible = False
            End Select
        Next
    End Sub

End Class
