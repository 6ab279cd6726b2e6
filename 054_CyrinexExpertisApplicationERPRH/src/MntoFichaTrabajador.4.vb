' Drives the interface of a worker record form that inherits SimpleMnto, reacting to record, tab,
' lookup, combo and grid events. Record events keep the contracts grid pointed at the contracts
' node's entity and switch the filter button and the worker ID box according to the record state.
' Identity document, Social Security number parts and combo values are checked as focus leaves
' each control. Lookups are chained so that country, postal code and company narrow the postal
' code, town, section and trade searches. Grid handlers fill dependent grids, allow or block cell
' editing and pick row styles. Option Compare Text makes every string comparison here ignore case,
' including tab keys and column keys.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Janus.Windows.GridEX


Partial Public Class MntoFichaTrabajador
    Inherits SimpleMnto

#Region " Gestión del Interfaz "

    ''' <summary>
    ''' After any add, update or delete, re-run InicializeNeededData so the contracts grid again
    ''' takes its entity name from the contracts node.
    ''' </summary>
    Protected Overridable Sub Added_Updated_Deleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordAdded, Me.RecordUpdated, Me.RecordDeleted

        InicializeNeededData()

    End Sub


    ''' <summary>
    ''' While navigating, the filter button is enabled and the worker ID is locked; in any other
    ''' state the filter button is disabled and the ID is unlocked only for a newly added row, so
    ''' editing an existing record leaves the ID read-only.
    ''' </summary>
    Protected Overridable Sub MntoFichaTrabajador_RecordStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordStateChanged

        If Me.RecordsState = Engine.UI.RecordsState.Navigating Then
            Me.btnFiltro.Enabled = Janus.Windows.UI.InheritableBoolean.True
            Me.txtIDOperario.ReadOnly = True
        Else
            Me.btnFiltro.Enabled = Janus.Windows.UI.InheritableBoolean.False
            If Me.CurrentRow.RowState = DataRowState.Added Then
                Me.txtIDOperario.ReadOnly = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies the contracts node's entity name onto the contracts grid; it is overridable and also
    ''' runs after each add, update or delete.
    ''' </summary>
    Protected Overridable Sub InicializeNeededData()

        Me.GridContratos.EntityName = Me.ndContratos.EntityName

    End Sub

    Protected Overridable Sub TabOperario_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabOperario.Click
        ' The selected tab's key decides which grids are filled; under Option Compare Text the key
        ' matches regardless of case.
        Dim strCodigoPestaña As String = TabOperario.SelectedTab.Key

        If strCodigoPestaña = cnCONTRATOS Then
            ' With contract rows present, bind them and select the first row; otherwise clear the
            ' contract-days label and the contracts, leave-of-absence and history grids, and block
            ' new rows in history and contract annotations while no contract is listed.
            If Not ndContratos.Data Is Nothing AndAlso ndContratos.Data.Rows.Count > 0 Then
                Me.GridContratos.DataSource = Me.ndContratos.Data
                Me.GridContratos.Row = 0
            Else
                Me.ulDiasContrato.Text = String.Empty
                Me.GridExcedencias.DataSource = Nothing
                Me.GridContratos.DataSource = Nothing
                Me.GridHistorial.DataSource = Nothing
                Me.GridHistorial.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
                Me.GridAnotacionesContrato.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
            End If

        ElseIf strCodigoPestaña = "Satisfaccion" Then
            ' Selecting the first survey row is followed by a direct call to the selection handler
            ' so the dimension and result grids load for that row; with no surveys both are
            ' unbound.
            If Me.GridEncuesta.RowCount > 0 Then
                Me.GridEncuesta.Row = 0

                GridEncuesta_SelectionChanged(Me.GridEncuesta, New System.EventArgs)
            Else
                Me.GridDimension.DataSource = Nothing
                Me.GridResultadoEncuesta.DataSource = Nothing
            End If

        End If

    End Sub

    ''' <summary>
    ''' Value is a worker ID raised by the contract control; when no data entry is pending, all
    ''' records are shown and the form jumps to that worker, with blnCancelFilterCiteria set only
    ''' for the duration of those two calls.
    ''' </summary>
    Protected Overridable Sub CtlContrato2_OperarioSelected(ByVal Value As String) Handles CtlContrato2.OperarioSelected
        If Me.RecordsState <> Engine.UI.RecordsState.DataEntry Then
            Me.blnCancelFilterCiteria = True
            Me.VerTodos(True)

            Me.GotoRecord(DataProviderActions.None, New StringFilterItem("IDOperario", Value), Nothing)
            Me.blnCancelFilterCiteria = False
        Else
            ' During data entry the jump is refused and the user is told there is unsaved data.
            Engine.UI.ExpertisApp.GenerateMessage("Hay datos pendientes de guardar.")
        End If


    End Sub

#End Region

#Region " Validation "

    Protected Overridable Sub txtDNI_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDNI.Validating
        ' Document number, country and document type are validated together, so a change in any of
        ' the three re-runs the same check; none of these handlers cancels the event, so focus
        ' always moves on.
        ValidaDocumentoIdentificativo()

    End Sub


    Protected Overridable Sub advIDPais_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles advIDPais.Validating
        ValidaDocumentoIdentificativo()
    End Sub

    Protected Overridable Sub CmbTipoDocIdent_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbTipoDocIdentidad.Validating
        ValidaDocumentoIdentificativo()
    End Sub

    ''' <summary>
    ''' An empty document is skipped. Otherwise the number, country and type go to
    ''' Comunes.ValidarDocumentoIdentificativo through ExecuteTask, and the returned object replaces
    ''' the one sent. A correct document needs nothing more; an incorrect one with a suggested
    ''' correction prompts Yes/No to replace the text; an incorrect one with no suggestion shows a
    ''' warning naming the expected document type.
    ''' </summary>
    Protected Overridable Sub ValidaDocumentoIdentificativo()
        Dim objDocIdentificacion As DataDocIdentificacion

        If Engine.Length(Me.txtDNI.Text) > 0 Then
            objDocIdentificacion = New DataDocIdentificacion(Me.txtDNI.Text, Me.advIDPais.Text, Me.cmbTipoDocIdentidad.Value)
            objDocIdentificacion = ExpertisApp.ExecuteTask(Of DataDocIdentificacion, DataDocIdentificacion)(AddressOf Comunes.ValidarDocumentoIdentificativo, objDocIdentificacion)

            If Not objDocIdentificacion.EsCorrecto Then
                If Engine.Length(objDocIdentificacion.DocumentoCorrecto) > 0 Then
                    If ExpertisApp.GenerateMessage("El Documento es incorrecto. Debería ser {0}. ¿Desea reemplazarlo por el correcto?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, objDocIdentificacion.DocumentoCorrecto) = Windows.Forms.DialogResult.Yes Then
                        Me.txtDNI.Text = objDocIdentificacion.DocumentoCorrecto
                    Else
                        'Si el usuario decide no reemplazar el documento incorrecto por el correcto, entonces para
                        'dar mas flexibilidad, permito que conserve el documento incorrecto
                    End If
                Else
                    ExpertisApp.GenerateMessage("El Documento introducido no es un {0}. Intoduzca uno correcto o cambie de tipo de documento", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, objDocIdentificacion.TipoDocumento)
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' The age is recalculated only when the control holds a valid date; an invalid entry leaves
    ''' the age label as it was.
    ''' </summary>
    Protected Overridable Sub clbFechaNacimiento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles clbFechaNacimiento.LostFocus
        If IsDate(Me.clbFechaNacimiento.Value) Then
            TratarEdad()
        End If

    End Sub

    ''' <summary>
    ''' The age is worked out by General.Edad from the current row's FechaNacimiento field rather
    ''' than from the control; an empty field clears the age label.
    ''' </summary>
    Protected Overridable Sub TratarEdad()
        If Engine.Length(Me.CurrentRow("FechaNacimiento")) > 0 Then
            If Engine.Length(Me.CurrentRow("FechaNacimiento")) > 0 Then
                Me.ulEdad.Text = General.Edad(CDate(Me.CurrentRow("FechaNacimiento")))
            Else
                Me.ulEdad.Text = String.Empty
            End If
        Else
            Me.ulEdad.Text = String.Empty
        End If


    End Sub

    ''' <summary>
    ''' The prefix part of the Social Security number is kept at two digits: an empty box becomes
    ''' "00", a non-numeric entry cancels validation and keeps focus, and a single digit is
    ''' left-padded, so "7" becomes "07". Entries of two or more characters are left untouched.
    ''' </summary>
    Protected Overridable Sub txtPrefijoNSS_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPrefijoNSS.Validating
        If Engine.Length(Me.txtPrefijoNSS.Text) > 0 Then
            If Not IsNumeric(Me.txtPrefijoNSS.Text) Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("Campo no numérico.")
            ElseIf Engine.Length(Me.txtPrefijoNSS.Text) < 2 Then
                Me.txtPrefijoNSS.Text = Format(CInt(Me.txtPrefijoNSS.Text), New String("0"c, 2))
            End If
        Else
            Me.txtPrefijoNSS.Text = Format(0, New String("0"c, 2))
        End If

    End Sub

    ''' <summary>
    ''' The main part is padded to eight digits the same way: "1234" becomes "00001234" and an empty
    ''' box becomes "00000000"; non-numeric text cancels validation and keeps focus.
    ''' </summary>
    Protected Overridable Sub txtNSS_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNSS.Validating
        If Engine.Length(Me.txtNSS.Text) > 0 Then
            If Not IsNumeric(Me.txtNSS.Text) Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("Campo no numérico.")
            ElseIf Engine.Length(Me.txtNSS.Text) < 8 Then
                Me.txtNSS.Text = Format(CInt(Me.txtNSS.Text), New String("0"c, 8))
            End If
        Else
            Me.txtNSS.Text = Format(0, New String("0"c, 8))
        End If

    End Sub

    ''' <summary>
    ''' The suffix follows the prefix rules: two digits, "5" becomes "05", empty becomes "00", and
    ''' non-numeric text cancels validation.
    ''' </summary>
    Protected Overridable Sub txtSufijoNSS_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSufijoNSS.Validating
        If Engine.Length(Me.txtSufijoNSS.Text) > 0 Then
            If Not IsNumeric(Me.txtSufijoNSS.Text) Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("Campo no numérico.")
            ElseIf Engine.Length(Me.txtSufijoNSS.Text) < 2 Then
                Me.txtSufijoNSS.Text = Format(CInt(Me.txtSufijoNSS.Text), New String("0"c, 2))
            End If
        Else
            Me.txtSufijoNSS.Text = Format(0, New String("0"c, 2))
        End If


    End Sub

#End Region

#Region " Búsquedas "

    ''' <summary>
    ''' When a country is entered, the postal code search only offers codes of that country;
    ''' otherwise it is unrestricted.
    ''' </summary>
    Protected Overridable Sub advCodPostal_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles advCodPostal.SetPredefinedFilter
        If Engine.Length(Me.advIDPais.Text) > 0 Then
            e.Filter.Add(New StringFilterItem("IDPais", Me.advIDPais.Text))
        End If

    End Sub

    ''' <summary>
    ''' A postal code missing from the lookup is accepted: the event is marked handled and is not
    ''' cancelled.
    ''' </summary>
    Protected Overridable Sub advCodPostal_NotInList(ByVal sender As Object, ByVal e As NotInListEventArgs) Handles advCodPostal.NotInList
        e.Handled = True
        e.Cancel = False
    End Sub


    ''' <summary>
    ''' The town search is narrowed by country and by postal code, each only when filled; with both
    ''' filled, both conditions apply.
    ''' </summary>
    Protected Overridable Sub advPoblacion_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles advPoblacion.SetPredefinedFilter
        If Engine.Length(Me.advIDPais.Text) > 0 Then
            e.Filter.Add(New StringFilterItem("IDPais", Me.advIDPais.Text))
        End If
        If Engine.Length(Me.advCodPostal.Text) > 0 Then
            e.Filter.Add(New StringFilterItem("CodPostal", Me.advCodPostal.Text))
        End If

    End Sub

    ''' <summary>
    ''' Country, postal code and province are taken from the first selected row, and only non-empty
    ''' values overwrite the form, so a blank in the lookup row does not erase what the user typed.
    ''' </summary>
    Protected Overridable Sub advPoblacion_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advPoblacion.SelectionChanged
        If Not e.Selected Is Nothing Then
            If Engine.Length(e.Selected.Rows(0)("IDPais")) > 0 Then
                Me.advIDPais.Text = e.Selected.Rows(0)("IDPais")
            End If

            If Engine.Length(e.Selected.Rows(0)("CodPostal")) > 0 Then
                Me.advCodPostal.Text = e.Selected.Rows(0)("CodPostal")
            End If

            If Engine.Length(e.Selected.Rows(0)("DescProvincia")) > 0 Then
                Me.txtProvincia.Text = e.Selected.Rows(0)("DescProvincia")
            End If
        End If

    End Sub

    ''' <summary>
    ''' A town missing from the lookup is accepted in the same way as a postal code.
    ''' </summary>
    Protected Overridable Sub advPoblacion_NotInList(ByVal sender As Object, ByVal e As NotInListEventArgs) Handles advPoblacion.NotInList
        e.Handled = True
        e.Cancel = False
    End Sub

    ''' <summary>
    ''' Sections are limited to the chosen company; with no company the search is unrestricted.
    ''' </summary>
    Protected Overridable Sub advIDSeccion_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles advIDSeccion.SetPredefinedFilter
        If Engine.Length(Me.advIDEmpresa.Value) > 0 Then
            e.Filter.Add(New StringFilterItem("IdEmpresa", Me.advIDEmpresa.Value))
        End If

    End Sub

    Protected Overridable Sub advIDSeccion_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advIDSeccion.SelectionChanged
        If Not e.Selected Is Nothing Then
            ' Appending String.Empty turns a null description into an empty string before it
            ' reaches the label.
            Me.ulDescSeccion.Text = e.Selected.Rows(0)("DescSeccion") & String.Empty
        End If

    End Sub

    ''' <summary>
    ''' Because the section search depends on the company, leaving the company box always clears the
    ''' section and its description; the company description is cleared only when the company is
    ''' empty.
    ''' </summary>
    Protected Overridable Sub advIDEmpresa_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advIDEmpresa.Validated
        If Engine.Length(Me.advIDEmpresa.Text) = 0 Then
            Me.ulDescEmpresa.Text = String.Empty
        End If
        Me.advIDSeccion.Text = String.Empty
        Me.ulDescSeccion.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Both situation lookups share this handler, which only sets mblnActivarVerTodos and never
    ''' resets it.
    ''' </summary>
    Protected Overridable Sub advIdSituacion_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles advIdSituacion.Validating, advIdSituacion2.Validating

        'Se activa para que muestre todos los datos existentes
        Me.mblnActivarVerTodos = True

    End Sub

    ''' <summary>
    ''' Situation details are limited to the Estado of the row selected in the first situation
    ''' lookup; with no selected row or an empty Estado, no restriction is added.
    ''' </summary>
    Protected Overridable Sub advIdSituacionDetalle_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles advIdSituacionDetalle.SetPredefinedFilter

        Dim drSearch As DataRow = Me.advIdSituacion.SelectedRow

        If Not drSearch Is Nothing AndAlso Engine.Length(drSearch("Estado")) > 0 Then
            e.Filter.Add(New StringFilterItem("Estado", drSearch("Estado")))
        End If

    End Sub


    ''' <summary>
    ''' With a company entered, trades are offered if they belong to that company or have no company
    ''' at all (OR of equality and IsNull); with no company the search is unrestricted.
    ''' </summary>
    Protected Overridable Sub AdvIDOficio_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advIdOficio.SetPredefinedFilter
        If Engine.Length(Me.advIDEmpresa.Text) > 0 Then
            Dim fOficio As New Engine.Filter(FilterUnionOperator.Or)
            fOficio.Add("IdEmpresa", FilterOperator.Equal, Me.advIDEmpresa.Text)
            fOficio.Add(New IsNullFilterItem("IdEmpresa", True))
            e.Filter.Add(fOficio)

        End If
    End Sub

#End Region

#Region " Combos "
    ''' <summary>
    ''' The typed marital status is checked by filtering the combo's own DataView to that ID; no
    ''' match cancels validation and keeps focus. The RowFilter is reset afterwards so the combo
    ''' lists every row again.
    ''' </summary>
    Protected Overridable Sub cmbIDEstadoCivil_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbIDEstadoCivil.Validating

        Dim dv As DataView

        If Engine.Length(Me.cmbIDEstadoCivil.Value) > 0 Then
            dv = Me.cmbIDEstadoCivil.DataSource
            dv.RowFilter = New StringFilterItem("IDEstadoCivil", FilterOperator.Equal, Me.cmbIDEstadoCivil.Value).Compose(New AdoFilterComposer)
            If dv.Count = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("El Estado Civil no existe.")
            End If
            dv.RowFilter = String.Empty
        End If

    End Sub

    ''' <summary>
    ''' Same check against the group combo's DataView, with the filter cleared afterwards.
    ''' </summary>
    Protected Overridable Sub cmbIDColectivo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbIDColectivo.Validating

        Dim dv As DataView

        If Engine.Length(Me.cmbIDColectivo.Value) > 0 Then
            dv = Me.cmbIDColectivo.DataSource
            dv.RowFilter = New StringFilterItem("IDColectivo", FilterOperator.Equal, Me.cmbIDColectivo.Value).Compose(New AdoFilterComposer)
            If dv.Count = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("El Colectivo no existe.")
            End If
            dv.RowFilter = String.Empty
        End If

    End Sub

    ''' <summary>
    ''' Same check against the licence type combo's DataView, with the filter cleared afterwards.
    ''' </summary>
    Protected Overridable Sub cmbIDCarnet_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbIDCarnet.Validating

        Dim dv As DataView

        If Engine.Length(Me.cmbIDCarnet.Value) > 0 Then
            dv = Me.cmbIDCarnet.DataSource
            dv.RowFilter = New StringFilterItem("IDCarnet", FilterOperator.Equal, Me.cmbIDCarnet.Value).Compose(New AdoFilterComposer)
            If dv.Count = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("El Tipo Carnet no existe.")
            End If
            dv.RowFilter = String.Empty
        End If

    End Sub

    ''' <summary>
    ''' Same check against the reference calendar combo, matching on IDCalendario.
    ''' </summary>
    Protected Overridable Sub cbxCalendarioRef_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxCalendarioRef.Validating

        Dim dv As DataView

        If Engine.Length(Me.cbxCalendarioRef.Value) > 0 Then
            dv = Me.cbxCalendarioRef.DataSource
            dv.RowFilter = New StringFilterItem("IDCalendario", FilterOperator.Equal, Me.cbxCalendarioRef.Value).Compose(New AdoFilterComposer)
            If dv.Count = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("El Calendario no existe.")
            End If
            dv.RowFilter = String.Empty
        End If

    End Sub

#End Region

#Region " Grids "

    ''' <summary>
    ''' A child's birth date can be edited only when the contact row is marked as a child; a null
    ''' Hijo counts as False.
    ''' </summary>
    Protected Overridable Sub GridPersContacto_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridPersContacto.EditingCell
        With Me.GridPersContacto
            Select Case e.Column.Key
                Case "FechaNacHijo"
                    If Not Engine.Nz(.GetValue("Hijo"), False) Then
                        e.Cancel = True
                    End If
            End Select
        End With

    End Sub
    ''' <summary>
    ''' The Email column's button sends mail only when the clicked cell holds an address; the
    ''' address is read from the row's EMail value.
    ''' </summary>
    Protected Overridable Sub GridPersContacto_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridPersContacto.ColumnButtonClick
        With Me.GridPersContacto
            Select Case e.Column.Key
                Case "Email"
                    If Engine.Length(.Value(e.Column.Index)) > 0 Then
                        MandarEmail(.GetValue("EMail"))
                    End If
            End Select
        End With

    End Sub

    ''' <summary>
    ''' A click on a cell or row in the Texto column opens the notes editor with the current text,
    ''' and the result is written back only when it differs, so an unchanged edit does not touch the
    ''' cell.
    ''' </summary>
    Protected Overridable Sub GridPerfilIdiomas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridPerfilIdiomas.Click
        Dim selectedArea As GridArea
        Dim strNombreColumna As String
        Dim StrResultado As String

        With Me.GridPerfilIdiomas
            selectedArea = .HitTest()

            If selectedArea = GridArea.Cell Or selectedArea = GridArea.Row Then
                Dim column As GridEXColumn = .ColumnFromPoint
                If Not IsNothing(column) Then
                    strNombreColumna = column.Key
                    Select Case strNombreColumna
                        Case "Texto"
                            StrResultado = General.AbrirObservaciones(.GetValue(column.Key) & String.Empty, "", False)
                            If .GetValue(column.Key) & String.Empty <> StrResultado Then
                                .SetValue(column.Key, StrResultado)
                            End If
                    End Select
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Language titles are filtered by the row's language; with no language set, NoRowsFilterItem
    ''' makes the search return nothing.
    ''' </summary>
    Protected Overridable Sub GridPerfilIdiomas_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridPerfilIdiomas.AdvSearchSetPredefinedFilter

        With Me.GridPerfilIdiomas
            Select Case e.Key
                Case "IDIdiomaTitulo"
                    If Engine.Length(.GetValue("IDIdioma")) > 0 Then
                        e.Filter.Add(New StringFilterItem("IDIdioma", .GetValue("IDIdioma")))
                    Else
                        e.Filter.Add(New NoRowsFilterItem)
                    End If
            End Select
        End With

    End Sub

    ''' <summary>
    ''' The title column shows its button and can be edited only when the row has a language. Each
    ''' edit attempt resets the button style of the whole column, not only the current cell.
    ''' </summary>
    Protected Overridable Sub GridPerfilIdiomas_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridPerfilIdiomas.EditingCell

        With Me.GridPerfilIdiomas
            Select Case e.Column.Key
                Case "IDIdiomaTitulo"
                    If Engine.Length(.GetValue("IDIdioma")) > 0 Then
                        .Columns.Item(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EditButton
                    Else
                        .Columns.Item(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        e.Cancel = True
                    End If
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Studies are filtered by the row's academic level; with no level set the search returns no
    ''' rows.
    ''' </summary>
    Protected Overridable Sub GridEstudios_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridEstudios.AdvSearchSetPredefinedFilter

        With Me.GridEstudios
            Select Case e.Key
                Case "IDEstudio"
                    If Engine.Length(.GetValue("IDNivelAcademico")) > 0 Then
                        e.Filter.Add(New StringFilterItem("IDNivelAcademico", .GetValue("IDNivelAcademico")))
                    Else
                        e.Filter.Add(New NoRowsFilterItem)
                    End If
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Both the status ID and status description cells take the format style named "FMT" followed
    ''' by the status ID, so status 2 uses "FMT2"; the whole row uses FormatStyleActivo when Activo
    ''' is true and FormatStyleNone otherwise.
    ''' </summary>
    Protected Overridable Sub GridContratos_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridContratos.FormattingRow

        e.Row.Cells("IdEstado").FormatStyle = Me.GridContratos.FormatStyles("FMT" & e.Row.Cells("IdEstado").Value)
        e.Row.Cells("DescEstado").FormatStyle = Me.GridContratos.FormatStyles("FMT" & e.Row.Cells("IdEstado").Value)

        If Engine.Nz(e.Row.Cells("Activo").Value) Then
            e.Row.RowStyle = Me.GridContratos.FormatStyles("FormatStyleActivo")
        Else
            e.Row.RowStyle = Me.GridContratos.FormatStyles("FormatStyleNone")
        End If

    End Sub

#End Region

End Class
