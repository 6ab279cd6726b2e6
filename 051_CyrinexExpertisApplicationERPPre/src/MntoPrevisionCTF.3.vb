' Validates a forecast grid row before it is accepted, driven by the forecast type chosen in
' CmbTipoPrevision. For that type, the header filter controls are copied into the row's key
' columns and an equality filter is built over the keys that have a value. The row is cancelled
' through the CancelEventArgs if a required key is still null or DtGrid already holds a row
' matching the filter. If the keys pass, the year of FwiFechaPrevision and the monthly columns M1
' to M12 are read, and AddRow is called once for each non-zero month. Option Compare Text makes
' string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class MntoPrevisionCTF
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto


#Region "Grid"
    ''' <summary>
    ''' Three checks run in order, and each failure sets e.Cancel and stops the method: missing
    ''' keys, a duplicate row, then no monthly quantity at all. AddRow is only reached once the
    ''' first two checks have passed.
    ''' </summary>
    Private Sub ComprobarRegistro(ByVal e As System.ComponentModel.CancelEventArgs)
        ' Collects one equality condition per key column that ends up with a value. It is used
        ' only for the duplicate lookup against DtGrid.
        Dim filt As New Filter
        ' comprobaciones para que introduzca los filtros para insertar la linea
        Dim Faltavalores As Boolean = False
        ' A forecast type with no Case here adds no condition and sets no missing flag. Such a row
        ' skips both key checks and goes straight to the monthly loop.
        Select Case CmbTipoPrevision.Value
            Case Business.BusinessEnum.enumtpTipoPrevision.Articulo
                ' A value typed in the header wins: it overwrites the row's key and its
                ' description and goes into the filter. Otherwise the key already in the row is
                ' used, so editing a row without header filters keeps its own keys.
                If Length(fwiIDArticulo.Text) > 0 Then
                    Me.Grid.SetValue("IDArticulo", fwiIDArticulo.Text)
                    Me.Grid.SetValue("DescArticulo", ULblDescArticulo.Text)
                    filt.Add("IDArticulo", FilterOperator.Equal, fwiIDArticulo.Text)
                Else
                    If Length(Me.Grid.GetValue("IDArticulo")) > 0 Then _
                    filt.Add("IDArticulo", FilterOperator.Equal, Me.Grid.GetValue("IDArticulo"))
                End If
                ' The null test runs after the header value has been written into the row. A blank
                ' header is therefore accepted as long as the row already carried an article.
                If IsDBNull(Me.Grid.GetValue("IDArticulo")) Then Faltavalores = True
            Case Business.BusinessEnum.enumtpTipoPrevision.Cliente
                ' comprobaciones para que introduzca los filtros para insertar la linea
                If Length(fwiCliente.Text) > 0 Then
                    Me.Grid.SetValue("IDCliente", fwiCliente.Text)
                    Me.Grid.SetValue("DescCliente", lblcfwiCliente.Text)
                    filt.Add("IDCliente", FilterOperator.Equal, fwiCliente.Text)
                Else
                    If Length(Me.Grid.GetValue("IDCliente")) > 0 Then _
                    filt.Add("IDCliente", FilterOperator.Equal, Me.Grid.GetValue("IDCliente"))
                End If
                If IsDBNull(Me.Grid.GetValue("IDCliente")) Then Faltavalores = True
            Case Business.BusinessEnum.enumtpTipoPrevision.Cliente_Articulo
                ' comprobaciones para que introduzca los filtros para insertar la linea
                If Length(fwiIDArticulo.Text) > 0 Then
                    Me.Grid.SetValue("IDArticulo", fwiIDArticulo.Text)
                    Me.Grid.SetValue("DescArticulo", ULblDescArticulo.Text)
                    filt.Add("IDArticulo", FilterOperator.Equal, fwiIDArticulo.Text)
                Else
                    If Length(Me.Grid.GetValue("IDArticulo")) > 0 Then _
                    filt.Add("IDArticulo", FilterOperator.Equal, Me.Grid.GetValue("IDArticulo"))
                End If
                ' Example: fwiIDArticulo is "A1", fwiCliente is empty and the row already has
                ' IDCliente "C7". The row gets IDArticulo "A1", and the filter holds IDArticulo =
                ' "A1" and IDCliente = "C7".
                If Length(fwiCliente.Text) > 0 Then
                    Me.Grid.SetValue("IDCliente", fwiCliente.Text)
                    Me.Grid.SetValue("DescCliente", lblcfwiCliente.Text)
                    filt.Add("IDCliente", FilterOperator.Equal, fwiCliente.Text)
                Else
                    If Length(Me.Grid.GetValue("IDCliente")) > 0 Then _
                    filt.Add("IDCliente", FilterOperator.Equal, Me.Grid.GetValue("IDCliente"))
                End If
                ' Both keys are required for this type; a null in either one cancels the row.
                If (IsDBNull(Me.Grid.GetValue("IDArticulo")) OrElse IsDBNull(Me.Grid.GetValue("IDCliente"))) Then Faltavalores = True
            Case Business.BusinessEnum.enumtpTipoPrevision.Zona
                ' comprobaciones para que introduzca los filtros para insertar la linea
                If Length(fwiIDZona.Text) > 0 Then
                    Me.Grid.SetValue("IDZona", fwiIDZona.Text)
                    Me.Grid.SetValue("DescZona", ULblDescZona.Text)
                    filt.Add("IDZona", FilterOperator.Equal, fwiIDZona.Text)
                Else
                    If Length(Me.Grid.GetValue("IDZona")) > 0 Then _
                    filt.Add("IDZona", FilterOperator.Equal, Me.Grid.GetValue("IDZona"))
                End If
                If IsDBNull(Me.Grid.GetValue("IDZona")) Then Faltavalores = True
            Case Business.BusinessEnum.enumtpTipoPrevision.Cliente_Tipo_Familia_SubFamilia
                ' comprobaciones para que introduzca los filtros para insertar la linea
                If Length(fwiCliente.Text) > 0 Then
                    Me.Grid.SetValue("IDCliente", fwiCliente.Text)
                    Me.Grid.SetValue("DescCliente", lblcfwiCliente.Text)
                    filt.Add("IDCliente", FilterOperator.Equal, fwiCliente.Text)
                Else
                    If Length(Me.Grid.GetValue("IDCliente")) > 0 Then _
                    filt.Add("IDCliente", FilterOperator.Equal, Me.Grid.GetValue("IDCliente"))
                End If
                If Length(fwiTipo.Text) > 0 Then
                    Me.Grid.SetValue("IDTipo", fwiTipo.Text)
                    Me.Grid.SetValue("DescTipo", lblcfwiTipo.Text)
                    filt.Add("IDTipo", FilterOperator.Equal, fwiTipo.Text)
                Else
                    If Length(Me.Grid.GetValue("IDTipo")) > 0 Then _
                    filt.Add("IDTipo", FilterOperator.Equal, Me.Grid.GetValue("IDTipo"))
                End If
                If Length(fwiFamilia.Text) > 0 Then
                    Me.Grid.SetValue("IDFamilia", fwiFamilia.Text)
                    Me.Grid.SetValue("DescFamilia", lblcfwiFamilia.Text)
                    filt.Add("IDFamilia", FilterOperator.Equal, fwiFamilia.Text)
                Else
                    If Length(Me.Grid.GetValue("IDFamilia")) > 0 Then _
                    filt.Add("IDFamilia", FilterOperator.Equal, Me.Grid.GetValue("IDFamilia"))
                End If
                If Length(fwiIDSubFamilia.Text) > 0 Then
                    Me.Grid.SetValue("IDSubFamilia", fwiIDSubFamilia.Text)
                    Me.Grid.SetValue("DescSubFamilia", ULblDescSubFamilia.Text)
                    filt.Add("IDSubFamilia", FilterOperator.Equal, fwiIDSubFamilia.Text)
                Else
                    If Length(Me.Grid.GetValue("IDSubFamilia")) > 0 Then _
                    filt.Add("IDSubFamilia", FilterOperator.Equal, Me.Grid.GetValue("IDSubFamilia"))
                End If
                ' Only client, type and family are required here. A subfamily takes part in the
                ' duplicate filter when given, but it may be left null.
                If (IsDBNull(Me.Grid.GetValue("IDCliente")) OrElse IsDBNull(Me.Grid.GetValue("IDTipo")) OrElse IsDBNull(Me.Grid.GetValue("IDFamilia"))) Then Faltavalores = True
            Case Business.BusinessEnum.enumtpTipoPrevision.Formato_Envase
                ' comprobaciones para que introduzca los filtros para insertar la linea
                If Length(fwiCliente.Text) > 0 Then
                    Me.Grid.SetValue("IDCliente", fwiCliente.Text)
                    Me.Grid.SetValue("DescCliente", lblcfwiCliente.Text)
                    filt.Add("IDCliente", FilterOperator.Equal, fwiCliente.Text)
                Else
                    If Length(Me.Grid.GetValue("IDCliente")) > 0 Then _
                    filt.Add("IDCliente", FilterOperator.Equal, Me.Grid.GetValue("IDCliente"))
                End If
                If Length(fwiTipo.Text) > 0 Then
                    Me.Grid.SetValue("IDTipo", fwiTipo.Text)
                    Me.Grid.SetValue("DescTipo", lblcfwiTipo.Text)
                    filt.Add("IDTipo", FilterOperator.Equal, fwiTipo.Text)
                Else
                    If Length(Me.Grid.GetValue("IDTipo")) > 0 Then _
                    filt.Add("IDTipo", FilterOperator.Equal, Me.Grid.GetValue("IDTipo"))
                End If
                If Length(fwiFamilia.Text) > 0 Then
                    Me.Grid.SetValue("IDFamilia", fwiFamilia.Text)
                    Me.Grid.SetValue("DescFamilia", lblcfwiFamilia.Text)
                    filt.Add("IDFamilia", FilterOperator.Equal, fwiFamilia.Text)
                Else
                    If Length(Me.Grid.GetValue("IDFamilia")) > 0 Then _
                    filt.Add("IDFamilia", FilterOperator.Equal, Me.Grid.GetValue("IDFamilia"))
                End If
                If Length(fwiIDSubFamilia.Text) > 0 Then
                    Me.Grid.SetValue("IDSubFamilia", fwiIDSubFamilia.Text)
                    Me.Grid.SetValue("DescSubFamilia", ULblDescSubFamilia.Text)
                    filt.Add("IDSubFamilia", FilterOperator.Equal, fwiIDSubFamilia.Text)
                Else
                    If Length(Me.Grid.GetValue("IDSubFamilia")) > 0 Then _
                    filt.Add("IDSubFamilia", FilterOperator.Equal, Me.Grid.GetValue("IDSubFamilia"))
                End If
                If Length(AdvFormatoEnvase.Text) > 0 Then
                    Me.Grid.SetValue("IDFormatoEnvase", AdvFormatoEnvase.Text)
                    Me.Grid.SetValue("DescFormatoEnvase", ULblDescFormatoEnvase.Text)
                    filt.Add("IDFormatoEnvase", FilterOperator.Equal, AdvFormatoEnvase.Text)
                Else
                    If Length(Me.Grid.GetValue("IDFormatoEnvase")) > 0 Then _
                    filt.Add("IDFormatoEnvase", FilterOperator.Equal, Me.Grid.GetValue("IDFormatoEnvase"))
                End If
                ' All five keys are required for this type, including subfamily and container
                ' format.
                If (IsDBNull(Me.Grid.GetValue("IDCliente")) OrElse IsDBNull(Me.Grid.GetValue("IDTipo")) OrElse IsDBNull(Me.Grid.GetValue("IDFamilia")) OrElse IsDBNull(Me.Grid.GetValue("IDSubFamilia")) OrElse IsDBNull(Me.Grid.GetValue("IDFormatoEnvase"))) Then Faltavalores = True
        End Select
        ' The missing-values message takes precedence. The duplicate lookup only runs when every
        ' required key is present.
        If Faltavalores = True Then
            ExpertisApp.GenerateMessage("Faltan Valores para asignar para poder insertar la linea", MessageBoxButtons.OK, MessageBoxIcon.Information)
            e.Cancel = True
            Exit Sub
        ElseIf filt.Count > 0 AndAlso Me.DtGrid.Select(filt.Compose(New AdoFilterComposer)).Length <> 0 Then
            ExpertisApp.GenerateMessage("Ya existe una linea de previsión para este Cliente/Tipo/Familia.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
            Exit Sub
        End If
        ' FIN Comprobaicones para que introduzca los filtros para insertar la linea

        Dim Anyo As Integer
        ' comprobaciones para insertar los datos
        If Not IsDBNull(FwiFechaPrevision.Value) Then
            ' If the forecast date is null, Anyo keeps its default of 0, and that 0 is what AddRow
            ' receives as the year.
            Anyo = CDate(FwiFechaPrevision.Value).Year
        End If
        ' Comprobaciones
        Dim hayAlgun As Boolean = False
        Dim i As Integer
        ' The months map to the columns M1 through M12, and the loop index is passed to AddRow as
        ' the month number.
        For i = 1 To 12
            Dim cantidad As Double = 0
            ' Any non-null month, even one holding 0, marks the row as having a quantity. Example:
            ' M3 = 0 and every other month null sets hayAlgun to True, calls AddRow for no month,
            ' and the row is not cancelled.
            If Not IsDBNull(Me.Grid.GetValue("M" & CStr(i))) Then
                cantidad = CDbl(Me.Grid.GetValue("M" & CStr(i)))
                hayAlgun = True
            End If
            ' Zero quantities are not passed on, so only months with a real amount produce an
            ' AddRow call with quantity, month and year.
            If cantidad <> 0 Then
                AddRow(cantidad, i, Anyo)
            End If
        Next
        ' The cancel only happens when every month column is null. In that case the loop has not
        ' called AddRow, so no partial rows are left behind.
        If Not hayAlgun Then
            ExpertisApp.GenerateMessage("Falta por introducir la cantidad en alguno de los meses.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub

#End Region

End Class
