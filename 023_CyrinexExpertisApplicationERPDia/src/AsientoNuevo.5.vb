' Handles the journal-entry lines grid: it formats the analytic-distribution cell of each row,
' decides which cells may be edited, and can copy the current line into a balancing line or fill a
' new row to absorb the entry's imbalance. On accept it saves the entry lines (Asientos) and the
' analytic rows (Analitica) through a process chosen by mTipoPantallaAsiento, reports the
' per-entry states that come back, and closes the form unless one of them is an error. The methods
' share the Grid, the Asientos and Analitica tables, mdtContraPartida and the imbalance total in
' fwiTotalDescuadre. CargarAsientoContrapartida and AccionIncrementarNAsiento only act while the
' grid sits on its new-row position (Row = -1). Option Compare Text makes every string comparison
' here case-insensitive, so a DH of "d" counts as "D".
Option Compare Text

#Region "Imports..."
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
#End Region

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class AsientoNuevo
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Variables privadas del formulario "

#End Region

#Region " Métodos auxiliares "

    ''' <summary>
    ''' When analytics are enabled, makes CuentaAnalitica a non-editable button column, then for
    ''' data rows looks up the row's account in the current fiscal year's plan. The cell becomes
    ''' editable if the account is analytic or mintContAnaliticaTipo is 2. It then picks an image: 1
    ''' if Analitica already holds rows for this IDApunte, otherwise 0 for a non-analytic account
    ''' and 2 for an analytic one. For example, an analytic account with no distribution yet gets
    ''' image 2.
    ''' </summary>
    Protected Overridable Sub FormatearGrid(ByVal gRow As Janus.Windows.GridEX.GridEXRow)
        Dim blnAnalitica As Boolean
        Dim dtPlan As DataTable
        Dim adrAnalitica() As DataRow
        ' Group and header rows can reach here as Nothing; there is nothing to format.
        If gRow Is Nothing Then Exit Sub
        If mblnAnalitica Then
            gRow.Cells("CuentaAnalitica").Column.AllowSize = False
            gRow.Cells("CuentaAnalitica").Column.ColumnType = Janus.Windows.GridEX.ColumnType.Button
            gRow.Cells("CuentaAnalitica").Column.EditType = Janus.Windows.GridEX.EditType.NoEdit
            If gRow.RowType = Janus.Windows.GridEX.RowType.Record Then
                Dim oPlan As New PlanContable
                ' If the account is not found in the plan, blnAnalitica stays False and the row is
                ' treated as non-analytic.
                dtPlan = oPlan.SelOnPrimaryKey(DiarioContableGeneral.mstrEjercicioActual, gRow.Cells("IDCContable").Value)
                If dtPlan.Rows.Count > 0 Then
                    blnAnalitica = CType(dtPlan.Rows(0)("Analitica"), Boolean)
                End If
                ' This reduces to blnAnalitica OrElse mintContAnaliticaTipo = 2, so type 2 also
                ' opens the distribution for non-analytic accounts.
                If blnAnalitica OrElse (Not blnAnalitica AndAlso mintContAnaliticaTipo = 2) Then
                    gRow.Cells("CuentaAnalitica").Column.EditType = Janus.Windows.GridEX.EditType.Default
                    ' The filter is built by concatenation, so an IDApunte of -3 gives
                    ' "IDApunte=-3".
                    adrAnalitica = Me.Analitica.Select("IDApunte=" & gRow.Cells("IDApunte").Value)
                    If Not adrAnalitica Is Nothing AndAlso adrAnalitica.Length > 0 Then
                        gRow.Cells("CuentaAnalitica").ImageIndex = 1
                    Else
                        If Not blnAnalitica Then
                            gRow.Cells("CuentaAnalitica").ImageIndex = 0
                        Else
                            gRow.Cells("CuentaAnalitica").ImageIndex = 2
                        End If
                    End If
                Else
                    gRow.Cells("CuentaAnalitica").Column.EditType = Janus.Windows.GridEX.EditType.NoEdit
                    gRow.Cells("CuentaAnalitica").ImageIndex = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs before each cell enters edit mode. Setting e.Cancel keeps the cell read-only. Both
    ''' debit columns also raise mblnEditandoDebe for other handlers.
    ''' </summary>
    Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "ImpDebeA"
                mblnEditandoDebe = True
            Case "ImpDebeB"
                mblnEditandoDebe = True
            Case "IDTipoApunte"
                'Si es un asiento generado por sistema y solo hay una opción de apunte, no deja modificarla
                'En la primera parte se valida que sea el Id de tipo apunte que se añade por sistema para crear la contrapartida
                If mTipoPantallaAsiento = 1 Then
                    ' In screen mode 1, a line whose type is set and is not manual cannot have its
                    ' type changed, provided the system types table holds at least one type other
                    ' than -1.
                    If Cyrinex.Expertis.Engine.Global.Nz(Grid.Value("IDTipoApunte"), -1) <> -1 AndAlso Not mTiposApuntesSistema Is Nothing AndAlso mTiposApuntesSistema.Rows.Count > 0 Then
                        Dim dtr As List(Of DataRow) = (From rowTiposApuntes In mTiposApuntesSistema Where (CInt(rowTiposApuntes("IDTipoApunte")) <> -1) Select rowTiposApuntes).ToList()
                        If dtr.Count > 0 AndAlso Grid.Value("IDTipoApunte") <> BusinessEnum.enumDiarioTipoApunte.enDATManual Then e.Cancel = True
                    End If
                End If
            Case "Eliminacion"
                ' Elimination lines can only be flagged in a fiscal year that allows them.
                e.Cancel = Not mblnEjercicioEliminacion
            Case "NDocumento"
                ' Lines of the cash-report type keep the document number they came with.
                If Grid.Value("IDTipoApunte") = BusinessEnum.enumDiarioTipoApunte.enDATRendicionCaja Then e.Cancel = True
            Case "IDMoneda"
                ' A line tied to a document (non-zero IDDocumento) keeps its currency and loses
                ' the picker button. The else branch restores the button and edit type, because
                ' these settings belong to the whole column and persist between cells.
                If Cyrinex.Expertis.Engine.Global.Nz(Grid.Value("IDDocumento"), 0) <> 0 Then
                    e.Cancel = True
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                Else
                    e.Column.EditType = Janus.Windows.GridEX.EditType.Default
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EmbeddedControl
                End If
            Case "ImpMoneda"
                ' The currency amount can only be typed once a currency is chosen.
                e.Cancel = Length(Grid.Value("IDMoneda")) = 0
        End Select
    End Sub

    ''' <summary>
    ''' Returns True when the current row has no account. Otherwise it returns whatever
    ''' AltaCContableEnEjercicios reports for that account in the current fiscal year.
    ''' </summary>
    Protected Overridable Function ValidaCContableEjercicio() As Boolean
        ValidaCContableEjercicio = True
        Dim strIDCuenta As String
        With Grid
            ' Appending String.Empty turns a null or DBNull cell into "", so Len below returns 0
            ' instead of failing.
            strIDCuenta = Me.Grid.Value(Me.Grid.Columns("IDCContable").Index) & String.Empty
        End With
        If Len(strIDCuenta) > 0 Then
            Dim oAddPlan As New Cyrinex.Expertis.Application.ERP.CommonClasses.AltaPlanContable
            ValidaCContableEjercicio = oAddPlan.AltaCContableEnEjercicios(DiarioContableGeneral.mstrEjercicioActual, strIDCuenta)
        End If
    End Function

    ''' <summary>
    ''' Builds a one-row table with the grid source's schema, holding the current line mirrored to
    ''' the opposite side with its account cleared. A debit line with ImpDebeA 100 and ImpDebeB 120
    ''' yields DH "H", ImpHaberA 100, ImpHaberB 120, ImpApunteA -100, ImpApunteB -120 and zero
    ''' debits. It returns Nothing when there is no data source or when the grid is on its new row.
    ''' </summary>
    Protected Overridable Function CrearAsientoContrapartida() As DataTable
        Dim dtReturn As DataTable
        Dim columna As Janus.Windows.GridEX.GridEXColumn
        If Not Me.Grid.DataSource Is Nothing Then
            dtReturn = CType(Me.Grid.DataSource, DataTable).Clone
            Dim drContrapartida As DataRow = dtReturn.NewRow
            If Me.Grid.Row = -1 Then
                Exit Function
            End If
            For Each columna In Me.Grid.Columns
                If Not columna.Key = "Analitica" AndAlso drContrapartida.Table.Columns.Contains(columna.Key) Then
                    ' Cells that Length reports as empty are stored as DBNull rather than copied,
                    ' so typed columns do not receive empty strings.
                    If Length(Me.Grid.Value(columna.Key)) = 0 Then
                        drContrapartida(columna.Key) = DBNull.Value
                    Else
                        drContrapartida(columna.Key) = Me.Grid.Value(columna.Key)
                    End If
                End If
            Next
            ' The account is left blank for the user to choose the counterpart account.
            drContrapartida("IDCContable") = String.Empty

            ' Any DH other than "D", including "H" or empty, is treated as a credit and turned
            ' into a debit.
            If Me.Grid.Value("DH") = "D" Then
                drContrapartida("DH") = "H"
                drContrapartida("ImpApunteA") = -Me.Grid.Value("ImpDebeA")
                drContrapartida("ImpApunteB") = -Me.Grid.Value("ImpDebeB")
                drContrapartida("ImpDebeA") = 0
                drContrapartida("ImpDebeB") = 0
                drContrapartida("ImpHaberA") = Me.Grid.Value("ImpDebeA")
                drContrapartida("ImpHaberB") = Me.Grid.Value("ImpDebeB")
            Else
                drContrapartida("DH") = "D"
                drContrapartida("ImpApunteA") = -Me.Grid.Value("ImpHaberA")
                drContrapartida("ImpApunteB") = -Me.Grid.Value("ImpHaberB")
                drContrapartida("ImpDebeA") = Me.Grid.Value("ImpHaberA")
                drContrapartida("ImpDebeB") = Me.Grid.Value("ImpHaberB")
                drContrapartida("ImpHaberA") = 0
                drContrapartida("ImpHaberB") = 0
            End If
            dtReturn.Rows.Add(drContrapartida)
        End If
        Return dtReturn
    End Function

    ''' <summary>
    ''' Fills the grid's new row from the first row of mdtContraPartida so that it balances the
    ''' entry. Header fields are copied, and the amounts come from fwiTotalDescuadre, converted with
    ''' currency A's CambioB at the line date. mblnContraPartida stays True while the values are
    ''' written.
    ''' </summary>
    Protected Overridable Sub CargarAsientoContrapartida()
        Dim dblImporteB, dblCambioB As Double
        Dim ofr As Moneda.DatosObtenerMoneda
        Dim ofl As Filter
        Dim dr As DataRow
        With Me.Grid
            If .Row = -1 Then
                If Not mdtContraPartida Is Nothing AndAlso mdtContraPartida.Rows.Count > 0 Then
                    mblnContraPartida = True
                    .SetValue("IDObra", mdtContraPartida.Rows(0)("IdObra"))
                    .SetValue("IDEjercicio", mdtContraPartida.Rows(0)("IDEjercicio"))
                    .SetValue("FechaApunte", mdtContraPartida.Rows(0)("FechaApunte"))
                    .SetValue("NAsiento", mdtContraPartida.Rows(0)("Nasiento"))
                    .SetValue("NDocumento", mdtContraPartida.Rows(0)("NDocumento"))
                    .SetValue("IDTipoApunte", mdtContraPartida.Rows(0)("IDTipoApunte"))
                    .SetValue("Mes", mdtContraPartida.Rows(0)("Mes"))
                    .SetValue("FechaIntroduccion", mdtContraPartida.Rows(0)("FechaIntroduccion"))
                    ' A description the user has already typed is kept.
                    If Length(.Value("DescApunte") & String.Empty) = 0 Then .SetValue("DescApunte", mdtContraPartida.Rows(0)("DescApunte"))
                    ofr = New Moneda.DatosObtenerMoneda
                    ofr.IDMoneda = mstrMonedaIntA
                    ofr.Fecha = .Value("FechaApunte")
                    dblCambioB = ExecuteTask(Of Moneda.DatosObtenerMoneda, MonedaInfo)(AddressOf Moneda.ObtenerMoneda, ofr).CambioB
                    ' With an imbalance of -50, CambioB 1.2 and two decimals, dblImporteB is -60.
                    ' ImpApunteA becomes 50 and ImpApunteB 60, and the negative branch then posts
                    ' debits of 50 and 60.
                    dblImporteB = xRound(Me.fwiTotalDescuadre.Value * dblCambioB, mlngDecimalesB)
                    .SetValue("ImpApunteA", -Me.fwiTotalDescuadre.Value)
                    .SetValue("ImpApunteB", -dblImporteB)
                    mblnCambioImpApunteA = True
                    If Me.fwiTotalDescuadre.Value < 0 Then
                        .SetValue("DH", "D")
                        ' ImpDebeA goes through InvokeBusinessRules so the grid's rules for that
                        ' column run; the B amount is set directly afterwards. An imbalance of
                        ' exactly zero matches neither branch and leaves DH and the side amounts
                        ' untouched.
                        .InvokeBusinessRules("ImpDebeA", -Me.fwiTotalDescuadre.Value, .Value("ImpDebeA"))
                        .SetValue("ImpDebeB", -dblImporteB)
                        .SetValue("ImpHaberA", 0)
                        .SetValue("ImpHaberB", 0)
                    ElseIf Me.fwiTotalDescuadre.Value > 0 Then
                        .SetValue("DH", "H")
                        .SetValue("ImpHaberA", Me.fwiTotalDescuadre.Value)
                        .SetValue("ImpHaberB", dblImporteB)
                        .InvokeBusinessRules("ImpDebeA", 0, .Value("ImpDebeA"))
                        .SetValue("ImpDebeB", 0)
                    End If
                    mblnContraPartida = False
                    If Me.Grid.RecordCount > 0 Then
                        ofl = New Filter
                        ' Every line of the same entry number in the data source is given the
                        ' counterpart's date, so the whole entry shares one date.
                        ofl.Add(New NumberFilterItem("NAsiento", .Value("NAsiento")))
                        For Each dr In Me.Grid.DataSource.Select(ofl.Compose(New AdoFilterComposer))
                            dr("FechaApunte") = mdtContraPartida.Rows(0)("FechaApunte")
                        Next
                    End If
                End If
            End If
        End With
    End Sub

    Protected Overridable Sub Aceptar_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Aceptar.Click
        AccionAceptar()
    End Sub

    Protected Overridable Sub IncrementarNAsiento_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles IncrementarNAsiento.Click
        AccionIncrementarNAsiento()
    End Sub

    ''' <summary>
    ''' Only on the new row: takes the next entry number for the current fiscal year, writes it into
    ''' the row and makes it the column default for further new rows.
    ''' </summary>
    Protected Overridable Sub AccionIncrementarNAsiento()
        If Me.Grid.Row = -1 Then
            Dim intNAsiento As Integer
            intNAsiento = ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.IncNAsiento, DiarioContableGeneral.mstrEjercicioActual)
            Me.Grid.SetValue("NAsiento", intNAsiento)
            Me.Grid.Columns.Item("NAsiento").DefaultValue = intNAsiento
        End If
    End Sub

    ''' <summary>
    ''' Commits pending edits, then asks whether to continue only when every listed imbalance is a
    ''' currency-B one; any other imbalance kind skips the question. It checks currency data and
    ''' runs the save process for the current screen mode.
    ''' </summary>
    Protected Overloads Overridable Sub AccionAceptar()
        Dim drDescuadreb As List(Of DataRow)
        Dim dtAsiento As DataTable
        Dim blnGuardar As Boolean
        ' Pushes in-grid edits into the DataTable before it is copied and saved.
        If Me.Grid.DataChanged Then Me.Grid.UpdateData()
        If Me.jngDescuadres.RowCount > 0 Then
            drDescuadreb = (From drDesc In CType(Me.jngDescuadres.DataSource, DataTable) _
                            Where (drDesc("CodigoError") = "Error_RecDescuadreB") _
                            Select drDesc).ToList()
            If drDescuadreb.Count = Me.jngDescuadres.RowCount Then
                If ExpertisApp.GenerateMessage("Existen descuadres en la Moneda B ¿Desea continuar? ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                    Exit Sub
                End If
            End If
        End If
        If Me.Grid.RowCount > 0 Then
            If ValidarCambiosDivisa() Then
                '...Limpiamos registro en caso de baja y de apunte
                dtAsiento = Me.Grid.DataSource.Copy()
                If dtAsiento.Rows.Count > 0 Then
                    Dim oRes As Cyrinex.Expertis.Business.Financiero.DataResultadoAddApuntes
                    Select Case mTipoPantallaAsiento
                        ' Every analytic row is re-marked as Added so the process inserts all of
                        ' them. AcceptChanges comes first because DataRow.SetAdded only works on
                        ' Unchanged rows.
                        Case 0, 2, 5 '...Un registro de cabecera
                            If Not Me.Analitica Is Nothing Then
                                For Each drAnalitica As DataRow In Me.Analitica.Select()
                                    drAnalitica.AcceptChanges()
                                    drAnalitica.SetAdded()
                                Next
                            End If
                            Dim dtParam As New DataPrcAddApuntes(Me.Asientos, Me.Analitica, False)
                            dtParam.AsientoManual = True
                            oRes = New Cyrinex.Expertis.Engine.BE.DataEngine().RunProcess(GetType(PrcAddApuntes), dtParam)

                        Case 1 '...En modificación
                            If Not Me.Analitica Is Nothing Then
                                ' In modification mode, only analytic rows with a negative
                                ' IDApunte are re-marked as Added.
                                For Each drAnalitica As DataRow In Me.Analitica.Select("IDApunte<0", Nothing)
                                    drAnalitica.AcceptChanges()
                                    drAnalitica.SetAdded()
                                Next
                            End If
                            Dim dtParam As New DataPrcAddApunteModificacion(DiarioContableGeneral.mstrEjercicioActual, mNAsiento, Me.Asientos, Me.Analitica)
                            dtParam.AsientoManual = True
                            oRes = New Cyrinex.Expertis.Engine.BE.DataEngine().RunProcess(GetType(PrcAddApunteModificacion), dtParam)
                        ' Simulation entries are stored through their own routine and skip the
                        ' state handling below.
                        Case 3 'Asiento de simulación
                            AceptarCambiosSimulacionContable()
                            Me.Close()
                            Exit Sub

                    End Select
                    ' A mode with no case here, such as 4, leaves oRes Nothing, so the form just
                    ' closes.
                    blnGuardar = True
                    If Not oRes Is Nothing Then
                        If Not oRes.Estados Is Nothing AndAlso oRes.Estados.Items().Count > 0 Then
                            Dim strCadAvisoError As String
                            Dim strMensajeError As String
                            Dim intContAvisoError As Integer
                            Dim odae As DataAsientoEstado
                            ' Each state other than enumEAAMantenerAposteriori adds a line such as
                            ' "message (Ejercicio: X; NAsiento: Y)", and any such line keeps the
                            ' form open. States of that kind are counted instead, and their
                            ' generated entries are deleted below.
                            For Each kvp As String In oRes.Estados.Items().Keys
                                odae = oRes.Estados.Items()(kvp)
                                If odae.Estado <> EnumEstadoAddApunte.enumEAAMantenerAposteriori Then
                                    strMensajeError = ExpertisApp.ExecuteTask(Of DataAsientoEstado, String)(AddressOf DataAsientoEstado.GetMensajeError, odae)
                                    strCadAvisoError = strCadAvisoError & ExpertisApp.Traslate(ParseFormatString("| (Ejercicio: |; NAsiento: |)|", strMensajeError, odae.IDEjercicio, odae.NAsiento, Environment.NewLine))
                                Else
                                    intContAvisoError = intContAvisoError + 1
                                End If
                            Next
                            If Length(strCadAvisoError) > 0 Then
                                ExpertisApp.GenerateMessage(strCadAvisoError, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                blnGuardar = False
                            End If
                            If intContAvisoError > 0 Then
                                Dim oDaeLoop As DataAsientoEstado
                                For Each oDaeLoop In oRes.Estados.Items().Values
                                    If oDaeLoop.Estado = EnumEstadoAddApunte.enumEAAMantenerAposteriori Then
                                        Dim oDataEA As New Cyrinex.Expertis.Business.Financiero.ProcesoAddApuntes.DataEliminarAsientosGenerados(oDaeLoop.IDEjercicio, oDaeLoop.NAsiento, oRes.Asientos)
                                        ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Financiero.ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf Cyrinex.Expertis.Business.Financiero.ProcesoAddApuntes.EliminarAsientosGenerados, oDataEA)
                                    End If
                                Next
                            End If
                        End If
                        ' The returned lines and analytics replace the form's tables and are
                        ' rebound, so a form that stays open shows what the process produced.
                        If Not oRes.Asientos Is Nothing Then
                            Me.Asientos = oRes.Asientos.Apuntes
                            Me.Analitica = oRes.Asientos.Analitica
                            Me.Grid.DataSource = Me.Asientos
                        End If
                    End If
                    If blnGuardar Then Me.Close()
                Else
                    Me.Close()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns False and warns when any line has Divisa False but a non-empty IDMoneda. For
    ''' example, a non-currency account carrying a currency code blocks the save. Without a Divisa
    ''' column it always returns True.
    ''' </summary>
    Protected Overridable Function ValidarCambiosDivisa() As Boolean
        ValidarCambiosDivisa = True
        If Asientos.Columns.Contains("Divisa") Then
            Dim omerResult As EnumerableRowCollection(Of DataRow)
            omerResult = From oRow As DataRow In Me.Asientos Where (Not (oRow("Divisa")) AndAlso (Not oRow.IsNull("IDMoneda") AndAlso CStr(oRow("IDMoneda")) <> String.Empty))
            If omerResult.AsDataView().Count > 0 Then
                ValidarCambiosDivisa = False
                ExpertisApp.GenerateMessage("Existen cuentas de Divisa sin Datos de Divisa.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Function

#End Region

End Class
End Namespace
