Partial Public Class MntoFichaTrabajador

    ''' <summary>
    ''' A contract that substitutes another employee shows the substitution tab (the employee
    ''' substituted, its situation and the cause); it shows only while the employee has contracts.
    ''' </summary>
    Protected Overridable Sub chkSustitucion_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSustitucion.CheckedChanged
        TabPageSustituye.TabVisible = chkSustitucion.Checked AndAlso TieneContratos()
    End Sub

    ''' <summary>
    ''' A subsidised contract shows the subsidy tab (the subsidy, its dates, text and salary); it
    ''' shows only while the employee has contracts.
    ''' </summary>
    Protected Overridable Sub chbSubvencionado_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbSubvencionado.CheckedChanged
        TabPageSubvencion.TabVisible = chbSubvencionado.Checked AndAlso TieneContratos()
    End Sub

    Private Function TieneContratos() As Boolean
        Return Not ndContratos Is Nothing AndAlso Not ndContratos.Data Is Nothing AndAlso ndContratos.Data.Rows.Count > 0
    End Function

    ''' <summary>
    ''' The contract chosen in the grid becomes the one the contract's controls show and edit
    ''' (ndContratos follows it); its leaves of absence, its history and its notes are read for it,
    ''' new history and note rows can be added to it, and its length in days is shown (from its start
    ''' to its leave, its end or today).
    ''' </summary>
    Protected Overridable Sub GridContratos_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridContratos.SelectionChanged
        If GridContratos.RowCount = 0 OrElse GridContratos.Row < 0 Then Exit Sub
        Dim fila As Janus.Windows.GridEX.GridEXRow = GridContratos.GetRow()
        If fila Is Nothing OrElse fila.DataRow Is Nothing Then Exit Sub
        Dim dr As DataRow = CType(fila.DataRow, DataRowView).Row
        If Not ndContratos.Row Is dr Then ndContratos.Row = dr

        If dr.RowState = DataRowState.Added OrElse IsDBNull(dr("IDOpContrato")) Then Exit Sub
        Dim f As New NumberFilterItem("IDOpContrato", dr("IDOpContrato"))
        GridExcedencias.ReQuery(f)
        GridHistorial.ReQuery(f)
        GridAnotacionesContrato.ReQuery(f)
        GridHistorial.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        GridAnotacionesContrato.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True

        If IsDBNull(dr("FechaInicio")) Then
            ulDiasContrato.Text = String.Empty
        Else
            Dim fin As Date = Date.Today
            If Not IsDBNull(dr("FechaBaja")) Then
                fin = CDate(dr("FechaBaja"))
            ElseIf Not IsDBNull(dr("FechaFin")) AndAlso CDate(dr("FechaFin")) < fin Then
                fin = CDate(dr("FechaFin"))
            End If
            ulDiasContrato.Text = CStr(DateDiff(DateInterval.Day, CDate(dr("FechaInicio")).Date, fin.Date) + 1)
        End If
    End Sub

End Class
