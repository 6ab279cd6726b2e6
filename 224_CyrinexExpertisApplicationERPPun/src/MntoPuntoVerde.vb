' Maintains the green-point value of articles: the user filters articles by code, classification
' lookups, a volume range and a minimum green-point value, and can then give every row in the grid
' a new value or set it to zero. On load the form clears its range inputs, registers its actions
' and applies the ERP number format. Each query builds its filter from the search controls. Both
' update actions build an OR filter of the article codes in the grid, ask for confirmation, run
' ActualizacionDePuntoVerde and then re-run the query so the grid shows the stored values. The
' lookup handlers chain the choices: family depends on type, subfamily on type and family, and
' submaterial on material.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.SearchExtensions
Imports CyriNex.Expertis.Engine.Extensions

Imports Cyrinex.Expertis.Business.Negocio.Articulo
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General


''' <summary>
''' Mantenimiento de Puntos Verdes de los Artículos
''' </summary>
Partial Public Class MntoPuntoVerde

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' Resets only the volume-range and minimum-green-point filter boxes; the new-value box keeps
    ''' its contents. It runs on load and whenever the filter is cleared.
    ''' </summary>
    Private Sub ClearForm()
        NtbVolumenDesde.Value = Nothing
        NtbVolumenHasta.Value = Nothing

        NtbPuntoVerde.Value = Nothing
    End Sub

    Private Sub LoadActions()
        Me.FormActions.Add("Actualizar Punto Verde", AddressOf Me.AccionActualizarPuntoVerde, ExpertisApp.GetIcon())
        Me.AddSeparator()
        Me.FormActions.Add("Borrar Punto Verde", AddressOf Me.AccionBorrarPuntoVerde, ExpertisApp.GetIcon())
        Me.Grid.Actions.Add("Abrir Artículo", AddressOf Me.AccionAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico"))
    End Sub

    ''' <summary>
    ''' Takes both the default number format and the maximum decimal digits from ExpertisFormats, so
    ''' the new-value box and the grid's PuntoVerde column show numbers the same way.
    ''' </summary>
    Private Sub LoadERPData()
        Dim numberFormat As String
        numberFormat = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf ExpertisFormats.GetDefaultNumberFormatString, Nothing)

        Me.NtbNuevoPuntoVerde.DecimalDigits = ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf ExpertisFormats.GetMaxNumberDecimalDigits, Nothing)
        Me.NtbNuevoPuntoVerde.FormatString = numberFormat
        Me.Grid.Columns("PuntoVerde").FormatString = numberFormat
    End Sub

    ''' <summary>
    ''' Works on every row returned by dt.Select() on the grid's table, not on a row selection. It
    ''' stops with a message if the table is empty or no new value has been entered.
    ''' </summary>
    Private Sub AccionActualizarPuntoVerde()
        Dim dt As DataTable = Me.Grid.DataSource
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            If Length(Me.NtbNuevoPuntoVerde.Value) > 0 Then
                ' The entered value and a line break are passed to the confirmation text as extra
                ' arguments.
                Dim answer As DialogResult = _
                    ExpertisApp.GenerateMessage( _
                        "El nuevo Punto Verde para los artículos seleccionados será |.|¿Desea continuar?", _
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                        Me.NtbNuevoPuntoVerde.Value, vbCrLf)

                If answer = DialogResult.Yes Then
                    Dim f As New Filter(FilterUnionOperator.Or)
                    Dim r As DataRow
                    ' Example: rows with codes A1 and A2 give the filter IDArticulo = A1 Or
                    ' IDArticulo = A2, so a single business call updates both articles.
                    For Each r In dt.Select()
                        f.Add("IDArticulo", FilterOperator.Equal, r("IDArticulo"), FilterType.String)
                    Next

                    ' The entered value is converted to Double for the business data object.
                    Dim PuntoVerde As New Business.Negocio.Articulo.datPuntoVerde(f, CType(Me.NtbNuevoPuntoVerde.Value, Double))
                    ExpertisApp.ExecuteTask(Of datPuntoVerde)(AddressOf Business.Negocio.Articulo.ActualizacionDePuntoVerde, PuntoVerde)
                    ExpertisApp.GenerateMessage("Punto Verde actualizado.")

                    ' Re-running the query reloads the grid from the database, so it shows the
                    ' updated values.
                    Me.ExecuteQuery.InvokeOnClick()
                End If
            Else
                ExpertisApp.GenerateMessage("Debe rellenar el nuevo Punto Verde.", MessageBoxButtons.OK, MessageBoxIcon.Information, ExpertisApp.Title)
            End If
        Else
            ExpertisApp.GenerateMessage("No hay registros seleccionados.")
        End If
    End Sub

    ''' <summary>
    ''' Follows the same path as the update action, with a fixed value of 0 and no input check,
    ''' because no value needs to be entered.
    ''' </summary>
    Private Sub AccionBorrarPuntoVerde()
        Dim dt As DataTable = Me.Grid.DataSource
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim answer As DialogResult = _
                ExpertisApp.GenerateMessage("El nuevo Punto Verde para los artículos seleccionados será 0.|¿Desea continuar?", _
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbCrLf)

            If answer = DialogResult.Yes Then
                Dim f As New Filter(FilterUnionOperator.Or)
                Dim r As DataRow
                For Each r In dt.Select()
                    f.Add("IDArticulo", FilterOperator.Equal, r("IDArticulo"))
                Next

                Dim PuntoVerde As New Business.Negocio.Articulo.datPuntoVerde(f, 0)
                ExpertisApp.ExecuteTask(Of datPuntoVerde)(AddressOf Business.Negocio.Articulo.ActualizacionDePuntoVerde, PuntoVerde)
                ExpertisApp.GenerateMessage("Punto Verde actualizado.")

                Me.ExecuteQuery.InvokeOnClick()
            End If
        Else
            ExpertisApp.GenerateMessage("No hay registros seleccionados.")
        End If
    End Sub

    ''' <summary>
    ''' Opens the article maintenance form filtered to the article on the current grid row.
    ''' </summary>
    Private Sub AccionAbrirArticulo()
        ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, Me.Grid.GetValue("IDArticulo")), Nothing, Nothing)
    End Sub

    Private Sub MntoPuntoVerde_FilterCleared(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        ClearForm()
    End Sub

    Private Sub MntoPuntoVerde_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.DesignMode = False Then
            ClearForm()

            Me.LoadActions()

            Me.LoadERPData()
        End If
    End Sub

    ''' <summary>
    ''' The text and value of the lookups are added without a check. The volume bounds and the
    ''' green-point condition are added only when a value is entered.
    ''' </summary>
    Private Sub MntoPuntoVerde_QueryExecuting(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.AdvArticulo.Text)
        e.Filter.Add("IDTipo", FilterOperator.Equal, Me.AdvTipoArticulo.Text)
        e.Filter.Add("IDFamilia", FilterOperator.Equal, Me.AdvFamiliaArticulo.Text)
        e.Filter.Add("IDSubFamilia", FilterOperator.Equal, Me.AdvSubfamiliaArticulo.Text)

        e.Filter.Add("IDTipoProducto", FilterOperator.Equal, Me.AdvTipoProducto.Value)
        e.Filter.Add("IDTipoMaterial", FilterOperator.Equal, Me.AdvTipoMaterial.Value)
        e.Filter.Add("IDTipoSubMaterial", FilterOperator.Equal, Me.AdvSubTipoMaterial.Value)
        e.Filter.Add("IDTipoEnvase", FilterOperator.Equal, Me.AdvTipoEnvase.Value)
        e.Filter.Add("IDComerIndus", FilterOperator.Equal, Me.AdvComerIndus.Value)

        ' The two bounds are inclusive: From 1 and To 5 keep articles with 1 <= Volumen <= 5.
        ' Either bound can be used alone.
        If Length(Me.NtbVolumenDesde.Value) > 0 Then e.Filter.Add("Volumen", FilterOperator.MoreOrEqualThan, Me.NtbVolumenDesde.Value)
        If Length(Me.NtbVolumenHasta.Value) > 0 Then e.Filter.Add("Volumen", FilterOperator.LessOrEqualThan, Me.NtbVolumenHasta.Value)
        ' This is a strict comparison. Entering 0 lists only articles whose green point is above
        ' zero.
        If Length(Me.NtbPuntoVerde.Value) > 0 Then e.Filter.Add("PuntoVerde", FilterOperator.MoreThan, Me.NtbPuntoVerde.Value)
    End Sub

    ''' <summary>
    ''' The family lookup depends on the chosen article type. With no type, a NoRowsFilterItem is
    ''' added instead of a type condition.
    ''' </summary>
    Private Sub AdvFamiliaArticulo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvFamiliaArticulo.SetPredefinedFilter
        If Length(Me.AdvTipoArticulo.Text) > 0 Then
            e.Filter.Add("IDTipo", FilterOperator.Equal, Me.AdvTipoArticulo.Text)
        Else
            e.Filter.Add(New NoRowsFilterItem)
        End If
    End Sub

    ''' <summary>
    ''' The subfamily lookup needs both a type and a family. If either is missing, a
    ''' NoRowsFilterItem is added.
    ''' </summary>
    Private Sub AdvSubfamiliaArticulo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvSubfamiliaArticulo.SetPredefinedFilter
        If Length(Me.AdvTipoArticulo.Text) > 0 Then
            e.Filter.Add("IDTipo", FilterOperator.Equal, Me.AdvTipoArticulo.Text)

            If Length(Me.AdvFamiliaArticulo.Text) > 0 Then
                e.Filter.Add("IDFamilia", FilterOperator.Equal, Me.AdvFamiliaArticulo.Text)
            Else
                e.Filter.Add(New NoRowsFilterItem)
            End If
        Else
            e.Filter.Add(New NoRowsFilterItem)
        End If
    End Sub

    ''' <summary>
    ''' The submaterial lookup depends on the material type chosen in the search panel.
    ''' </summary>
    Private Sub AdvSubTipoMaterial_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvSubTipoMaterial.SetPredefinedFilter
        If Length(Me.AdvTipoMaterial.Value) > 0 Then
            e.Filter.Add("IDTipoMaterial", FilterOperator.Equal, Me.AdvTipoMaterial.Value)
        Else
            e.Filter.Add(New NoRowsFilterItem)
        End If
    End Sub

    ''' <summary>
    ''' When the submaterial lookup opens inside a grid row, it is limited to that row's material,
    ''' but only if one is set. Otherwise it opens unfiltered.
    ''' </summary>
    Private Overloads Sub Grid_AdvSearchSetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles Grid.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDTipoSubMaterial"
                If Length(Me.Grid.GetValue("IDTipoMaterial")) > 0 Then
                    e.Filter.Add("IDTipoMaterial", FilterOperator.Equal, Me.Grid.GetValue("IDTipoMaterial"))
                End If
        End Select
    End Sub

    ''' <summary>
    ''' After a submaterial is chosen in the grid, the material of the first selected lookup row is
    ''' copied into the row's IDTipoMaterial, so the two columns stay consistent.
    ''' </summary>
    Private Overloads Sub Grid_AdvSearchSelectionChanged(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchSelectionChangedEventArgs) Handles Grid.AdvSearchSelectionChanged
        Select Case e.Key
            Case "IDTipoSubMaterial"
                Me.Grid.SetValue("IDTipoMaterial", e.Selected.Rows(0)("IDTipoMaterial"))
        End Select
    End Sub

End Class
