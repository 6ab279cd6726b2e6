Option Compare Text

Public Class CIOperariosDeBaja

    Inherits Expertis.Engine.UI.CIMnto

    ''' <summary>
    ''' Setup runs only at runtime, so the designer never loads enum data or registers actions.
    ''' </summary>
    Private Sub CIOperariosDeBaja_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            LoadEnums()
            LoadGridActions()
            InitFilterCriteria()
        End If
    End Sub

#Region "Eventos"
    Private Sub LoadEnums()
        Me.cbxAbierto.DataSource = New Expertis.Engine.UI.EnumData("enumBoolean")
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Ficha Trabajador", AddressOf AbrirFichaTrabajador, Expertis.Engine.UI.ExpertisApp.GetIcon("businessman.ico", Nothing))
    End Sub

    Private Sub InitFilterCriteria()
        Me.cbxAbierto.Value = CInt(Business.BusinessEnum.enumBoolean.Todos)
    End Sub

#End Region

#Region "Acciones"
    Private Sub AbrirFichaTrabajador()
        ' Opens the RHOPER form filtered to the IDOperario of the current grid row.
        Expertis.Engine.UI.ExpertisApp.OpenForm("RHOPER", New Engine.StringFilterItem("IDOperario", Me.Grid.Value("IDOperario")), Nothing, Nothing)
    End Sub
#End Region

#Region "Filtros"
    Private Sub CIOperariosDeBaja_QueryExecuting(ByVal sender As Object, ByRef e As Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Both date bounds are needed; if either is empty the query is cancelled below and a
        ' message is shown.
        If Engine.Global.Length(Me.cbxDesde.Value) > 0 And Engine.Global.Length(Me.cbxHasta.Value) > 0 Then
            e.Filter.Add("IdEmpresa", Engine.FilterOperator.Equal, Me.advIdEmpresa.Text(), Engine.FilterType.String)
            e.Filter.Add("IdSeccion", Engine.FilterOperator.Equal, Me.advIdSeccion.Text(), Engine.FilterType.String)

            ' A row matches if any one of the three groups holds. With Desde 1 Mar and Hasta 31
            ' Mar: a period of 15 Feb to 10 Apr passes the first group, 15 Feb to 20 Mar passes
            ' the second, and one starting 20 Mar with no end passes the third.
            Dim fiDesdeHasta As New Engine.Filter(Engine.FilterUnionOperator.Or)
            Dim fi As Engine.Filter
            'Fecha hasta in (fechainicio... fechafin)
            fi = New Engine.Filter
            fi.Add("FechaInicioIT", Engine.FilterOperator.LessThanOrEqual, Me.cbxHasta.Value)
            fi.Add("FechaFinIT", Engine.FilterOperator.GreaterThanOrEqual, Me.cbxHasta.Value)

            fiDesdeHasta.Add(fi)

            'fechafin in (FechaDesde... FechaHasta)
            fi = New Engine.Filter
            fi.Add("FechaFinIT", Engine.FilterOperator.GreaterThanOrEqual, Me.cbxDesde.Value)
            fi.Add("FechaFinIT", Engine.FilterOperator.LessThanOrEqual, Me.cbxHasta.Value)
            fiDesdeHasta.Add(fi)

            'fechafin is null and fechainicio<=FechaHasta
            fi = New Engine.Filter
            fi.Add("FechaInicioIT", Engine.FilterOperator.LessThanOrEqual, Me.cbxHasta.Value)
            fi.Add(New Engine.IsNullFilterItem("FechaFinIT", True))
            fiDesdeHasta.Add(fi)

            e.Filter.Add(fiDesdeHasta)

            ' IsNumeric drops free text that did not resolve to an enum value.
            If IsNumeric(Me.cbxAbierto.Value) AndAlso Me.cbxAbierto.Value <> Lornezo.Business.BusinessEnum.enumBoolean.Todos Then
                e.Filter.Add("Abierta", Engine.FilterOperator.Equal, Me.cbxAbierto.Value, Engine.FilterType.Numeric)
            End If
        Else
            e.Cancel = True
            Expertis.Engine.UI.ExpertisApp.GenerateMessage("Los filtros Desde y Hasta son obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
        InitFilterCriteria()

        Me.cbxDesde.TextBox.Clear()
        Me.cbxHasta.TextBox.Clear()
    End Sub

    Private Sub CIOperariosDeBaja_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        ' Hides the section controls to match the empty-company state set in
        ' advIdEmpresa_Validating.
        Me.lblIdSeccion.Visible = False
        Me.advIdSeccion.Visible = False
        Me.ulDescSeccion.Visible = False
    End Sub

    Private Sub advIdEmpresa_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles advIdEmpresa.Validating
        ' The section controls are shown only while the company box has text.
        Me.lblIdSeccion.Visible = Engine.Global.Length(Me.advIdEmpresa.Text()) > 0
        Me.advIdSeccion.Visible = Me.lblIdSeccion.Visible
        Me.ulDescSeccion.Visible = Me.lblIdSeccion.Visible
    End Sub

    Private Sub advIdSeccion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIdSeccion.SetPredefinedFilter
        If Engine.Global.Length(Me.advIdEmpresa.Text) > 0 Then
            e.Filter.Add("IdEmpresa", Engine.FilterOperator.Equal, Me.advIdEmpresa.Text)
        Else
            ' With no company, the section lookup is forced to return no rows.
            e.Filter.Add(New Engine.NoRowsFilterItem)
        End If
    End Sub

    Private Sub cbxAbierto_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxAbierto.Validating
        ' Text that did not map to a numeric value is cleared, and e.Cancel keeps focus on the
        ' combo.
        If Engine.Global.Length(Me.cbxAbierto.Text) > 0 AndAlso Not IsNumeric(Me.cbxAbierto.Value) Then
            e.Cancel = True
            Me.cbxAbierto.Value = DBNull.Value
            Me.cbxAbierto.Text = String.Empty
        End If
    End Sub
#End Region

End Class
