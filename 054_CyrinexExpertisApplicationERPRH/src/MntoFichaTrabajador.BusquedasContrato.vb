Partial Public Class MntoFichaTrabajador

#Region " Búsquedas del contrato "

    ''' <summary>
    ''' The contract's lookups have no linked description fields: the description of the value
    ''' chosen goes to the contract's row (DescCategoria is kept in the contract) and to its label.
    ''' </summary>
    Private Sub AsignarDescripcionContrato(ByVal campo As String, ByVal valor As Object, ByVal etiqueta As Control)
        If Not ndContratos.Row Is Nothing Then ndContratos.Row(campo) = valor
        etiqueta.Text = valor & String.Empty
    End Sub

    Private Function Elegido(ByVal e As AdvSearchSelectionChangedEventArgs, ByVal campo As String) As Boolean
        Return Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 AndAlso e.Selected.Columns.Contains(campo)
    End Function

    Protected Overridable Sub advIDEmpresaContrato_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advIDEmpresaContrato.SelectionChanged
        If Elegido(e, "DescEmpresa") Then AsignarDescripcionContrato("DescEmpresa", e.Selected.Rows(0)("DescEmpresa"), ulDescEmpresaContrato)
    End Sub

    ''' <summary>
    ''' Sections belong to a company, so the contract's section is cleared when its company is
    ''' validated, as the employee's own company does with its section.
    ''' </summary>
    Protected Overridable Sub advIDEmpresaContrato_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advIDEmpresaContrato.Validated
        If Engine.Length(advIDEmpresaContrato.Text) = 0 Then AsignarDescripcionContrato("DescEmpresa", DBNull.Value, ulDescEmpresaContrato)
        If Not ndContratos.Row Is Nothing Then ndContratos.Row("IDSeccion") = DBNull.Value
        advIDSeccionContrato.Text = String.Empty
        AsignarDescripcionContrato("DescSeccion", DBNull.Value, ulDescSeccionContrato)
    End Sub

    Protected Overridable Sub advIDSeccionContrato_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles advIDSeccionContrato.SetPredefinedFilter
        If Engine.Length(advIDEmpresaContrato.Text) > 0 Then e.Filter.Add(New StringFilterItem("IDEmpresa", advIDEmpresaContrato.Text))
    End Sub

    Protected Overridable Sub advIDSeccionContrato_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advIDSeccionContrato.SelectionChanged
        If Elegido(e, "DescSeccion") Then AsignarDescripcionContrato("DescSeccion", e.Selected.Rows(0)("DescSeccion"), ulDescSeccionContrato)
    End Sub

    Protected Overridable Sub advIDSeccionContrato_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advIDSeccionContrato.Validated
        If Engine.Length(advIDSeccionContrato.Text) = 0 Then AsignarDescripcionContrato("DescSeccion", DBNull.Value, ulDescSeccionContrato)
    End Sub

    ''' <summary>
    ''' Trades and categories of the contract's company, or of no company (as the history grid
    ''' of the contract offers them).
    ''' </summary>
    Protected Overridable Sub AdvIDOficioContrato_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvIDOficioContrato.SetPredefinedFilter, advIDCategoria.SetPredefinedFilter
        If Engine.Length(advIDEmpresaContrato.Text) > 0 Then
            Dim f As New Engine.Filter(FilterUnionOperator.Or)
            f.Add("IdEmpresa", FilterOperator.Equal, advIDEmpresaContrato.Text)
            f.Add(New IsNullFilterItem("IdEmpresa", True))
            e.Filter.Add(f)
        End If
    End Sub

    Protected Overridable Sub AdvIDOficioContrato_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles AdvIDOficioContrato.SelectionChanged
        If Elegido(e, "DescOficio") Then AsignarDescripcionContrato("DescOficio", e.Selected.Rows(0)("DescOficio"), ulDescOficioContrato)
    End Sub

    Protected Overridable Sub AdvIDOficioContrato_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvIDOficioContrato.Validated
        If Engine.Length(AdvIDOficioContrato.Text) = 0 Then AsignarDescripcionContrato("DescOficio", DBNull.Value, ulDescOficioContrato)
    End Sub

    Protected Overridable Sub advIDCategoria_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advIDCategoria.SelectionChanged
        If Elegido(e, "DescCategoria") Then AsignarDescripcionContrato("DescCategoria", e.Selected.Rows(0)("DescCategoria"), ulDescCategoria)
    End Sub

    Protected Overridable Sub advIDCategoria_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advIDCategoria.Validated
        If Engine.Length(advIDCategoria.Text) = 0 Then AsignarDescripcionContrato("DescCategoria", DBNull.Value, ulDescCategoria)
    End Sub

    Protected Overridable Sub advIdContratoInem_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advIdContratoInem.SelectionChanged
        If Elegido(e, "DescContratoInem") Then AsignarDescripcionContrato("DescContratoInem", e.Selected.Rows(0)("DescContratoInem"), ulDescContratoInem)
    End Sub

    Protected Overridable Sub advIdContratoInem_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advIdContratoInem.Validated
        If Engine.Length(advIdContratoInem.Text) = 0 Then AsignarDescripcionContrato("DescContratoInem", DBNull.Value, ulDescContratoInem)
    End Sub

    Protected Overridable Sub advIdSubvencion_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advIdSubvencion.SelectionChanged
        If Elegido(e, "DescSubvencion") Then AsignarDescripcionContrato("DescSubvencion", e.Selected.Rows(0)("DescSubvencion"), ulDescSubvencion)
    End Sub

    Protected Overridable Sub advIdSubvencion_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advIdSubvencion.Validated
        If Engine.Length(advIdSubvencion.Text) = 0 Then AsignarDescripcionContrato("DescSubvencion", DBNull.Value, ulDescSubvencion)
    End Sub

    ''' <summary>
    ''' Choosing a leave-of-absence state marks the contract so that, once saved, the leave of
    ''' absence is proposed from the day after the contract's leave (UpdateData, GenerarExcedencia).
    ''' </summary>
    Protected Overridable Sub advIDEstado_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advIDEstado.SelectionChanged
        If Elegido(e, "IDEstado") Then
            Dim dt As DataTable = New Cyrinex.Expertis.Business.RH.RHEstadoContrato().SelOnPrimaryKey(e.Selected.Rows(0)("IDEstado"))
            If dt.Rows.Count > 0 Then
                mblnExcedencia = CBool(Engine.Nz(dt.Rows(0)("Excedencia"), False))
                ulDescEstado.Text = dt.Rows(0)("DescEstado") & String.Empty
            End If
        End If
    End Sub

    Protected Overridable Sub advIDEstado_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advIDEstado.Validated
        If Engine.Length(advIDEstado.Text) = 0 Then
            mblnExcedencia = False
            AsignarDescripcionContrato("DescEstado", DBNull.Value, ulDescEstado)
        End If
    End Sub

    ''' <summary>The Social Security contract types offered are those in force (Vigente, as their master marks them).</summary>
    Protected Overridable Sub advIDContratoSS_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles advIDContratoSS.SetPredefinedFilter
        e.Filter.Add(New BooleanFilterItem("Vigente", True))
    End Sub

    ''' <summary>The Social Security contract's rule fills its description; an empty one clears it.</summary>
    Protected Overridable Sub advIDContratoSS_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advIDContratoSS.Validated
        If Engine.Length(advIDContratoSS.Text) = 0 Then AsignarDescripcionContrato("DescContratoSS", DBNull.Value, ulDescContratoSS)
        If Not ndContratos.Row Is Nothing Then ulDescContratoSS.Text = ndContratos.Row("DescContratoSS") & String.Empty
    End Sub

    ''' <summary>The employee substituted works in the contract's company (as in the leaves of absence).</summary>
    Protected Overridable Sub advIdOperarioSustituye_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles advIdOperarioSustituye.SetPredefinedFilter
        If Engine.Length(advIDEmpresaContrato.Text) > 0 Then e.Filter.Add(New StringFilterItem("IDEmpresa", advIDEmpresaContrato.Text))
    End Sub

    ''' <summary>
    ''' The substitution's rule fills the substituted employee's situation and category in the
    ''' contract; its name and those data are shown.
    ''' </summary>
    Protected Overridable Sub advIdOperarioSustituye_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advIdOperarioSustituye.Validated
        If ndContratos.Row Is Nothing Then Exit Sub
        Dim desc As Object = DBNull.Value
        If Engine.Length(advIdOperarioSustituye.Text) > 0 Then
            Dim dt As DataTable = New Cyrinex.Expertis.Business.RH.RHOperario().SelOnPrimaryKey(advIdOperarioSustituye.Text)
            If dt.Rows.Count > 0 Then desc = dt.Rows(0)("DescOperario")
        End If
        AsignarDescripcionContrato("DescOperarioSustituye", desc, ulDescOperarioSustituye)
        ulDatosSituacion.Text = ndContratos.Row("DatosSituacionSustituido") & String.Empty
        ulDescCategoriaLaboral.Text = ndContratos.Row("CategoriaSustituido") & String.Empty
    End Sub

#End Region

#Region " Fechas y baja del contrato "

    ''' <summary>A contract cannot start after its end.</summary>
    Protected Overridable Sub cbxFechaInicioContrato_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxFechaInicioContrato.Validating
        If IsDate(cbxFechaInicioContrato.Value) AndAlso IsDate(cbxFechaFinContrato.Value) AndAlso CDate(cbxFechaInicioContrato.Value) > CDate(cbxFechaFinContrato.Value) Then
            ExpertisApp.GenerateMessage("La Fecha Inicio no puede ser posterior a la Fecha Fin.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>The causes of leave offered are those of the type of leave chosen (all with none).</summary>
    Protected Overridable Sub cbxIDTipoBaja_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxIDTipoBaja.LostFocus
        Dim f As New Engine.Filter
        If Engine.Length(cbxIDTipoBaja.Value) > 0 Then f.Add(New StringFilterItem("IDTipoBaja", cbxIDTipoBaja.Value))
        cbxCausaBaja.DataSource = New Cyrinex.Expertis.Business.RH.RHCausaBaja().Filter(f)
    End Sub

    ''' <summary>Deleting a contract leaves the employee's file to be saved, as its notes and history do.</summary>
    Protected Overridable Sub GridContratos_DeletingRecord(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionCancelEventArgs) Handles GridContratos.DeletingRecord
        Me.RecordsState = UI.RecordsState.ModifiedControls 'Hay que guardar
    End Sub

#End Region

End Class
