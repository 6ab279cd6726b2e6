' This dialog collects the data for updating a tariff: a source tariff, an optional article type,
' family and subfamily, a price increment and three discounts. The caller sets Tarifa and
' DescTarifa before showing it, and Load copies them into the text boxes. On accept there are two
' paths. With the overwrite box checked, the form builds its own DatosActualizacionTarifa, runs
' SobreescribirTarifas itself and closes with Cancel. Otherwise it fills TarInfo and closes with
' OK, so the caller can read TarifaInfo. The three combos cascade: a change in one rewrites the
' RowFilter of the next combo's DataView and clears the values below it.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.[Global]

Partial Public Class FrmAddTarifa

    ''' <summary>
    ''' The caller's values are held here until Load shows them, so they must be set before the form
    ''' loads.
    ''' </summary>
    Private StrIDTarifa As String
    Private StrDescTarifa As String
    ''' <summary>
    ''' Created once with the form and filled only by the non-overwrite path. The overwrite path
    ''' uses its own local object, so TarInfo stays unfilled there.
    ''' </summary>
    Private TarInfo As New Business.Negocio.DatosActualizacionTarifa

    Public WriteOnly Property Tarifa() As String
        Set(ByVal ValIDTarifa As String)
            StrIDTarifa = ValIDTarifa
        End Set
    End Property

    Public WriteOnly Property DescTarifa() As String
        Set(ByVal ValDescTarifa As String)
            StrDescTarifa = ValDescTarifa
        End Set
    End Property

    Public ReadOnly Property TarifaInfo() As Business.Negocio.DatosActualizacionTarifa
        Get
            Return TarInfo
        End Get
    End Property

#Region "Funcions Auxiliares"

    ''' <summary>
    ''' Valida la selección del Combo Familia
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ValidarFamilia()

        ' Only warns and moves focus back to the type combo. It does not cancel entering the
        ' family combo.
        If Length(CmbTipo.Value) = 0 Then
            ExpertisApp.GenerateMessage("No se puede seleccionar una familia sin haber elegido previamente un tipo.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CmbTipo.Focus()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Valida la selección del Combo Subfamilia
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ValidarSubfamilia()

        ' Both values must be empty for the first message. If a type is chosen but no family item
        ' is selected, the family's SelectedIndex is -1 and the second message is shown instead.
        If Length(CmbTipo.Value) = 0 AndAlso Length(CmbFamilia.Value) = 0 Then
            ExpertisApp.GenerateMessage("No se puede seleccionar una subfamilia sin haber elegido previamente un tipo y familia.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CmbTipo.Focus()
            Exit Sub
        ElseIf CmbFamilia.SelectedIndex < 0 Then
            ExpertisApp.GenerateMessage("No se puede seleccionar una subfamilia sin haber elegido previamente una familia.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CmbFamilia.Focus()
            Exit Sub
        End If

    End Sub

#End Region

    Private Sub FrmAddTarifa_Load( _
                    ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) _
                Handles MyBase.Load

        TxtTarifa.Text = StrIDTarifa
        TxtDescripcionNew.Text = StrDescTarifa

        ' Starting the discounts as DBNull means each one that is left blank reaches Nz on accept
        ' and becomes -1, which is distinct from an entered 0.
        NtbDto1.Value = DBNull.Value
        NtbDto2.Value = DBNull.Value
        NtbDto3.Value = DBNull.Value

    End Sub

    Private Sub CmdAceptar_Click( _
                    ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) _
                Handles BtnAceptar.Click

        ' Overwrite path: the update runs here in the dialog. Otherwise the data is handed back to
        ' the caller through TarifaInfo.
        If ChkSobreescribirTar.Checked Then

            If Length(AdvTarifaOld.Value) > 0 Then

                ' Because of Option Compare Text, this comparison ignores case, so a source that
                ' differs from the target only by case is also rejected.
                If AdvTarifaOld.Value = TxtTarifa.Text Then
                    ExpertisApp.GenerateMessage("Tarifa Origen no puede ser igual a Tarifa.", MessageBoxButtons.OK, MessageBoxIcon.Warning, vbNewLine)
                Else

                    If ExpertisApp.GenerateMessage("¿Desea sobreescribir la tarifa: |, con los datos de la tarifa: |?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, TxtTarifa.Text, AdvTarifaOld.Value) = DialogResult.Yes Then

                        Dim DatosTarifa As New Business.Negocio.DatosActualizacionTarifa

                        DatosTarifa.IDTarifaNew = TxtTarifa.Text
                        DatosTarifa.DescTarifaNew = TxtDescripcionNew.Text
                        DatosTarifa.IDTarifaOrigen = AdvTarifaOld.Value
                        ' A combo with no selection is sent as an empty string rather than
                        ' Nothing.
                        DatosTarifa.IDTipo = Nz(CmbTipo.Value, String.Empty)
                        DatosTarifa.IDFamilia = Nz(CmbFamilia.Value, String.Empty)
                        DatosTarifa.IDSubFamilia = Nz(CmbSubFamilia.Value, String.Empty)

                        ' A blank price increment becomes 0. Blank discounts become -1, as in the
                        ' other path.
                        DatosTarifa.IncPrecio = Nz(NtbPrecio.Value, 0)
                        DatosTarifa.Dto1 = Nz(NtbDto1.Value, -1)
                        DatosTarifa.Dto2 = Nz(NtbDto2.Value, -1)
                        DatosTarifa.Dto3 = Nz(NtbDto3.Value, -1)

                        ' Activo is only ever set to True. When the box is unchecked, the new
                        ' object keeps its default.
                        If ChkActivo.Checked = True Then
                            DatosTarifa.Activo = True
                        End If

                        ' The overwrite is carried out at this point with DatosTarifa, and the
                        ' success message is shown after the call.
                        ExpertisApp.ExecuteTask(Of Business.Negocio.DatosActualizacionTarifa)(AddressOf Business.Negocio.Tarifa.SobreescribirTarifas, DatosTarifa)
                        ExpertisApp.GenerateMessage("Se ha sobreescrito correctamente la tarifa: |, con los datos de la tarifa: |.", MessageBoxButtons.OK, MessageBoxIcon.Information, TxtTarifa.Text, AdvTarifaOld.Value)

                        ' The form closes with Cancel even after a successful overwrite, unlike
                        ' the OK returned by the other path.
                        Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    End If
                End If
            Else
                ExpertisApp.GenerateMessage("No se ha especificado una tarifa de Origen para la sobreescritura de la tarifa actual.|Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Warning, vbNewLine)
            End If
        Else

            ' Confirmation is asked before the required fields are checked, so a refused field
            ' check leaves the form open without further prompts.
            If ExpertisApp.GenerateMessage("Se va a proceder a la modificación de la tarifa seleccionada. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                If Length(AdvTarifaOld.Value) > 0 Then

                    ' The description is required only on this path. The overwrite path does not
                    ' check it.
                    If Len(TxtDescripcionNew.Text) > 0 Then

                        TarInfo.IDTarifaNew = TxtTarifa.Text
                        TarInfo.IDTarifaOrigen = AdvTarifaOld.Value
                        TarInfo.DescTarifaNew = Nz(TxtDescripcionNew.Text, String.Empty)

                        TarInfo.IDTipo = Nz(CmbTipo.Value, String.Empty)
                        TarInfo.IDFamilia = Nz(CmbFamilia.Value, String.Empty)
                        TarInfo.IDSubFamilia = Nz(CmbSubFamilia.Value, String.Empty)

                        TarInfo.IncPrecio = Nz(NtbPrecio.Value, 0)
                        TarInfo.Dto1 = Nz(NtbDto1.Value, -1)
                        TarInfo.Dto2 = Nz(NtbDto2.Value, -1)
                        TarInfo.Dto3 = Nz(NtbDto3.Value, -1)

                        ' Closing with OK signals that TarInfo now holds the update data.
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    Else
                        ExpertisApp.GenerateMessage("La descripción es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                Else
                    ExpertisApp.GenerateMessage("La Tarifa Origen es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End If

    End Sub

    Private Sub CmdCancelar_Click( _
                    ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) _
                Handles BtnCancelar.Click

        ' Setting DialogResult closes the form when it is shown modally.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub CmbTipo_Validating( _
                    ByVal sender As Object, _
                    ByVal e As System.ComponentModel.CancelEventArgs) _
                Handles CmbTipo.Validating

        ' Catches typed text that matches no list item. For example, Value "X" with SelectedIndex
        ' -1 shows the error, and e.Cancel keeps the focus in the combo.
        If Length(CmbTipo.Value) > 0 AndAlso CmbTipo.SelectedIndex = -1 Then
            ExpertisApp.GenerateMessage("El tipo artículo no existe.", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        End If

    End Sub

    Private Sub CmbFamilia_Validating( _
                    ByVal sender As Object, _
                    ByVal e As System.ComponentModel.CancelEventArgs) _
                Handles CmbFamilia.Validating

        ' Same rule as for the type combo, applied to the family list.
        If Length(CmbFamilia.Value) > 0 AndAlso CmbFamilia.SelectedIndex = -1 Then
            ExpertisApp.GenerateMessage("La familia no existe.", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        End If

    End Sub

    Private Sub CmbSubFamilia_Validating( _
                    ByVal sender As Object, _
                    ByVal e As System.ComponentModel.CancelEventArgs) _
                Handles CmbSubFamilia.Validating

        ' Same rule again, applied to the subfamily list.
        If Length(CmbSubFamilia.Value) > 0 AndAlso CmbSubFamilia.SelectedIndex = -1 Then
            ExpertisApp.GenerateMessage("La subfamilia no existe.", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        End If

    End Sub

    Private Sub CmbTipo_ValueChanged( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) _
                Handles CmbTipo.ValueChanged

        Dim Filters As New Filter
        ' Filtra las familias según el tipo de artículo.
        If CmbTipo.SelectedIndex >= 1 Then
            ' Index 0 is treated as no selection, so only items from index 1 onward filter the
            ' families. Otherwise NoRowsFilterItem leaves the family list empty.
            Filters.Add("IDTipo", FilterOperator.Equal, CmbTipo.Value, FilterType.String)
        Else
            Filters.Add(New NoRowsFilterItem)
        End If
        ' The filter is composed into an ADO RowFilter string, so this expects the family
        ' DataSource to be a DataView.
        CType(CmbFamilia.DataSource, DataView).RowFilter = Filters.Compose(New AdoFilterComposer)
        ' Clearing family and subfamily keeps a choice from a previous type from surviving under
        ' the new one.
        CmbFamilia.Value = Nothing
        CmbSubFamilia.Value = Nothing

    End Sub

    Private Sub CmbFamilia_Enter( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) _
                Handles CmbFamilia.Enter

        ' Checked on entry, so the user is warned before picking a family with no type chosen.
        ValidarFamilia()

    End Sub

    Private Sub CmbFamilia_ValueChanged( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) _
                Handles CmbFamilia.ValueChanged

        Dim Filters As New Filter
        ' Filtra las subfamilias del tipo de artículo dado.
        If CmbTipo.SelectedIndex >= 1 AndAlso CmbFamilia.SelectedIndex <> -1 Then
            ' Subfamilies are filtered by both type and family. If either is missing, the list is
            ' emptied.
            Filters.Add("IDTipo", FilterOperator.Equal, CmbTipo.Value, FilterType.String)
            Filters.Add("IDFamilia", FilterOperator.Equal, CmbFamilia.Value, FilterType.String)
        Else
            Filters.Add(New NoRowsFilterItem)
        End If
        CType(CmbSubFamilia.DataSource, DataView).RowFilter = Filters.Compose(New AdoFilterComposer)
        ' Clears any subfamily chosen under the previous family.
        CmbSubFamilia.Value = Nothing

    End Sub

    Private Sub CmbSubFamilia_Enter( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) _
                Handles CmbSubFamilia.Enter

        ' Warns on entry if the type or family prerequisites are missing.
        ValidarSubfamilia()

    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click

        ' Also handles BtnCancelar.Click and sets the same Cancel result as CmdCancelar_Click.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub
End Class
