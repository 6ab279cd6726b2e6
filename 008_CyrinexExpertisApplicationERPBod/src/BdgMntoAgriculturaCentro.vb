' A search form for agricultural centres that, once loaded outside design mode, adds a grid action
' which opens the form "MC" filtered to the selected row's IDCentro. Before each query it builds
' filters from the criteria controls: equality on the centre and ROMA inscription number, and
' inclusive date ranges on acquisition and last inspection dates. Option Compare Text makes string
' comparisons here case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DatosInformes
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class BdgMntoAgriculturaCentro

#Region "Declaraciones"
    Protected cnABRIR_CENTRO As String = "Abrir Centro"
#End Region

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

    Protected Overridable Sub BdgMntoAgriculturaCentro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Skipping this in the designer keeps the grid action from being registered while the form
        ' is only being edited.
        If Not Me.DesignMode Then

            Me.LoadGridActions()


        End If


    End Sub

    Protected Overridable Sub LoadGridActions()
        'Accion del grid
        Me.Grid.Actions.Add(cnABRIR_CENTRO, AddressOf Me.AccionAbrirCentro, ExpertisApp.GetIcon("xCentroTrabajo.ico", Nothing))
    End Sub
    Protected Overridable Sub AccionAbrirCentro()
        ' Rows with an empty IDCentro do nothing.
        If Length(Me.Grid.Value("IDCentro")) > 0 Then
            Dim cnFormName As String

            cnFormName = "MC"
            ' Closing an open instance first means the form is reopened with the current row's
            ' filter each time.
            If ExpertisApp.IsFormOpen(cnFormName) Then ExpertisApp.CloseForm(cnFormName)
            ExpertisApp.OpenForm(cnFormName, New FilterItem("IDCentro", Me.Grid.Value("IDCentro")), Nothing, Nothing)
        End If
    End Sub
    Protected Overridable Sub BdgMntoAgriculturaCentro_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IDCentro", FilterOperator.Equal, Me.AdvIDCentro.Value, FilterType.String)
        e.Filter.Add("NumeroIncripcionROMA", FilterOperator.Equal, Me.txtNumInscripcionROMA.Text, FilterType.String)

        ' Each date is bounded by a pair of inclusive filters.
        e.Filter.Add("FechaAdquisicion", FilterOperator.GreaterThanOrEqual, Me.clbFechaAdquisicionDesde.Value, FilterType.Date)
        e.Filter.Add("FechaAdquisicion", FilterOperator.LessThanOrEqual, Me.clbFechaAdquisicionHasta.Value, FilterType.Date)
        e.Filter.Add("FechaUltimaInspeccion", FilterOperator.GreaterThanOrEqual, Me.clbFechaUltInspeccionDesde.Value, FilterType.Date)
        e.Filter.Add("FechaUltimaInspeccion", FilterOperator.LessThanOrEqual, Me.clbFechaUltInspeccionHasta.Value, FilterType.Date)
    End Sub
End Class
