' Implements the bank reconciliation form's actions on its payment, collection, statement-movement
' and remittance grids: opening related documents, launching posting simulations, undoing
' postings, and manually matching or unmatching journal entries. Undoing a collection or payment
' runs a fixed chain of guards on the selected grid row: something posted, no remittance-type
' block, no entry in a closed month, and no unbalanced entry. Only then does it run the undo task
' through ExpertisApp.ExecuteTask and reload through cmdRefresh_Click. Posting actions instead
' open the CISIMUCONT simulation form with a data object built from the selected movement, and
' hook its Closed event to FrmActionClosed. Option Compare Text makes string comparisons in this
' file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Financiero
Imports System.Data

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class MntoConciliacionBancaria

    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

#Region " INFORMES"

#Region " COBROS "

    ''' <summary>
    ''' Undoes the posting of the collection selected in GridCobros. Each guard below shows a
    ''' message and exits, so only a row that passes all of them reaches the undo task.
    ''' </summary>
    Public Sub AccionDescontabilizarCobro()
        If Length(GridCobros.Value("IDCobro")) <= 0 Then
            ExpertisApp.GenerateMessage("Debe seleccionar alguna fila.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Comprobamos que se puede hacer la descontabilización
        '----------------------------------------------
        'Obtenemos toda la info de tbDiarioContable 
        Dim dtbDatos As DataTable = CType(GridCobros.DataSource, DataTable).copy
        ' Works on a copy of the grid's table, so changing this view's RowFilter does not change
        ' what the grid shows. The filter keeps the selected collection's rows whose Contabilizado
        ' flag is non-zero.
        Dim fDatos As New Filter
        fDatos.Add(New NumberFilterItem("IDCobro", GridCobros.Value("IDCobro")))
        fDatos.Add(New NumberFilterItem("Contabilizado", FilterOperator.NotEqual, 0))
        Dim dvwDatos As DataView = dtbDatos.DefaultView
        dvwDatos.RowFilter = fDatos.Compose(New AdoFilterComposer)

        'Comprobamos que hay algo a descontabilizar
        If dvwDatos.Count = 0 Then
            ExpertisApp.GenerateMessage("No se pueden descontabilizar los cobros seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'Miramos si hay algun Vto para un Remesado 
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim PARAM As New Parametro
        ' Assigning RowFilter replaces the previous filter rather than adding to it, so this count
        ' is taken over the whole copied table using only the IDRemesa null test.
        dvwDatos.RowFilter = New IsNullFilterItem("IDRemesa", False).Compose(New AdoFilterComposer)
        'Comprobamos que hay algo a descontabilizar
        If dvwDatos.Count > 0 Then
            'Sólo lanzamos esta consulta de hay algo donde no haya IDRemesa. Caso contrario, aseguramos entrada 
            Dim kIDAsientoRemesa As Integer = PARAM.TipoAsientoRemesa()
            ' A non-zero remittance entry type from the parameters means these due dates must be
            ' undone from remittance management, so nothing is undone here. With zero, the check
            ' passes.
            If kIDAsientoRemesa <> 0 Then
                ExpertisApp.GenerateMessage("Existen Vencimientos que se deben descontabilizar desde la gestión de remesas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'Miramos si alguno está en un mes contabilizado
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'Obtenemos toda la info de tbDiarioContable 
        Dim fDVENTOS As New Filter
        ' Loads the tbDiarioContable lines written for this collection: same fiscal year, the
        ' collection id as document and the Cobro entry type. These rows feed both the
        ' closed-period test and the balance check.
        fDVENTOS.Add("IDEjercicio", FilterOperator.Equal, GridCobros.Value("IDEjercicio"))
        fDVENTOS.Add("IDDocumento", FilterOperator.Equal, GridCobros.Value("IDCobro"))
        fDVENTOS.Add("IDTipoApunte", FilterOperator.Equal, enumDiarioTipoApunte.Cobro)
        Dim dtDatos As DataTable = (New DataEngine).Filter("tbDiarioContable", fDVENTOS)
        If dtDatos.Rows.Count > 0 Then
            ''''''''''''''''''''''''''''''''''''''''''''''''
            'Miramos si esté contabilizado en un periodo cerrado 
            Dim fMESCIERRE As New Filter
            fMESCIERRE.Add(New IsNullFilterItem("MesCierre", False))
            ' A view over the loaded lines filtered by the MesCierre null test. Any row left
            ' blocks the undo because the entry lies in a closed period, which the user must
            ' reopen first.
            Dim dvwCONTABILIZADO As New DataView(dtDatos, fMESCIERRE.Compose(New AdoFilterComposer), Nothing, Data.DataViewRowState.CurrentRows)
            If dvwCONTABILIZADO IsNot Nothing AndAlso dvwCONTABILIZADO.Count > 0 Then
                ExpertisApp.GenerateMessage("Algun cobro está contabilizado en un periodo cerrado. Debe deshacer el cierre de ese periodo para descontabilizar el cobro.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If

        'Lanzamos la validación de  DESCUADRE para abstraernos del descuadre 
        If ComprobarDescuadreAsiento(dtDatos) Then

            'Descontabilizamos
            Dim data As New DataDescontabilizacion(dtbDatos, 0)
            ' The undo receives the whole copied grid table, not the filtered view, and runs as an
            ' application task. The grids are then reloaded through the refresh button's handler.
            ExpertisApp.ExecuteTask(Of DataDescontabilizacion)(AddressOf ContabilizacionCobro.Descontabilizar, data)
            cmdRefresh_Click(cmdRefresh, Nothing)
        End If

    End Sub


#End Region

#Region "PAGOS "


    ''' <summary>
    ''' Returns True when the caller may go ahead: no entry in dtAsiento is unbalanced and the user
    ''' answered Yes. The variable hayDescuadre holds that go-ahead value, not whether an imbalance
    ''' exists. A Nothing or empty table skips the loop, finds nothing unbalanced and goes straight
    ''' to the confirmation.
    ''' </summary>
    Private Function ComprobarDescuadreAsiento(ByVal dtAsiento As DataTable) As Boolean
        ' Running totals for the entry currently being summed. UltimoNAsiento starts at -1 with
        ' both totals at zero, so the first change of entry number appends nothing.
        Dim UltimoDebe As Decimal, UltimoHaber As Decimal, UltimoNAsiento As Int32 = -1
        Dim hayDescuadre As Boolean = False, AsientosDescuadre As String = String.Empty

        ''''''''''''''''''''''''''''''''''''''''''''''''''
        'Revisamos si hay que quitar alguno del borrado por descuadre 
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        If dtAsiento IsNot Nothing Then
            Dim dtmp As Data.DataRow
            ' Rows are sorted by fiscal year then entry number so every line of one entry is
            ' contiguous, and a group ends whenever NAsiento changes. Example: entry 5 with a
            ' debit line of 100 and a credit line of 60 closes at 100 against 60 and adds "5, " to
            ' the list.
            For Each dtmp In dtAsiento.Select(Nothing, "IDEjercicio ASC, NAsiento ASC")
                If dtmp!NAsiento <> UltimoNAsiento Then
                    If UltimoHaber <> UltimoDebe Then AsientosDescuadre &= UltimoNAsiento & ", "
                    UltimoDebe = 0
                    UltimoHaber = 0
                    UltimoNAsiento = CType(dtmp!NAsiento, Integer)
                End If
                ' CDec on a DBNull amount throws InvalidCastException, so every line must carry
                ' both ImpDebeA and ImpHaberA.
                UltimoDebe += CDec(dtmp!ImpDebeA)
                UltimoHaber += CDec(dtmp!ImpHaberA)
            Next
        End If
        ' The last group never meets a change of NAsiento inside the loop, so it is checked here.
        If UltimoHaber <> UltimoDebe Then AsientosDescuadre &= UltimoNAsiento & ", "
        ' Strips the trailing separator; for example "5, 7, " becomes "5, 7".
        If Length(AsientosDescuadre) > 0 Then AsientosDescuadre = Microsoft.VisualBasic.Left(AsientosDescuadre, Length(AsientosDescuadre) - Length(", "))

        ' Any unbalanced entry blocks the undo outright and lists the entries whose collections
        ' must be undone together. No confirmation is asked in that case.
        If Length(AsientosDescuadre) > 0 Then
            ExpertisApp.GenerateMessage("No se pueden borrar de forma automática algunos asientos porque se crearian asientos descuadrados. " & _
                                        "Debe descontabilizar de manera conjunta todos los cobros agrupados en los asientos: " & AsientosDescuadre + vbNewLine, _
                                        MessageBoxButtons.OK, MessageBoxIcon.Information)
            hayDescuadre = False
        Else
            hayDescuadre = True
        End If

        ' Only a balanced set reaches this question, and answering No also returns False.
        If hayDescuadre Then
            If ExpertisApp.GenerateMessage("Se eliminarán todos los apuntes contables que no provocan descuadres. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                hayDescuadre = False
            Else
                hayDescuadre = True
            End If
        End If
        Return hayDescuadre
    End Function

    ''' <summary>
    ''' Opens the payment form CIPago for the selected payment, passing its id as a one-element
    ''' array under IDPagos plus its Situacion. With no row selected, nothing happens.
    ''' </summary>
    Private Sub AccionAbrirPago()
        If Length(GridPagos.Value("IDPago")) > 0 Then
            ' CONTABILIZACIÓN DE FACTURA
            ' 
            Dim Params As New Hashtable, FiltroNuevo As Filter
            Dim filtro(0) As Integer
            filtro(0) = GridPagos.Value("IDPago")
            Params.Item("IDPagos") = filtro
            Params.Item("Situacion") = GridPagos.Value("Situacion")
            ' Buscamos que la ventana esté abierta para cerrarla
            ' Existen probelmas en el log por multiples aperturas de las ventanas
            If ExpertisApp.IsFormOpen("CIPago") Then ExpertisApp.CloseForm("CIPago")
            ' The new instance's Closed event runs FrmActionClosed.
            With ExpertisApp.OpenForm("CIPago", FiltroNuevo, Params, Me)
                AddHandler .Closed, AddressOf FrmActionClosed
            End With

        End If
    End Sub

    ''' <summary>
    ''' Starts posting the selected payment by opening the CISIMUCONT simulation. It refuses, each
    ''' with its own message, a payment whose Contabilizado differs from Sin, and a statement
    ''' movement missing its value-date fiscal year, value date or own bank.
    ''' </summary>
    Private Sub AccionContabilizarPago()
        If Length(GridPagos.Value("IDPago")) > 0 Then
            ' Consultamos si está contabilizado
            If (GridPagos.Value("Contabilizado") <> enumContabilizado.Sin) Then
                ExpertisApp.GenerateMessage("El Pago ya está Contabilizado. Revise sus datos.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If
            If Length(GridMovimientos.Value("IDEjercicioValor")) = 0 Then
                ExpertisApp.GenerateMessage("No se ha indicado el Ejercicio Contable para la Fecha Valor. Revise sus datos.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If
            If Length(GridMovimientos.Value("FechaValor")) = 0 Then
                ExpertisApp.GenerateMessage("No se ha indicado la Fecha de Vencimiento. Revise sus datos.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If
            If Length(GridMovimientos.Value("IDBancoPropio")) = 0 Then ' el banco propio es obligatorio en el contable
                ExpertisApp.GenerateMessage("No se ha indicado el Banco Propio en los Movimientos del Fichero. Revise sus datos.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If
            ' CONTABILIZACIÓN DE PAGOS
            ' 
            Dim data As New DataSimulacionContableInfoPago
            ' The fiscal year comes from the movement's value date, while FechaApunte below uses
            ' its operation date.
            data.IDEjercicio = GridMovimientos.Value("IDEjercicioValor")
            data.IDPagos = New Integer() {GridPagos.Value("IDPago")}
            mIDPago = GridPagos.Value("IDPago")
            data.ConciliacionAutomatica = True
            data.FechaApunte = CType(GridMovimientos.Value("FechaOperacion"), Date)
            data.NuevaSituacionPago = enumPagoSituacion.Normal
            data.IDBancoPropio = GridMovimientos.Value("IDBancoPropio")
            data.Caption = "Simulación Contable - Pagos -"
            data.FechaValor = GridMovimientos.Value("FechaValor")

            ' These class fields are set before the simulation opens and keep the payment, the
            ' movement and its CContable value after this method returns. Code run when the form's
            ' Closed event fires FrmActionClosed can therefore read them.
            mContabilizacionPago = True
            mIDMovimiento = GridMovimientos.Value("IDMovimiento")
            mCContable = GridMovimientos.Value("CContable")
            With ExpertisApp.OpenForm("CISIMUCONT", , data, Me)
                AddHandler .Closed, AddressOf FrmActionClosed
            End With

        End If
    End Sub

    ''' <summary>
    ''' Same guard chain as AccionDescontabilizarCobro, applied to GridPagos and to journal lines of
    ''' the Pago entry type. Here a missing selection is reported in the Else branch at the end.
    ''' </summary>
    Public Sub AccionDescontabilizarPago()
        If Length(GridPagos.Value("IDPago")) > 0 Then
            'Comprobamos q se puede hacer la descontabilización
            '----------------------------------------------
            'Obtenemos toda la info de tbDiarioContable 
            '----------------------------------------------
            Dim dtbDatos As DataTable = CType(GridPagos.DataSource, DataTable).copy
            Dim fDatos As New Filter
            fDatos.Add(New NumberFilterItem("IDPago", GridPagos.Value("IDPago")))
            fDatos.Add(New NumberFilterItem("Contabilizado", FilterOperator.NotEqual, 0))
            Dim dvwDatos As DataView = dtbDatos.DefaultView
            dvwDatos.RowFilter = fDatos.Compose(New AdoFilterComposer)


            'Comprobamos que hay algo a descontabilizar
            If dvwDatos.Count = 0 Then
                ExpertisApp.GenerateMessage("No se pueden descontabilizar los Pagos seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'Miramos si hay algun Vto para un Remesado 
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Dim PARAM As New Parametro
            ' As with collections, this RowFilter replaces the IDPago and Contabilizado filter, so
            ' the remittance test looks at every row of the copied table.
            dvwDatos.RowFilter = New IsNullFilterItem("IDRemesa", False).Compose(New AdoFilterComposer)
            'Comprobamos que hay algo a descontabilizar
            If dvwDatos.Count > 0 Then
                'Sólo lanzamos esta consulta de hay algo donde no haya IDRemesa. Caso contrario, aseguramos entrada 
                Dim kIDAsientoRemesa As Integer = PARAM.TipoAsientoRemesa()
                If kIDAsientoRemesa <> 0 Then
                    ExpertisApp.GenerateMessage("Existen Vencimientos que se deben descontabilizar desde la gestión de remesas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'Miramos si alguno está en un mes contabilizado
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'Obtenemos toda la info de tbDiarioContable 
            Dim fDVENTOS As New Filter
            fDVENTOS.Add("IDEjercicio", FilterOperator.Equal, GridPagos.Value("IDEjercicio"))
            fDVENTOS.Add("IDDocumento", FilterOperator.Equal, GridPagos.Value("IDPago"))
            fDVENTOS.Add("IDTipoApunte", FilterOperator.Equal, enumDiarioTipoApunte.Pago)
            ' Journal lines for this payment in its fiscal year. They drive the closed-period test
            ' and are the input to ComprobarDescuadreAsiento.
            Dim dtDatos As DataTable = (New DataEngine).Filter("tbDiarioContable", fDVENTOS)
            If dtDatos.Rows.Count > 0 Then
                'Miramos si esté contabilizado en un periodo cerrado 
                Dim fMESCIERRE As New Filter
                fMESCIERRE.Add(New IsNullFilterItem("MesCierre", False))
                Dim dvwCONTABILIZADO As New DataView(dtDatos, fMESCIERRE.Compose(New AdoFilterComposer), Nothing, Data.DataViewRowState.CurrentRows)
                If dvwCONTABILIZADO IsNot Nothing AndAlso dvwCONTABILIZADO.Count > 0 Then
                    ExpertisApp.GenerateMessage("Algun Pago está contabilizado en un periodo cerrado. Debe deshacer el cierre de ese periodo para descontabilizar el Pago.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            'Lanzamos la validación de  DESCUADRE para abstraernos del descuadre 
            If ComprobarDescuadreAsiento(dtDatos) Then
                'Descontabilizamos
                Dim data As New DataDescontabilizacion(dtbDatos, 0)
                ' Uses the payment undo routine with the full copied table, then reloads the
                ' grids.
                ExpertisApp.ExecuteTask(Of DataDescontabilizacion)(AddressOf ContabilizacionPago.Descontabilizar, data)
                cmdRefresh_Click(cmdRefresh, Nothing)

            End If

        Else
            ExpertisApp.GenerateMessage("Debe seleccionar alguna fila.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

    End Sub

#End Region

#Region "MOVIMIENTOS "

    ''' <summary>
    ''' AndAlso binds tighter than OrElse, so the simulation opens when the movement is not
    ''' processed, or is processed but has no linked entry, collection or payment, confirmed or
    ''' doubtful. A movement failing the test is ignored without a message.
    ''' </summary>
    Private Sub AccionContabilizarMovimiento()
        If Not Nz(GridMovimientos.Value("Procesado"), False) OrElse _
            Nz(GridMovimientos.Value("Procesado"), False) AndAlso Length(GridMovimientos.Value("IDApunte")) = 0 AndAlso _
            Length(GridMovimientos.Value("IDApuntesDudosos")) = 0 AndAlso Length(GridMovimientos.Value("IDCobro")) = 0 AndAlso _
            Length(GridMovimientos.Value("IDCobrosDudosos")) = 0 AndAlso Length(GridMovimientos.Value("IDPago")) = 0 AndAlso _
            Length(GridMovimientos.Value("IDPagosDudosos")) = 0 Then

            Dim data As New DataSimulacionContableInfoMovto
            ' Unlike payment posting, the fiscal year here is the operation-date one; the value
            ' date still goes in FechaValor.
            data.IDEjercicio = GridMovimientos.Value("IDEjercicioOperacion")
            data.IDMovimientos = New Integer() {GridMovimientos.Value("IDMovimiento")}
            data.ConciliacionAutomatica = True
            data.FechaApunte = CType(GridMovimientos.Value("FechaOperacion"), Date)
            data.IDBancoPropio = GridMovimientos.Value("IDBancoPropio")
            data.Caption = "Simulación Contable - MOVIMIENTOS CSB43 -"
            data.FechaValor = GridMovimientos.Value("FechaValor")


            'si se produce un cambio se lanza el evento de refrecar
            With ExpertisApp.OpenForm("CISIMUCONT", , data, Me)
                ' Closing the simulation runs FrmActionClosed.
                AddHandler .Closed, AddressOf FrmActionClosed
            End With
        End If
    End Sub

    ''' <summary>
    ''' Manually matches the selected statement movement with the journal entry selected in
    ''' GridApuntesDudosos, identified by entry id, fiscal year and entry number, then reloads.
    ''' </summary>
    Private Sub AccionConciliarApunte()
        Dim data As New DataConciliarApunte(GridMovimientos.Value("IDMovimiento"), GridApuntesDudosos.Value("IDApunte"), GridApuntesDudosos.Value("IDEjercicio"), GridApuntesDudosos.Value("NAsiento"))
        ExpertisApp.ExecuteTask(Of DataConciliarApunte)(AddressOf Financiero.CSB43Cabecera.ConciliarApunteExtractoManualmente, data)
        cmdRefresh_Click(cmdRefresh, Nothing)
    End Sub

    ''' <summary>
    ''' Removes the match between the selected movement and the entry recorded on that movement row
    ''' itself, then reloads. No selection or confirmation check is made first.
    ''' </summary>
    Private Sub AccionDeshacerConciliacion()
        Dim data As New DataConciliarApunte(GridMovimientos.Value("IDMovimiento"), GridMovimientos.Value("IDApunte"))
        ExpertisApp.ExecuteTask(Of DataConciliarApunte)(AddressOf Financiero.CSB43Cabecera.DeshacerConciliacionManualmente, data)
        cmdRefresh_Click(cmdRefresh, Nothing)
    End Sub


#End Region

#Region "REMESAS"


    ''' <summary>
    ''' Opens the collection remittance form for the remittance on the selected row of
    ''' GridCobrosRemesas. With no remittance id, nothing happens.
    ''' </summary>
    Private Sub AccionAbrirRemesa()
        If Length(GridCobrosRemesas.Value("IDRemesa")) > 0 Then
            ' CONTABILIZACIÓN DE REMESAS DE COBROS
            ' 
            Dim Params As New Hashtable
            Params.Item("IDRemesa") = GridCobrosRemesas.Value("IDRemesa")
            ' Buscamos que la ventana esté abierta para cerrarla
            ' Existen probelmas en el log por multiples aperturas de las ventanas
            If ExpertisApp.IsFormOpen("CIREMCOBRO") Then ExpertisApp.CloseForm("CIREMCOBRO")
            ' Unlike the other openers, no Closed handler is attached here, so closing this form
            ' does not call FrmActionClosed from this code.
            ExpertisApp.OpenForm("CIREMCOBRO", , Params, Me)
        End If
    End Sub

#End Region

#End Region

End Class

End Namespace
