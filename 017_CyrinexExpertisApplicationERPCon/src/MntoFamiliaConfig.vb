' Maintains a family configuration as a master-detail pair: GridCaracteristicas lists the family's
' characteristics, and GridValores shows the values for whichever characteristic row is selected.
' The two grids are linked on IDFamiliaConfiguracion plus IDCaracteristica. Changing the selection
' re-queries the values. Each business call from the form receives the current characteristic's
' TipoValor and TipoDato. Option Compare Text makes the Select Case matches on column keys
' case-insensitive.
Option Compare Text

Imports System.Windows.Forms
Imports Cyrinex.Expertis.Application.ERP.Articulos
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class MntoFamiliaConfig

    Public Sub New()

        InitializeComponent()

        ' Both key fields must be listed in the same order on the child and parent side so new
        ' value rows inherit the selected characteristic's keys.
        GridValores.LinkFields = New String() {"IDFamiliaConfiguracion", "IDCaracteristica"}
        GridValores.ParentLinkFields = New String() {"IDFamiliaConfiguracion", "IDCaracteristica"}
        GridValores.ParentData = GridCaracteristicas

    End Sub

#Region "Eventos de Formulario"

    Private Sub MntoFamiliaConfiguracion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadEnums()
        LoadGridActions()

    End Sub

#End Region

#Region "Métodos Privados"

    Private Sub LoadEnums()
        ' Turns the stored enum codes in these columns into readable lists; this must run on Load,
        ' after InitializeComponent has created the columns.
        EnumData.PopulateValueList("enumTipoCaracteristica", GridCaracteristicas.Columns("TipoCaracteristica"))
        EnumData.PopulateValueList("enumTipoValor", GridCaracteristicas.Columns("TipoValor"))
        EnumData.PopulateValueList("enumTipoDato", GridCaracteristicas.Columns("TipoDato"))
    End Sub

    Private Sub LoadGridActions()

        GridCaracteristicas.AddSeparator()
        GridCaracteristicas.Actions.Add("Ver Característica", AddressOf AccionGridAbrirCaracteristica, ExpertisApp.GetIcon("palette.ico", Nothing))

    End Sub

    Private Sub AccionGridAbrirCaracteristica()

        ' Uses the current row's IDCaracteristica; with no row selected, the value handed on
        ' depends on what Value returns.
        General.AbrirMntoCaracteristica(CStr(GridCaracteristicas.Value("IDCaracteristica")))

    End Sub

    Private Sub GridCaracteristicas_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridCaracteristicas.EditingCell

        With GridCaracteristicas
            Select Case e.Column.Key
                Case "IDCaracteristica"
                    ' Once a row has a characteristic, the key is frozen and its lookup button
                    ' hidden. Only empty or new rows show the ellipsis for choosing one.
                    If CInt(.Row <> -1 AndAlso _
                            Length(.Value("IDCaracteristica")) > 0) <> 0 Then
                        .Columns("IDCaracteristica").ButtonStyle = ButtonStyle.NoButton
                        e.Cancel = True
                    Else
                        .Columns("IDCaracteristica").ButtonStyle = ButtonStyle.Ellipsis
                    End If
                Case "TipoCaracteristica"
                    ' The characteristic type is never editable here; it stays as it was stored.
                    e.Cancel = True
                Case "ValorPredeterminado"
                    ' Loads the allowed default values for this characteristic before editing
                    ' starts, using its TipoValor to decide what is offered.
                    General.CargarValoresCaracteristica(GridCaracteristicas, "ValorPredeterminado", CStr(.Value("IDCaracteristica")), .Value("TipoValor"))
            End Select
        End With

    End Sub

    Private Sub GridCaracteristicas_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCaracteristicas.SelectionChanged

        ' CInt(True) is -1, and -1 And n gives n. So with a row selected and an ID of length 5,
        ' the test is -1 And 5 = 5, which is nonzero. Without a row it is 0 And n = 0.
        If CInt(GridCaracteristicas.Row <> -1) And _
           Length(txtIDFamiliaConfiguracion.Text) Then
            Dim f As New Filter
            f.Add(New StringFilterItem("IDFamiliaConfiguracion", FilterOperator.Equal, txtIDFamiliaConfiguracion.Text))
            f.Add(New StringFilterItem("IDCaracteristica", FilterOperator.Equal, GridCaracteristicas.GetValue("IDCaracteristica")))
            GridValores.ReQuery(f)
        Else
            ' Clearing the source prevents values of a previously selected characteristic staying
            ' visible.
            GridValores.DataSource = Nothing
        End If

    End Sub

    Private Sub GridCaracteristicas_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridCaracteristicas.ColumnButtonClick
        With GridCaracteristicas
            Select Case e.Column.Key
                Case "Nota"
                    Using f As New CommonClasses.FormularioTexto
                        f.Texto = .Value("Nota") & String.Empty
                        f.ShowDialog()
                        ' The comparison is ordinal so that a change in letter case alone still
                        ' counts as an edit, despite Option Compare Text.
                        If Not String.Equals(.Value("Nota") & String.Empty, f.Texto, System.StringComparison.Ordinal) Then
                            .SetValue("Nota", f.Texto)
                        End If
                    End Using
            End Select
        End With

    End Sub

    Private Sub GridValores_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridValores.EditingCell
        With GridValores
            Select Case e.Column.Key

                Case "IDValor"

                    ' Same freezing rule as the characteristic key: an existing value's ID cannot
                    ' be changed.
                    If CInt((.Row <> -1) AndAlso _
                            Length(.Value("IDValor")) > 0) Then
                        .Columns("IDValor").ButtonStyle = ButtonStyle.NoButton
                        e.Cancel = True
                    Else
                        .Columns("IDValor").ButtonStyle = ButtonStyle.Ellipsis
                    End If

            End Select
        End With
    End Sub

    Private Sub GridValores_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridValores.GotFocus
        ' Default keys are set whenever the grid gains focus, so rows added afterwards are tied to
        ' the current family and characteristic.
        GridValores.Columns("IDFamiliaConfiguracion").DefaultValue = txtIDFamiliaConfiguracion.Text
        ' Entering values without a selected characteristic sends focus back to it and warns
        ' instead of setting IDCaracteristica.
        If CInt(GridCaracteristicas.Row = -1) Then
            GridCaracteristicas.Focus()
            ExpertisApp.GenerateMessage("Debe posicionarse sobre un registro de Característícas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            GridValores.Columns("IDCaracteristica").DefaultValue = GridCaracteristicas.GetValue("IDCaracteristica")
        End If
    End Sub

    Private Sub GridValores_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridValores.AdvSearchSetPredefinedFilter
        With GridValores
            Select Case e.Key
                Case "IDValor"
                    ' Restricts the value search to the current characteristic; if it is empty,
                    ' the search is left unfiltered.
                    If Length(.Value("IDCaracteristica")) > 0 Then
                        e.Filter.Add(New StringFilterItem("IDCaracteristica", .Value("IDCaracteristica")))
                    End If
            End Select
        End With
    End Sub

    Private Sub MntoArticuloConfig_BusinessCalling(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCallingEventArgs) Handles MyBase.BusinessCalling
        ' Cleared on every call so context left by one entity's call never reaches another's.
        e.Data.Context.Clear()
        Select Case e.EntityName
            Case GridCaracteristicas.EntityName
                e.Data.Context("TipoValor") = GridCaracteristicas.Value("TipoValor")
                e.Data.Context("TipoDato") = GridCaracteristicas.Value("TipoDato")
        End Select
    End Sub

#End Region
   
End Class
