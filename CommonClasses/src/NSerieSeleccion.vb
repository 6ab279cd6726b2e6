''' <summary>
''' Lists the serial numbers (tbArticuloNSerie) that meet FilterCriteria, only those of Articulo when it
''' is given. With OrdenServicio the list is of the serials available for a service order.
''' </summary>
Public Class NSerieSeleccion

    Private mFilterCriteria As Filter
    Private mOrdenServicio As Boolean
    Private mArticulo As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>Condition on the serials listed.</summary>
    Public Property FilterCriteria() As Filter
        Get
            Return mFilterCriteria
        End Get
        Set(ByVal value As Filter)
            mFilterCriteria = value
        End Set
    End Property

    ''' <summary>True when the serials are looked up for a service order.</summary>
    Public Property OrdenServicio() As Boolean
        Get
            Return mOrdenServicio
        End Get
        Set(ByVal value As Boolean)
            mOrdenServicio = value
        End Set
    End Property

    ''' <summary>Article whose serials are listed; every article when empty.</summary>
    Public Property Articulo() As String
        Get
            Return mArticulo
        End Get
        Set(ByVal value As String)
            mArticulo = value
        End Set
    End Property

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Dim f As New Filter
        If mFilterCriteria IsNot Nothing AndAlso mFilterCriteria.Count > 0 Then f.Add(mFilterCriteria)
        If Not String.IsNullOrEmpty(mArticulo) Then f.Add(New StringFilterItem("IDArticulo", mArticulo))
        Me.Text = ExpertisApp.Traslate(If(mOrdenServicio, "Números de serie para la orden de servicio", "Números de serie"))
        lblResumen.Text = If(String.IsNullOrEmpty(mArticulo), ExpertisApp.Traslate("Todos los artículos"), ExpertisApp.Traslate("Artículo") & ": " & mArticulo)
        Dim motor As New DataEngine
        grdSeries.DataSource = motor.Filter(NSerie.cnTablaSeries, f, Nothing, "IDArticulo, NSerie")
        grdSeries.RetrieveStructure()
        grdSeries.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        grdSeries.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        grdSeries.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        NSerieSituacion.ColumnasSerie(grdSeries)
    End Sub

End Class
