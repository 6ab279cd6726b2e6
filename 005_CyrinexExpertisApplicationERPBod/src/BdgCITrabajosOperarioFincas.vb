' Query form for work records by operator across farms and projects. On QueryExecuting it turns
' the advanced-search controls into a filter, and on FilterCleared it resets the date and farm
' selectors. On load it adds grid actions that open the project and operator forms filtered by the
' current row. Clicking a BtnParte cell shows the row's part description as read-only text, and a
' right-click hides the operator action on rows with no operator. Option Compare Text makes string
' comparisons here, such as the Select Case on column keys, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.Validations
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class BdgCITrabajosOperarioFincas

    Inherits CIMnto

#Region " Constantes "

    ''' <summary>
    ''' Shared by the action registration and the right-click handler, which looks the command up by
    ''' this caption, so the two stay in step.
    ''' </summary>
    Private Const cnABRIROPERARIO As String = "Abrir Operario"

#End Region

#Region "Constructor y Destructor"

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

    End Sub

#End Region

#Region "Eventos"
    Private Sub BdgCITrabajosOperarioFincas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid actions are registered once, when the form loads.
        Me.LoadGridActions()
    End Sub

#End Region

#Region "Acciones/Clics"
    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Proyecto", New ActionProcedure(AddressOf AccionAbrirObra), ExpertisApp.GetIcon("xProyectos.ico", Nothing))
        Me.Grid.Actions.Add(cnABRIROPERARIO, New ActionProcedure(AddressOf AccionAbrirOperario), ExpertisApp.GetIcon("xPartesTrabajo.ico", Nothing))
    End Sub

    ''' <summary>
    ''' Opens the projects form on the selected row's IDObra.
    ''' </summary>
    Private Sub AccionAbrirObra()
        ' proyectos
        If ExpertisApp.IsFormOpen("MGEO") Then ExpertisApp.CloseForm("MGEO")
        ' Any open instance is closed first, so the form opens afresh with the filter for the row
        ' now selected.
        ExpertisApp.OpenForm("MGEO", New FilterItem("IDObra", FilterOperator.Equal, Me.Grid.GetValue("IDObra")), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Same pattern as the project action, keyed on the row's IDOperario.
    ''' </summary>
    Private Sub AccionAbrirOperario()
        'Operario
        If ExpertisApp.IsFormOpen("MNTOOPER") Then ExpertisApp.CloseForm("MNTOOPER")
        ExpertisApp.OpenForm("MNTOOPER", New FilterItem("IDOperario", FilterOperator.Equal, Me.Grid.GetValue("IDOperario")), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Reacts only to clicks that land on a cell of the BtnParte column; header or empty-area
    ''' clicks, or a missing column, fall through.
    ''' </summary>
    Private Sub Grid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid.Click
        Dim iArea As Janus.Windows.GridEX.GridArea = Me.Grid.HitTest()
        If iArea = Janus.Windows.GridEX.GridArea.Cell Then
            Dim col As Janus.Windows.GridEX.GridEXColumn = Me.Grid.ColumnFromPoint()
            If Not IsNothing(col) Then
                Select Case col.Key
                    Case "BtnParte"
                        Dim Parte As New FormularioTexto
                        ' Concatenating String.Empty forces the cell value into a String for the
                        ' text property.
                        Parte.Texto = Me.Grid.GetValue("DescParte") & String.Empty
                        Parte.SoloLectura = True

                        ' The dialog is modal, and a form shown with ShowDialog is not disposed
                        ' when closed, hence the explicit Dispose.
                        Parte.ShowDialog()
                        Parte.Dispose()
                End Select
            End If
        End If
    End Sub
    ''' <summary>
    ''' On right-click the operator action is shown only when the current row has an operator. For
    ''' example, a row with IDOperario "OP01" shows it, and a row with an empty value hides it. An
    ''' empty grid leaves the command as it was.
    ''' </summary>
    Private Sub Grid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If Not IsNothing(Me.Grid) AndAlso Me.Grid.RowCount > 0 Then
                If Length(Me.Grid.Value("IDOperario")) > 0 Then
                    Me.Grid.UiCommandManager1.Commands(cnABRIROPERARIO).Visible = Janus.Windows.UI.InheritableBoolean.True
                Else
                    Me.Grid.UiCommandManager1.Commands(cnABRIROPERARIO).Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
            End If
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Each D/H pair adds a lower and an upper bound on the same field. For example, advNObraD 100
    ''' and advNObraH 200 give IdObra &gt;= 100 and IdObra &lt;= 200. The other fields are matched
    ''' for equality. Project numbers and dates are typed as Numeric and DateTime, and the rest are
    ''' compared as strings.
    ''' </summary>
    Private Sub BdgCITrabajosOperarioFincas_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        e.Filter.Add("IdObra", FilterOperator.GreaterThanOrEqual, Me.advNObraD.Value, FilterType.Numeric)
        e.Filter.Add("IdObra", FilterOperator.LessThanOrEqual, Me.advNObraH.Value, FilterType.Numeric)
        e.Filter.Add("IdOperario", FilterOperator.GreaterThanOrEqual, Me.advIDOperarioD.Text, FilterType.String)
        e.Filter.Add("IdOperario", FilterOperator.LessThanOrEqual, Me.advIDOperarioH.Text, FilterType.String)
        e.Filter.Add("IdCategoria", FilterOperator.Equal, Me.advIDCategoria.Text, FilterType.String)
        e.Filter.Add("IdHora", FilterOperator.Equal, Me.advIDHora.Text, FilterType.String)


        ' Start and end dates each get their own range, so a record must satisfy both when both
        ' are filled.
        e.Filter.Add("FechaInicio", FilterOperator.GreaterThanOrEqual, Me.clbFechaInicioD.Value, FilterType.DateTime)
        e.Filter.Add("FechaInicio", FilterOperator.LessThanOrEqual, Me.clbFechaInicioH.Value, FilterType.DateTime)
        e.Filter.Add("FechaFin", FilterOperator.GreaterThanOrEqual, Me.clbFechaFinD.Value, FilterType.DateTime)
        e.Filter.Add("FechaFin", FilterOperator.LessThanOrEqual, Me.clbFechaFinH.Value, FilterType.DateTime)

        e.Filter.Add("CFinca", FilterOperator.Equal, Me.fwiAdvFinca.Value, FilterType.String)
        e.Filter.Add("IDVariedad", FilterOperator.Equal, Me.fwiAdvVariedad.Value, FilterType.String)
        e.Filter.Add("IDZonaFinca", FilterOperator.Equal, Me.fwiAdvZona.Value, FilterType.String)
        e.Filter.Add("IDExplotacionFinca", FilterOperator.Equal, Me.fwiAdvExplotacion.Value, FilterType.String)
        e.Filter.Add("FincaPadre", FilterOperator.Equal, Me.fwiAdvFincaPadre.Value, FilterType.String)
        e.Filter.Add("IDMunicipio", FilterOperator.Equal, Me.fwiAdvMunicipio.Value, FilterType.String)
        e.Filter.Add("IDpropietario", FilterOperator.Equal, Me.fwiAdvPropietario.Value, FilterType.String)


    End Sub

#Region "Limpiar Filtro"


    ''' <summary>
    ''' Date boxes clear both the typed text and the Value, so no stale date remains as a bound.
    ''' Farm selectors get DBNull as Value and empty Text, keeping the displayed text and the filter
    ''' value consistent.
    ''' </summary>
    Private Sub BdgCITrabajosOperarioFincas_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        Me.clbFechaFinD.TextBox.Clear()
        Me.clbFechaFinD.Value = Nothing
        Me.clbFechaFinH.TextBox.Clear()
        Me.clbFechaFinH.Value = Nothing
        Me.clbFechaInicioD.TextBox.Clear()
        Me.clbFechaInicioD.Value = Nothing
        Me.clbFechaInicioH.TextBox.Clear()
        Me.clbFechaInicioH.Value = Nothing

        Me.fwiAdvFinca.Value = DBNull.Value
        Me.fwiAdvFinca.Text = String.Empty
        Me.fwiAdvVariedad.Value = DBNull.Value
        Me.fwiAdvVariedad.Text = String.Empty
        Me.fwiAdvZona.Value = DBNull.Value
        Me.fwiAdvZona.Text = String.Empty
        Me.fwiAdvExplotacion.Value = DBNull.Value
        Me.fwiAdvExplotacion.Text = String.Empty
        Me.fwiAdvExplotacion.Value = DBNull.Value
        Me.fwiAdvExplotacion.Text = String.Empty
        Me.fwiAdvFincaPadre.Value = DBNull.Value
        Me.fwiAdvFincaPadre.Text = String.Empty
        Me.fwiAdvMunicipio.Value = DBNull.Value
        Me.fwiAdvMunicipio.Text = String.Empty
        Me.fwiAdvPropietario.Value = DBNull.Value
        Me.fwiAdvPropietario.Text = String.Empty


    End Sub
#End Region

End Class
