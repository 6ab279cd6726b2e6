' Reloads the detail grids of the bank reconciliation form (journal entries, collections, payments
' and remittance collections) from the movement selected in GridMovimientos whenever a tab
' changes. It also runs actions on that selection: marking movements as processed, opening a
' collection's form, and starting the accounting simulation for a collection. The outer
' TabProcesados handler drives the inner TabClasifApuntes handler, either by switching its page or
' by calling it directly. Before the simulation form opens, the collection and movement context is
' saved in the m-prefixed fields, and forms opened here report their closing to FrmActionClosed.
' Option Compare Text makes the string comparisons of tab keys below case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.UI

Imports Cyrinex.Expertis.Business.Ficheros


Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class MntoConciliacionBancaria
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

#Region " Eventos "

    '-- Detectamos cambio de tab --'
    Private Sub TabProcesados_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TabProcesados.SelectedTabChanged

        '-- Evito que se ejecute en el momento de la carga del fichero --'
        If mblnCargandoFichero = True Then Return

        '-- No existen cobros o pagos dudosos que completar -- '
        If Not (Not GridMovimientos.DataSource Is Nothing AndAlso GridMovimientos.DataSource.Rows.Count <> 0) Then Return

        '-- La opción no es válida, no hay fichero de banco que procesar, o no hay movimiento seleccionado --'
        If GridMovimientos.SelectedItems.Count <= 0 Then Return
        ' Unlike the inner tab handler, this one also guards against no tab being selected,
        ' because the Select Case reads SelectedTab.Key.
        If TabProcesados.SelectedTab Is Nothing Then Return

        '-- tab apuntes diario --'
        Select Case TabProcesados.SelectedTab.Key
            ' A reconciled entry (IDApunte) takes precedence over the list of doubtful entries.
            ' When the movement has neither, the reconciled page is shown and its handler loads no
            ' rows.
            Case TabPageDiario.Key
                If FraProcesados.Visible AndAlso TabPageDiario.TabVisible Then
                    If Length(GridMovimientos.Value("IDApunte")) > 0 Then
                        If TabClasifApuntes.SelectedTab.Key = TabPageApuntesConcil.Key Then
                            ' The inner handler is called directly so the grid reloads for the new
                            ' movement even though the inner page stays the same.
                            TabClasifApuntes_SelectedTabChanged(TabClasifApuntes, Nothing)
                        Else
                            ' Switching the page raises TabClasifApuntes.SelectedTabChanged, which
                            ' reloads the grid for the new page.
                            TabClasifApuntes.SelectedTab = TabPageApuntesConcil
                        End If
                    ElseIf Length(GridMovimientos.Value("IDApuntesDudosos")) > 0 Then
                        If TabClasifApuntes.SelectedTab.Key = TabPageApuntesDudosos.Key Then
                            TabClasifApuntes_SelectedTabChanged(TabClasifApuntes, Nothing)
                        Else
                            TabClasifApuntes.SelectedTab = TabPageApuntesDudosos
                        End If
                    Else
                        If TabClasifApuntes.SelectedTab.Key = TabPageApuntesConcil.Key Then
                            TabClasifApuntes_SelectedTabChanged(TabClasifApuntes, Nothing)
                        Else
                            TabClasifApuntes.SelectedTab = TabPageApuntesConcil
                        End If
                    End If
                End If

                '-- tab cobros --'
            Case TabPageCobros.Key
                If FraProcesados.Visible AndAlso TabPageCobros.TabVisible Then
                    ' The same precedence applies to collections, payments and remittances: a
                    ' single linked ID first, then the comma-separated doubtful list, and
                    ' otherwise a filter that returns nothing, so the grid empties instead of
                    ' showing every row.
                    Dim f As Filter = New Filter
                    If Length(GridMovimientos.Value("IDCobro")) > 0 Then
                        f.Add(New NumberFilterItem("IDCobro", GridMovimientos.Value("IDCobro")))

                    ElseIf Length(GridMovimientos.Value("IDCobrosDudosos")) > 0 Then
                        Dim Arr_Cobros As Object() = New Object() {}
                        ' Split returns a String array that is stored in the Object array, so
                        ' "12,15" becomes {"12","15"} as the IN list for IDCobro. The empty array
                        ' created on the line above is discarded.
                        Arr_Cobros = Split(CStr(GridMovimientos.Value("IDCobrosDudosos")), ",")
                        f.Add(New InListFilterItem("IDCobro", Arr_Cobros))
                    Else
                        f.Add(New NoRowsFilterItem)
                    End If
                    ' Pending edits made for the previously selected movement are discarded before
                    ' the grid is reloaded for the new one.
                    GridCobros.CancelData() '-- Deshacemos los cambios pedientes sin guardar --'
                    GridCobros.ReQuery(f)
                End If

                '-- tab pagos --'
            Case TabPagePagos.Key
                If FraProcesados.Visible AndAlso TabPagePagos.TabVisible Then
                    Dim f As Filter = New Filter
                    If Length(GridMovimientos.Value("IDPago")) > 0 Then
                        f.Add(New NumberFilterItem("IDPago", GridMovimientos.Value("IDPago")))

                    ElseIf Length(GridMovimientos.Value("IDPagosDudosos")) > 0 Then
                        Dim Arr_Pagos As Object() = New Object() {}
                        ' As with collections, for example "4,8" gives an IN filter on IDPago with
                        ' the values "4" and "8".
                        Arr_Pagos = Split(CStr(GridMovimientos.Value("IDPagosDudosos")), ",")
                        f.Add(New InListFilterItem("IDPago", Arr_Pagos))

                    Else
                        f.Add(New NoRowsFilterItem)
                    End If
                    GridPagos.CancelData() '-- Deshacemos los cambios pedientes sin guardar --'
                    GridPagos.ReQuery(f)
                End If

                '--tab remesas
            Case TabPageRemesas.Key
                If FraProcesados.Visible AndAlso TabPageRemesas.TabVisible Then
                    ' The remittance header fields are cleared first so that no values from the
                    ' previous movement stay on screen.
                    txtRemesa.Text = String.Empty
                    txtBancoPropio.Text = String.Empty
                    txtTipoNegociacion.Text = String.Empty
                    txtRuta.Text = String.Empty
                    cbxFechaNegociacion.Value = DBNull.Value
                    cbxFechaCargo.Value = DBNull.Value

                    Dim f As Filter = New Filter
                    If Length(GridMovimientos.Value("IDRemesa")) > 0 Then
                        f.Add(New NumberFilterItem("IDRemesa", GridMovimientos.Value("IDRemesa")))

                    ElseIf Length(GridMovimientos.Value("IDRemesasDudosas")) > 0 Then
                        Dim Arr_Remesas As Object() = New Object() {}
                        Arr_Remesas = Split(CStr(GridMovimientos.Value("IDRemesasDudosas")), ",")
                        ' The doubtful remittance IDs are split on commas and turned into an IN
                        ' list on IDRemesa.
                        f.Add(New InListFilterItem("IDRemesa", Arr_Remesas))

                    Else
                        f.Add(New NoRowsFilterItem)
                    End If
                    GridCobrosRemesas.CancelData() '-- Deshacemos los cambios pedientes sin guardar --'
                    GridCobrosRemesas.ReQuery(f)
                End If
        End Select

    End Sub

    '-- Detectamos cambio de tab --'
    Private Sub TabClasifApuntes_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TabClasifApuntes.SelectedTabChanged
        '-- No existen apuntes dudosos que completar -- '
        If Not (Not GridMovimientos.DataSource Is Nothing AndAlso GridMovimientos.DataSource.Rows.Count <> 0) Then Return
        '-- La opción no es válida, no hay fichero de banco que procesar, o no hay movimiento seleccionado --'
        If GridMovimientos.SelectedItems.Count <= 0 Then Return

        ' The selected movement and a non-empty grid are already required by the guards above;
        ' SelectedTab itself is not checked here.
        Select Case TabClasifApuntes.SelectedTab.Key
            Case TabPageApuntesConcil.Key
                Dim f As Filter = New Filter
                ' The linked entry is looked up only to get its fiscal year and entry number, so
                ' the grid shows every line of that whole journal entry, not just the one line.
                If Length(GridMovimientos.Value("IDApunte")) > 0 Then
                    Dim fApunte As New Filter
                    fApunte.Add(New NumberFilterItem("IDApunte", GridMovimientos.Value("IDApunte")))
                    Dim TApunte As DataTable = New DataEngine().Filter("tbDiarioContable", fApunte, "IDEjercicio,NAsiento")
                    If TApunte.Rows.Count > 0 Then
                        f.Add(New StringFilterItem("IDEjercicio", TApunte.Rows(0).Item("IDEjercicio")))
                        f.Add(New NumberFilterItem("NAsiento", TApunte.Rows(0).Item("NAsiento")))
                    Else
                        ' When the entry is not found in tbDiarioContable, the grid falls back to
                        ' filtering by the IDApunte itself.
                        f.Add(fApunte)
                    End If
                Else
                    f.Add(New NoRowsFilterItem)
                End If
                GridDiarioContable.CancelData() '-- Deshacemos los cambios pedientes sin guardar --'
                GridDiarioContable.ReQuery(f)

            Case TabPageApuntesDudosos.Key
                Dim f As Filter = New Filter()
                If Length(GridMovimientos.Value("IDApuntesDudosos")) > 0 Then
                    Dim vApuntes As Object() = New Object() {}
                    vApuntes = Split(CStr(GridMovimientos.Value("IDApuntesDudosos")), ",")
                    Dim fApuntes As New Filter
                    fApuntes.Add(New InListFilterItem("IDApunte", vApuntes))
                    ' Each doubtful entry ID is resolved to its fiscal year and entry number,
                    ' reading only those three columns.
                    Dim TApuntes As DataTable = New DataEngine().Filter("tbDiarioContable", fApuntes, "IDApunte,IDEjercicio,NAsiento")
                    If TApuntes.Rows.Count > 0 Then
                        ' An OR of per-entry AND filters is built. For example, doubtful entries
                        ' in (E1, 100) and (E1, 101) give (IDEjercicio=E1 AND NAsiento=100) OR
                        ' (IDEjercicio=E1 AND NAsiento=101), so entries that share an entry number
                        ' produce repeated conditions.
                        Dim f1 As New Filter(FilterUnionOperator.Or)
                        For Each r As DataRow In TApuntes.Rows
                            Dim f2 As New Filter
                            f2.Add(New StringFilterItem("IDEjercicio", r.Item("IDEjercicio")))
                            f2.Add(New NumberFilterItem("NAsiento", r.Item("NAsiento")))
                            f1.Add(f2)
                        Next
                        f.Add(f1)
                    Else
                        f.Add(fApuntes)
                    End If
                Else
                    f.Add(New NoRowsFilterItem)
                End If
                GridApuntesDudosos.CancelData() '-- Deshacemos los cambios pedientes sin guardar --'
                GridApuntesDudosos.ReQuery(f)
        End Select

    End Sub

#End Region

#Region " Acciones "

    '-- Marca el movimiento como procesado --'
    Private Sub AccionMarcarProcesado()

        ' Each selected movement is reloaded by its primary key, flagged as processed and saved
        ' one at a time. The refresh below runs whether or not anything was selected.
        If Length(GridMovimientos.SelectedRows.Rows.Count) > 0 Then
            Dim Mov As New CSB43Movimientos, dt As DataTable
            For Each dr As DataRow In GridMovimientos.SelectedRows.Select
                dt = Mov.SelOnPrimaryKey(dr.Item("IDMovimiento"))
                ' Rows(0) expects the primary-key lookup to return the movement's row.
                dt.Rows(0)("Procesado") = True
                Mov.Update(dt)
            Next
        End If
        ' The refresh reloads the movement list so the new Procesado values are shown.
        cmdRefresh_Click(cmdRefresh, Nothing)
    End Sub

    '-- Exploramos el cobro asociados a un movimiento --'
    Private Sub AccionAbrirCobro()

        If Length(GridCobros.Value("IDCobro")) > 0 Then
            Dim oParams As Hashtable = New Hashtable
            ' The collection form receives its collections as an Integer array, here holding the
            ' single selected IDCobro.
            Dim arrCobros(0) As Integer
            arrCobros(0) = CInt(GridCobros.Value("IDCobro"))
            oParams("IDCobros") = arrCobros
            oParams("Situacion") = GridCobros.Value("Situacion")
            ' Any open instance of the collection form is closed first, so the form opens again
            ' with these parameters.
            If ExpertisApp.IsFormOpen("CICOBRO") Then
                ExpertisApp.CloseForm("CICOBRO")
            End If
            Dim frm As FormBase = ExpertisApp.OpenForm("CICOBRO", Nothing, oParams, Me)
            AddHandler CType(frm, Form).Closed, AddressOf FrmActionClosed
        End If

    End Sub

    '-- Contabilizamos los Cobro/Pago pasados --'
    Private Sub AccionContabilizarCobro()
        ' The checks run in this order, and the first one that fails shows its message and stops
        ' the method without opening anything.
        If Length(GridCobros.Value("IDCobro")) > 0 Then
            '-- Comprobamos los dato --'
            If GridCobros.Value("Contabilizado") <> CType(enumContabilizado.NoContabilizado, Object) Then
                ExpertisApp.GenerateMessage("El Cobro ya está Contabilizado. Revise sus datos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If Length(GridMovimientos.Value("IDEjercicioValor")) = 0 Then
                ExpertisApp.GenerateMessage("No se ha indicado el Ejercicio Contable para la Fecha Valor. Revise sus datos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If Length(GridMovimientos.Value("FechaValor")) = 0 Then
                ExpertisApp.GenerateMessage("No se ha indicado la Fecha de Vencimiento. Revise sus datos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If Length(GridMovimientos.Value("IDBancoPropio")) = 0 Then
                ExpertisApp.GenerateMessage("No se ha indicado el Banco Propio en los Movimientos del Fichero. Revise sus datos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim ContabilizarCobros As New DataSimulacionContableInfoCobro

            ContabilizarCobros.IDEjercicio = CStr(GridMovimientos.Value("IDEjercicioValor"))
            '-- Identificamos los campos del Cobro/pago --'
            ReDim ContabilizarCobros.IDCobros(0)
            ' The simulation receives a one-element array holding the selected collection ID.
            ContabilizarCobros.IDCobros(0) = CInt(GridCobros.Value("IDCobro"))
            ' The collection and movement context is kept in fields so it is still available after
            ' this method returns and the simulation form later closes.
            mIDCobro = CInt(GridCobros.Value("IDCobro"))
            ContabilizarCobros.ConciliacionAutomatica = True
            ' The posting date comes from the movement's operation date. The value date is set
            ' separately below and is the only one of the two that is validated above.
            ContabilizarCobros.FechaApunte = CDate(GridMovimientos.Value("FechaOperacion"))
            ' The simulation is asked to move the collection to the LiquidadoNormal situation.
            ContabilizarCobros.NuevaSituacionCobro = enumCobroSituacion.LiquidadoNormal
            ContabilizarCobros.IDBancoPropio = CStr(GridMovimientos.Value("IDBancoPropio"))

            ContabilizarCobros.Caption = "Simulación Contable - COBROS -"
            ContabilizarCobros.FechaValor = CDate(GridMovimientos.Value("FechaValor"))

            '-- Modificamos la situación del movimiento --'
            mContabilizacionCobro = True
            mIDMovimiento = GridMovimientos.Value("IDMovimiento")
            mCContable = CStr(GridMovimientos.Value("CContable"))

            '-- Abrimos la simulacion contable con los registros --'
            Dim f As Form = ExpertisApp.OpenForm("CISIMUCONT", Nothing, ContabilizarCobros, Me)
            AddHandler f.Closed, AddressOf FrmActionClosed

        End If
    End Sub

#End Region

End Class
End Namespace
