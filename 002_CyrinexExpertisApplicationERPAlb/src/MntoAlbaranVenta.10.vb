' Handles the events of the sales delivery note maintenance form: business rule calls, the lines
' grid, and report export. Before a line rule runs, BusinessCalling saves the line's price,
' discounts and second-unit quantity and fills the rule context from the header row. After the
' rule, BusinessCalled compares the results with those saved values, asks the user about price
' changes, and refreshes the grid. The mblnAbrirEvaluador flag set there makes CellUpdated open
' the configurator form, and FrmActionClosed re-runs the article rules when that form closes.
' Option Compare Text makes string comparisons here, such as report aliases, case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers

Partial Public Class MntoAlbaranVenta
    Inherits SimpleMnto

#Region " Eventos "

#Region " Control Nº Series (Stockables) "
#End Region

#Region " Datos importación "
#End Region

#Region " Eventos de Formulario "

    Private Sub MntoAlbaranVenta_BusinessCalling(sender As Object, e As BusinessCallingEventArgs) Handles Me.BusinessCalling

        ' Reset on every call, so the second-unit warning in BusinessCalled only fires when this
        ' same call sets it again.
        mblnComprobarQInterna2 = False
        ' Cleared so context values from an earlier call or another entity never reach this rule.
        e.Data.Context.Clear()
        Select Case e.EntityName


            Case GridLineaAlbaran.EntityName

                'Gestión de Datos de importación
                If Not MDatArt Is Nothing AndAlso Length(MDatArt.IDArticulo) > 0 Then
                    ' An article chosen through import data overrides the grid value in both
                    ' current and new data, so the rule evaluates the imported article.
                    e.Data.CurrentData("IDArticulo") = MDatArt.IDArticulo
                    e.Data.NewData("IDArticulo") = MDatArt.IDArticulo
                End If

                ' The context starts as a copy of the header row, so line rules can read header
                ' fields; exercise and date are added on top.
                e.Data.Context = New BusinessData(Me.CurrentRow)

                e.Data.Context("IDEjercicio") = mstrEjercicio
                e.Data.Context("Fecha") = CurrentRow("FechaAlbaran")

                ' Para que se pueda reconfigurar un Artículo bloqueado.
                e.Data.Context("ValidarBloqueoArticulo") = True

                ' BusinessCalled empties mIDArticuloRef after each line call, so a reference
                ' article applies to one call only.
                If mIDArticuloRef <> String.Empty Then
                    e.Data.Context("IDArticuloRef") = mIDArticuloRef
                End If

                ' Snapshot taken before the rule runs; BusinessCalled compares against it. A
                ' direct price edit takes precedence: if NewData holds both Precio and Dto1, only
                ' mblnCambioPrecioManual is set, so discount changes made by the rule can still
                ' prompt.
                mblnCambioPrecioManual = False
                mblnCambioDescuentos = False
                mPrecioAnterior = CDbl(e.Data.CurrentData("Precio"))
                mDto1Anterior = CDbl(e.Data.CurrentData("Dto1"))
                mDto2Anterior = CDbl(e.Data.CurrentData("Dto2"))
                mDto3Anterior = CDbl(e.Data.CurrentData("Dto3"))
                If e.Data.NewData.Contains("Precio") Then
                    mblnCambioPrecioManual = True
                ElseIf e.Data.NewData.Contains("Dto1") OrElse e.Data.NewData.Contains("Dto2") OrElse e.Data.NewData.Contains("Dto3") Then
                    mblnCambioDescuentos = True
                End If

                ' With double-unit stock, a quantity edit on a line that has a second unit records
                ' QInterna2, to detect when the rule leaves it unchanged.
                If mblnStkDobleUnidad AndAlso e.Data.CurrentData.ContainsKey("IDUDInterna2") AndAlso Length(e.Data.CurrentData("IDUDInterna2")) > 0 Then
                    If e.Data.NewData.Contains("QServida") OrElse e.Data.NewData.Contains("QInterna") Then
                        mblnComprobarQInterna2 = True
                        mQInterna2 = CDbl(e.Data.CurrentData("QInterna2"))
                    End If
                End If

            Case Me.EntityName

                ' Lines are sent only on an address change, so the header rule can return updated
                ' lines under "Lineas".
                If e.Data.NewData.ContainsKey("IDDireccion") Then
                    e.Data.Context("Lineas") = GridLineaAlbaran.DataSource
                End If

        End Select


    End Sub

    Private Sub MntoAlbaranVenta_BusinessCalled(sender As Object, e As BusinessCalledEventArgs) Handles Me.BusinessCalled
        If Not IsNothing(e.Data) Then
            ' A returned "GridAlbaran" table replaces the grid source, whichever entity ran.
            If e.Data.ContainsKey("GridAlbaran") Then
                GridLineaAlbaran.DataSource = CType(e.Data("GridAlbaran"), DataTable)
            End If

            'Si la regla ha generado datos de comportamiento para configurarlo
            If e.EntityName = GridLineaAlbaran.EntityName AndAlso e.Data.ContainsKey("Configurable") Then
                ' Consumed by CellUpdated on IDArticulo to offer the configurator.
                mblnAbrirEvaluador = CBool(e.Data("Configurable"))
            End If

            Select Case e.EntityName
                Case GridLineaAlbaran.EntityName
                    ' Skipped for the new-row position (-1). Example: saved price 10, the user
                    ' edits QServida, the rule returns 9; the price was not edited by hand, so the
                    ' user is asked.
                    If GridLineaAlbaran.Row <> -1 Then
                        If (Not mblnCambioPrecioManual AndAlso mPrecioAnterior <> e.Data("Precio")) OrElse _
                           (Not mblnCambioDescuentos AndAlso (mDto1Anterior <> e.Data("Dto1") OrElse mDto2Anterior <> e.Data("Dto2") OrElse mDto3Anterior <> e.Data("Dto3"))) Then
                            If ExpertisApp.GenerateMessage("Ha cambiado el precio y/o descuentos. ¿Desea mantener el precio/descuentos anterior/es?", _
                                                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                e.Data("Dto1") = mDto1Anterior
                                e.Data("Dto2") = mDto2Anterior
                                e.Data("Dto3") = mDto3Anterior
                                ' On Yes, the discounts are restored directly and the price rule
                                ' is re-run with the old price, so that values derived from the
                                ' price are recalculated; its result replaces e.Data.
                                e.Data = New AlbaranVentaLinea().ApplyBusinessRule("Precio", mPrecioAnterior, e.Data, New BusinessData(CurrentRow))
                            End If
                        End If
                    End If

                    If mblnStkDobleUnidad AndAlso e.Data.ContainsKey("IDUDInterna2") AndAlso Length(e.Data("IDUDInterna2")) > 0 Then
                        ' An unchanged QInterna2 after a quantity edit means the second unit was
                        ' not recalculated, so the user is reminded to enter it.
                        If mblnComprobarQInterna2 AndAlso mQInterna2 = e.Data("QInterna2") Then
                            ExpertisApp.GenerateMessage("Debe indicar la Cantidad de la segunda unidad.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If

                    mIDArticuloRef = String.Empty
                Case Me.EntityName
                    If e.Data.ContainsKey("Lineas") Then
                        ' The header rule's updated lines replace the grid contents.
                        GridLineaAlbaran.DataSource = e.Data("Lineas")
                    End If
            End Select
        End If
    End Sub

    Protected Overridable Sub MntoAlbaranVenta_SetReportOptions(sender As Object, e As ReportExportOptionsEventArgs) Handles Me.SetReportExportOptions
        ' The quality certificate report is cancelled when the customer checkbox is unchecked; the
        ' options below are still set.
        If e.Alias = "vrptcertificadocalidad" AndAlso Not ChkCertificadoCalidad.Checked Then
            ExpertisApp.GenerateMessage("El cliente no tiene certificado de calidad", MessageBoxButtons.OK, MessageBoxIcon.Information)
            e.Cancel = True
        End If

        e.Options.PromptUser = True

        ' Dirección de envío
        If Length(CurrentRow.Item("Email")) > 0 Then
            ' The header email pre-fills the mail recipients.
            e.Options.ExportToMail.MailToList = CType(Me.CurrentRow.Item("Email"), String)
        End If
    End Sub

    Protected Overridable Sub MntoAlbaranVenta_SetReportDataSource(
        sender As Object, e As ReportDataSourceEventArgs) Handles Me.SetReportDataSource
        ' The default copy count comes from the header field NumeroCopiasAlbaranes.
        e.AuxiliarTableSettings.CopiesDefaultvalue = CInt(CurrentRow("NumeroCopiasAlbaranes"))
    End Sub

    Protected Overridable Sub MntoAlbaranVenta_SetReportDesignObjects(
        sender As Object, e As ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects
        Select Case e.Alias
            Case "ALBSERVAL"
                ' The service layout is cancelled unless the delivery note type is Servicio;
                ' appending String.Empty turns a Nothing value into an empty string before the
                ' comparison.
                e.Cancel = AdvTipoAlbaran.Value & String.Empty <> MUdtTipoAlbaran.Servicio
        End Select
    End Sub

#End Region


#Region "Eventos del Grid"

    Private Sub GridLineaAlbaran_AddingRecord(ByVal sender As Object, ByVal e As CancelEventArgs) Handles GridLineaAlbaran.AddingRecord
        ' Adding validates with True; updating and FrmActionClosed pass False for existing rows.
        e.Cancel = Not ValidarDatos(True)
    End Sub

    Private Sub GridLineaAlbaran_UpdatingRecord(sender As Object, e As CancelEventArgs) Handles GridLineaAlbaran.UpdatingRecord
        ' On the new row (-1), the order is RowCount + 1; with 5 rows the new line gets 6. Under
        ' rental management, the header's work is copied too.
        If Me.GridLineaAlbaran.Row = -1 Then
            Me.GridLineaAlbaran.SetValue("IdOrdenLinea", Me.GridLineaAlbaran.RowCount + 1)
            If MBlnGestionAlquileres Then
                If Length(AdvObra.Value) > 0 Then
                    Me.GridLineaAlbaran.SetValue("IDObra", AdvObra.Value)
                    Me.GridLineaAlbaran.SetValue("NObra", AdvObra.Text)
                End If
            End If
        End If
        e.Cancel = Not ValidarDatos(False)
    End Sub

    Private Sub GridLineaAlbaran_RecordAdded(ByVal sender As Object, ByVal e As EventArgs) Handles GridLineaAlbaran.RecordAdded
        NumerosDeSerie()
        VisibilidadColumnaDesglose()
        ' After an add, the grid source is replaced by the table TratarOrdenesLinea returns for
        ' IDOrdenLinea, called with True; after an update it is called with False.
        GridLineaAlbaran.DataSource = TratarOrdenesLinea(CType(GridLineaAlbaran.DataSource, DataTable), "IDOrdenLinea", True)
    End Sub

    Private Sub GridLineaAlbaran_RecordUpdated(sender As Object, e As EventArgs) Handles GridLineaAlbaran.RecordUpdated
        GridLineaAlbaran.DataSource = TratarOrdenesLinea(CType(GridLineaAlbaran.DataSource, DataTable), "IDOrdenLinea", False)
    End Sub

    Protected Overridable Sub GridLineaAlbaran_UpdatingCell(sender As Object, e As UpdatingCellEventArgs) Handles GridLineaAlbaran.UpdatingCell
        Select Case e.Column.Key
            Case "QInterna"
                ' Clearing QInterna restores the cell's initial value instead of leaving it empty.
                If Length(e.Value) = 0 Then
                    e.Value = e.InitialValue
                End If

            Case "CContable"
                If Length(Me.CurrentRow.Item("IDEjercicio")) > 0 Then
                    Dim strEjercicio As String = Me.CurrentRow.Item("IDEjercicio")
                    'Modificamos el valor con los criterios necesarios
                    Dim intNDigitos As Integer = New EjercicioContable().GetNDigitosAuxiliar(strEjercicio)
                    ' The typed account is expanded by PuntoPorCero using the exercise's auxiliary
                    ' digit count.
                    e.Value = PuntoPorCero(Nz(e.Value, String.Empty), intNDigitos, strEjercicio)
                End If

            Case "Dto1", "Dto2", "Dto3", "Dto", "DtoProntoPago"
                ' Values above 100 are rejected; exactly 100 is accepted.
                If e.Value > 100 Then
                    ExpertisApp.GenerateMessage("El Descuento introducido no puede ser superior a 100%.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    e.Cancel = True
                End If
        End Select

    End Sub

    Private Sub GridLineaAlbaran_CellUpdated(sender As Object, e As ColumnActionEventArgs) Handles GridLineaAlbaran.CellUpdated
        Select Case e.Column.Key

            Case "Lote"
                ' Cuando se ha clocado un lote con nºs de serie obligado tiene que estar activo
                ' Un mostrador no contabiliza el stock, necesita que esté activo
                ' --------------------------------------------------------------------------------
                If CType(Me.GridLineaAlbaran.GetValue("NSerieObligatorio"), Boolean) = True Then
                    Me.GridLineaAlbaran.SetValue("IDEstadoActivo", MSeries.ValorPorDefectoSeleccionEstado)
                    Me.GridLineaAlbaran.SetValue("IDOperario", mOperarioUsuario)
                End If

            Case "IDArticulo"
                ' Si el artículo es configurable
                ' --------------------------------------------------------------------------------
                If mblnAbrirEvaluador Then
                    If ExpertisApp.GenerateMessage("Este Artículo es configurable. ¿Desea realizar su configuración.?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        ' The row, original article and quantity are saved for FrmActionClosed.
                        ' Turning off UpdateOnLeave keeps the row uncommitted while the
                        ' configurator is open, and the Disposed handler resumes the work.
                        mintRow = GridLineaAlbaran.Row
                        mOriginalValueArticulo = CStr(GridLineaAlbaran.Value("IDArticulo"))
                        mOriginalValueQServida = CDbl(GridLineaAlbaran.Value("QServida"))

                        mIDArticuloConfig = CStr(GridLineaAlbaran.Value("IDArticulo"))
                        GridLineaAlbaran.UpdateOnLeave = False
                        Dim oPars As New Hashtable
                        oPars.Add("IDArticulo", GridLineaAlbaran.Value("IDArticulo"))
                        Dim oForm As Object = ExpertisApp.OpenForm("EVALUADOR", Nothing, oPars, Nothing)
                        AddHandler CType(oForm, Windows.Forms.Form).Disposed, AddressOf FrmActionClosed
                    End If
                    ' Reset whether or not the user accepted, so the question is asked once per
                    ' rule result.
                    mblnAbrirEvaluador = False
                End If

                ' The imported article is written back once, then cleared so later edits are not
                ' overridden.
                If Not MDatArt Is Nothing AndAlso Length(MDatArt.IDArticulo) > 0 Then
                    GridLineaAlbaran.SetValue("IDArticulo", MDatArt.IDArticulo)
                    MDatArt = Nothing
                End If


            Case "Cantidad", "QServida", "QInterna"

                ' Skipped for lot- or serial-managed articles.
                If mblnStkDobleUnidad AndAlso Length(GridLineaAlbaran.Value("IDUDInterna2")) > 0 AndAlso Not Nz(GridLineaAlbaran.Value("GestionStockPorLotes"), False) AndAlso Not Nz(GridLineaAlbaran.Value("NSerieObligatorio"), False) Then
                    If Nz(GridLineaAlbaran.Value("QInterna2"), 0) = 0 Then
                        ExpertisApp.GenerateMessage("Debe introducir la Cantidad Interna en la Segunda Unidad.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If

        End Select

        ' Same ordering rule as UpdatingRecord, applied after any cell edit on the new row.
        If GridLineaAlbaran.Row = -1 Then
            GridLineaAlbaran.SetValue("IdOrdenLinea", GridLineaAlbaran.RowCount + 1)
        End If
    End Sub

#End Region

#Region "Funciones del Grid"

    ''' <summary>
    ''' The handler is removed so it runs once per configurator opening. The form is read
    ''' late-bound: a non-empty configured article replaces mIDArticuloConfig, otherwise the article
    ''' saved on opening is used.
    ''' </summary>
    Private Sub FrmActionClosed(ByVal sender As Object, ByVal e As EventArgs)
        RemoveHandler CType(sender, Windows.Forms.Form).Disposed, AddressOf FrmActionClosed
        If Length(sender.IDArticuloConfigurado) > 0 Then
            mIDArticuloConfig = CType(sender.IDArticuloConfigurado, String)
        End If
        Me.GridLineaAlbaran.Row = mintRow
        GridLineaAlbaran.InvokeBusinessRules("IDArticulo", mIDArticuloConfig, mOriginalValueArticulo)
        ' The quantity rule is re-run with 1 against the saved original quantity.
        GridLineaAlbaran.InvokeBusinessRules("QServida", 1, mOriginalValueQServida)
        Dim blnHuboError As Boolean = Not ValidarDatos(GridLineaAlbaran.Row = -1)
        ' On a validation failure, UpdateOnLeave stays off and the saved originals are kept, so
        ' the row stays uncommitted for correction.
        If Not blnHuboError Then
            GridLineaAlbaran.UpdateOnLeave = True
            GridLineaAlbaran.UpdateData()
            mOriginalValueArticulo = String.Empty
            mOriginalValueQServida = Nothing
        End If
    End Sub

#End Region

#End Region

#Region " Campos privados / U.D.T. "

#End Region

End Class
