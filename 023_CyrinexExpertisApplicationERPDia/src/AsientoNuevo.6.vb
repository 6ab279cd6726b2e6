' Option Compare Text makes string comparisons in this file case-insensitive. The code belongs to
' the new-entry form and does three jobs. It merges the grid's entry lines and analytic
' imputations back into the simulation tables. It reacts to business-rule calls on the grid and
' rebuilds the analytic imputations when a line's account or debit amount changes. It imports
' entry lines from an Excel sheet: the sheet is read, validated, normalised, turned into
' DataApunte items and run through the business rules into grid rows. The change flags are set in
' BusinessCalling and then consumed and cleared in BusinessCalled, and the shared Analitica table
' links its rows to entry lines by IDApunte.
Option Compare Text


Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports Cyrinex.Expertis.Business.Financiero

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class AsientoNuevo
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "Variables"
#End Region

    ''' <summary>
    ''' Replaces this entry's lines in the simulation with the grid's current lines. The old rows
    ''' for the current exercise and entry number are deleted first, along with their analytic rows
    ''' when analytics is on. Then the surviving grid rows and the rows in Analitica are added back.
    ''' </summary>
    Protected Overridable Sub AceptarCambiosSimulacionContable()
        Dim dtAsientos As DataTable

        ' With no grid data nothing is touched, so the simulation keeps its previous lines.
        If Grid.DataSource Is Nothing Then Return

        ' DataTable.Copy copies both schema and rows, so stamping TipoGeneracion and
        ' FechaIntroduccion below changes only the copy and not the table bound to the grid.
        dtAsientos = Grid.DataSource.Copy
        Dim mf As New Filter
        Dim mmf As New Filter

        mmf.Add(New StringFilterItem("IDEjercicio", Params("IDEjercicio")))
        mmf.Add(New NumberFilterItem("NAsiento", mNAsiento))

        ' Narrows the default view to rows whose exercise and entry number match this form's, so
        ' only this entry's rows are deleted in the loop below.
        mSimulacion.Asientos.DefaultView.RowFilter = mmf.Compose(New AdoFilterComposer)

        ' Clone copies only the schema, so a missing Asientos or Analitica becomes an empty table
        ' shaped like the simulation's.
        If Asientos Is Nothing Then
            Asientos = mSimulacion.Asientos.Clone
        End If
        If Analitica Is Nothing Then
            Analitica = mSimulacion.Analitica.Clone
        End If
        ' An OR filter: each deleted line contributes one IDApunte item, so the composed filter
        ' matches the analytic rows of any of them.
        Dim f As New Filter(FilterUnionOperator.Or)

        Dim rwv As DataRowView
        Dim rw As DataRow
        Dim blnHayApuntes As Boolean = False
        For Each rwv In mSimulacion.Asientos.DefaultView
            ' The IDApunte is read into the filter before the row is deleted, because after Delete
            ' the row's current values are no longer readable.
            f.Add(New NumberFilterItem("IDApunte", rwv.Row("IDApunte")))
            blnHayApuntes = True
            rwv.Row.Delete()
        Next rwv
        ' The analytic cleanup runs only when analytics is enabled and at least one line was
        ' actually removed.
        If mblnAnalitica AndAlso blnHayApuntes Then

            mSimulacion.Analitica.DefaultView.RowFilter = f.Compose(New AdoFilterComposer)
            For Each rwv In mSimulacion.Analitica.DefaultView
                rwv.Row.Delete()
            Next rwv
        End If
        For Each rw In dtAsientos.Rows
            ' Rows deleted in the grid are skipped. Every other row is stamped as manually
            ' generated and dated today.
            If rw.RowState <> DataRowState.Deleted Then
                rw("TipoGeneracion") = enumTipoGeneracionApunte.Manual
                rw("FechaIntroduccion") = Today
                ' A null IDApunte counts as 0. Lines with a positive ID that still match a current
                ' simulation row go in through ImportRow, which keeps the source row's state and
                ' values. All other lines are added with Rows.Add(ItemArray) as new Added rows.
                If Nz(rw("IDApunte"), 0) > 0 Then
                    mf.Clear()
                    mf.Add(New NumberFilterItem("IDApunte", rw("IDApunte")))
                    Dim mstrFilter = mf.Compose(New AdoFilterComposer)
                    Dim rws() As DataRow = mSimulacion.Asientos.Select(mstrFilter)
                    If Not rws Is Nothing AndAlso rws.Length > 0 Then
                        mSimulacion.Asientos.ImportRow(rw)
                    Else
                        mSimulacion.Asientos.Rows.Add(rw.ItemArray)
                    End If
                Else
                    mSimulacion.Asientos.Rows.Add(rw.ItemArray)
                End If
            End If
        Next


        ' Analytic rows follow the same positive-ID rule as entry lines, but they are added
        ' without the manual-generation stamp or date.
        For Each rw In Analitica.Rows

            If rw.RowState <> DataRowState.Deleted Then
                If Nz(rw("IDApunte"), 0) > 0 Then
                    mf.Clear()
                    mf.Add(New NumberFilterItem("IDApunte", rw("IDApunte")))
                    Dim mstrFilter = mf.Compose(New AdoFilterComposer)
                    Dim rws() As DataRow = mSimulacion.Analitica.Select(mstrFilter)
                    If Not rws Is Nothing AndAlso rws.Length > 0 Then
                        mSimulacion.Analitica.ImportRow(rw)
                    Else
                        mSimulacion.Analitica.Rows.Add(rw.ItemArray)
                    End If
                Else
                    mSimulacion.Analitica.Rows.Add(rw.ItemArray)
                End If
            End If
        Next


    End Sub


    ''' <summary>
    ''' Runs before the business rules for a grid field. It fills the call's context and records
    ''' whether the changed field was the account or the debit amount, so that BusinessCalled knows
    ''' which recomposition to do.
    ''' </summary>
    Protected Overridable Sub Asientonuevo_BusinessCalling(ByVal sender As Object, ByVal e As BusinessCallingEventArgs) Handles Me.BusinessCalling

        Select Case e.EntityName

            Case Grid.EntityName
                CreateContext(e.Data.Context)

                mblnCambioIDCContable = e.Data.NewData.ContainsKey("IDCContable") 'bug en imputaciones analiticas para ticket expertis 2008080410000196
                mblnCambioImpApunteA = e.Data.NewData.ContainsKey("ImpDebeA") 'bug en imputaciones analiticas para ticket expertis 2008080410000196

        End Select
    End Sub
    ''' <summary>
    ''' Rebuilds the context from scratch with the entry number, the current exercise and the
    ''' counter. Clearing it first prevents keys from an earlier call from being added twice.
    ''' </summary>
    Protected Overridable Sub CreateContext(ByRef context As BusinessData)
        context.Clear()
        context.Add("NumAsiento", mNAsiento)
        context.Add("EjercicioActual", DiarioContableGeneral.mstrEjercicioActual)
        context.Add("NContador", mstrNContador)
    End Sub

    ''' <summary>
    ''' Runs after the business rules and forwards the result so the analytics can be recomposed.
    ''' </summary>
    Protected Overridable Sub AsientoNuevo_BusinessCalled(ByVal sender As Object, ByVal e As BusinessCalledEventArgs) Handles Me.BusinessCalled
        RecomponerAnalitica(e)
    End Sub

    ''' <summary>
    ''' Does nothing unless the analytics parameter is active. An account change discards the line's
    ''' analytic rows and loads the account's distribution for the new amounts. A debit change
    ''' otherwise lets ActualizarAnalitica recompute the existing Analitica table for the new
    ''' amount.
    ''' </summary>
    Protected Overridable Sub RecomponerAnalitica(ByVal e As BusinessCalledEventArgs)
        Dim oPARANa As Business.General.ParametroAnalitica
        oPARANa = New Business.General.ParametroAnalitica
        If oPARANa.AplicarAnalitica Then
            If mblnCambioIDCContable = True Then
                ' A line without an ID, empty or zero, gets a provisional one so its analytic rows
                ' can be keyed to it before it is saved.
                If Length(e.Data("IDApunte")) = 0 OrElse e.Data("IDApunte") = 0 Then
                    e.Data("IDApunte") = IDApunteProvisional()
                End If
                Dim oDAC As Business.Financiero.DiarioContable.DataObtenerAnaliticaCuenta
                Dim dtImputacionesNuevoApunte As DataTable
                oDAC = New Business.Financiero.DiarioContable.DataObtenerAnaliticaCuenta(e.Data("IDEjercicio"), e.Data("IDCContable"), _
                        Nz(e.Data("ImpApunteA"), 0), Nz(e.Data("ImpApunteB"), 0))
                ' Gets the account's analytic distribution for the given exercise and amounts,
                ' with null amounts passed as 0.
                dtImputacionesNuevoApunte = ExecuteTask(Of Business.Financiero.DiarioContable.DataObtenerAnaliticaCuenta, DataTable)(AddressOf Business.Financiero.DiarioContable.ObtenerAnaliticaCuenta, oDAC)

                If Length(e.Data("IDApunte")) > 0 Then
                    Dim nRows() As DataRow
                    Dim nRow As DataRow
                    ' The filter is built by concatenation, so it matches only when IDApunte holds
                    ' a numeric value.
                    nRows = Analitica.Select("IDApunte=" & e.Data("IDApunte"))
                    For Each nRow In nRows
                        nRow.Delete()
                    Next
                End If

                If Not dtImputacionesNuevoApunte Is Nothing Then
                    Dim rw As DataRow
                    For Each rw In dtImputacionesNuevoApunte.Rows
                        Dim rwimputacion As DataRow
                        rwimputacion = Analitica.NewRow
                        ' ItemArray is assigned by position, so this works only while the task's
                        ' result has the same column order as Analitica. IDApunte is then
                        ' overwritten so the rows belong to this line.
                        rwimputacion.ItemArray = rw.ItemArray
                        rwimputacion("IDApunte") = e.Data("IDApunte")
                        Analitica.Rows.Add(rwimputacion)
                    Next
                End If


            ElseIf mblnCambioImpApunteA Then 'bug en imputaciones analiticas para ticket expertis 2008080410000196
                If Length(e.Data("IDApunte")) = 0 OrElse e.Data("IDApunte") = 0 Then
                    e.Data("IDApunte") = IDApunteProvisional()
                End If
                Dim oDataActualizarAnalitica As Business.Financiero.DiarioContable.DataActualizarAnalitica
                ' Passes the line ID, the new debit amount, the current Analitica table and the
                ' line date. The whole Analitica table is then replaced by the task's returned
                ' table.
                oDataActualizarAnalitica = New Business.Financiero.DiarioContable.DataActualizarAnalitica(e.Data("IDApunte"), e.Data("ImpApunteA"), Analitica, e.Data("FechaApunte"))
                Analitica = ExecuteTask(Of Business.Financiero.DiarioContable.DataActualizarAnalitica, DataTable)(AddressOf Business.Financiero.DiarioContable.ActualizarAnalitica, oDataActualizarAnalitica)
            End If
        End If

        ' Both flags are cleared on every call, even when analytics is off, so a change is acted
        ' on only for the business call that flagged it.
        mblnCambioIDCContable = False
        mblnCambioImpApunteA = False
    End Sub

    Public WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

    ''' <summary>
    ''' Starts the Excel import from the command bar.
    ''' </summary>
    Protected Overridable Sub ImportarAsiento_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ImportarAsiento.Click

        AccionImportarAsientoExcel()

    End Sub

    ''' <summary>
    ''' Does nothing unless the grid is bound and the sheet has rows. Lines share one entry number
    ''' and get successive provisional IDs. Each line is built by running the business rules on a
    ''' new grid row, and its analytic rows are imported under the same ID when the sheet carries
    ''' centre columns.
    ''' </summary>
    Protected Overridable Sub AccionImportarAsientoExcel()
        Dim dtExcel As DataTable
        Dim dtDatosAsiento As DataTable
        Dim dtNuevasLineas As DataTable
        Dim bImportarAnalitica As Boolean
        Dim lstApuntes As List(Of DataApunte)
        Dim datIDApunte As Integer
        Dim nAsiento As Integer
        Dim oDC As Business.Financiero.DiarioContable
        If Not Grid.DataSource Is Nothing Then
            dtDatosAsiento = CType(Grid.DataSource, DataTable)
            'Opcion de Excel
            'codigo realizado para el excel recibido

            dtExcel = GetDatosExcel()

            ' Si no existe o no contiene apuntes el Excel no continuaremos
            ' con la importación del Asiento Contable

            If Not dtExcel Is Nothing AndAlso dtExcel.Rows.Count > 0 Then

                ' Se comprueba en el Excel que se ha cargado el Asiento
                ' si tiene columnas de la Analítica
                ' para conocer el resultado y gestionar esta opción

                bImportarAnalitica = GestionarAnaliticaExcel(dtExcel)

                ' Preparo el Excel para añadir el campo "IDApunte" si este no exite
                ' Hay clientes que no nos facilitan un excel con la columna "IDApunte"
                ' y debido a esto el método de carga no funciona
                If Not dtExcel.Columns.Contains("IDApunte") Then
                    ' Adds an empty IDApunte column when the sheet lacks one, so later steps can
                    ' rely on the column existing.
                    dtExcel.Columns.Add("IDApunte", GetType(Integer))
                End If

                ' Se validan los datos del excel antes de proceder a
                ' continuar con la carga de datos
                ' Si algun dato no tien la cabecera adecuada, o contiene 
                ' errores de Formato y Duplicidades no continuaremos

                If Not ValidarDatosExcel(dtExcel) Then
                    ' ValidarDatosExcel has already shown the reason to the user, so the import
                    ' stops without changing the grid.
                    Exit Sub
                End If

                ' Si se han validado los datos ( IDCContable, FechaApunte, ImpDebeA, ImpHaberA)
                ' entonces continuamos con el método de carga

                ' Datos formateados a mostrar en las lineas del asiento
                '   FechaApunte
                '   IDCContable
                '   IDTipoApunte 
                '   DescApunte
                '   ImpDebeA
                '   ImpHaberA

                Dim dtNewExcel As DataTable = FormatearDatosExcel(dtExcel)
                ' Normalises the sheet into a fixed schema and then builds one DataApunte per
                ' line. An empty result ends the import with the grid unchanged.
                lstApuntes = PrepararApuntesExcel(dtNewExcel)

                If lstApuntes Is Nothing OrElse lstApuntes.Count = 0 Then Exit Sub

                ' Continuamos con los datos de carga del Asiento
                datIDApunte = IDApunteProvisional()
                ' Its business rules fill in the dependent fields of each new line.
                oDC = New Business.Financiero.DiarioContable

                ' Nueva línea NAsiento = valor por defecto o IncNAsiento
                If Grid.RecordCount = 0 AndAlso Nz(Grid.Columns("NAsiento").DefaultValue, Nothing) > 0 Then
                    ' The first line in an empty grid reuses a positive NAsiento column default.
                    ' Otherwise a new number is taken from IncNAsiento for the current exercise,
                    ' and every imported line shares that one number.
                    nAsiento = CType(Grid.Columns("NAsiento").DefaultValue, Integer)
                Else
                    nAsiento = ExecuteTask(Of String, Integer)(AddressOf Business.Financiero.EjercicioContable.IncNAsiento, DiarioContableGeneral.mstrEjercicioActual)
                End If


                ' Per cada línea en LST Apuntes se creará una línea en el Grid
                For Each oDA As DataApunte In lstApuntes
                    ' Each line starts as a new grid row carrying only the provisional ID and the
                    ' entry number. The rules then work on a BusinessData built from that row.
                    Dim rwAux As DataRow
                    Dim dtrApunte As BusinessData
                    rwAux = dtDatosAsiento.NewRow
                    rwAux("IDApunte") = datIDApunte
                    rwAux("NAsiento") = nAsiento
                    dtrApunte = New BusinessData(rwAux)
                    ' The rules run in the order exercise, type, date, account, and each call
                    ' receives the BusinessData returned by the previous one.
                    dtrApunte = oDC.ApplyBusinessRule("IDEjercicio", DiarioContableGeneral.mstrEjercicioActual, dtrApunte)
                    dtrApunte = oDC.ApplyBusinessRule("IDTipoApunte", oDA.IDTipoApunte, dtrApunte)
                    dtrApunte = oDC.ApplyBusinessRule("FechaApunte", oDA.FechaApunte, dtrApunte)
                    dtrApunte = oDC.ApplyBusinessRule("IDCContable", oDA.IDCContable, dtrApunte)
                    ' The description falls back from the sheet's value, to what the rules filled
                    ' in, to the account code.
                    dtrApunte("DescApunte") = Nz(Nz(oDA.DescApunte, dtrApunte("DescApunte")), oDA.IDCContable)
                    dtrApunte("DH") = "D"

                    ' Debit takes precedence: a line with both amounts positive keeps only the
                    ' debit. A line with neither positive gets no amount and stays a D line. A
                    ' credit line sets DH to H and the credit amount directly, then runs the debit
                    ' rule with 0.
                    If oDA.ImpDebeA > 0 Then
                        dtrApunte = oDC.ApplyBusinessRule("ImpDebeA", oDA.ImpDebeA, dtrApunte)
                    ElseIf oDA.ImpHaberA > 0 Then
                        dtrApunte("DH") = "H"
                        dtrApunte("ImpHaberA") = oDA.ImpHaberA
                        dtrApunte = oDC.ApplyBusinessRule("ImpDebeA", 0, dtrApunte)
                    End If

                    ' Copies every grid column back from the BusinessData. This works because
                    ' dtrApunte was built from rwAux and has the same columns.
                    For Each dtCol As DataColumn In dtDatosAsiento.Columns
                        rwAux(dtCol.ColumnName) = dtrApunte(dtCol.ColumnName)
                    Next

                    If bImportarAnalitica Then
                        ' The analytic rows are created under the same provisional ID before the
                        ' line is added, so the two stay linked.
                        ImportarAnaliticaExcel(datIDApunte, rwAux, oDA)
                    End If
                    dtDatosAsiento.Rows.Add(rwAux)

                    ' Gives each line its own provisional ID. Starting from N, three lines get N,
                    ' N-1 and N-2.
                    datIDApunte -= 1

                Next

                ' Rebinding the grid, recomputing totals and rebuilding the imbalance grid lets
                ' the user review the imported lines, and accept is then enabled.
                Grid.DataSource = dtDatosAsiento
                CalcularTotales()
                CrearGridDescuadres()

                Aceptar1.Enabled = Janus.Windows.UI.InheritableBoolean.True

            End If 'Not dtExcel Is Nothing AndAlso dtExcel.Rows.Count > 0
        End If ' Not Grid.DataSource Is Nothing
    End Sub

    ''' <summary>
    ''' Returns True only when the required columns exist and the sheet has at most one distinct
    ''' non-null entry type and at most one distinct non-null date. Each failure shows a message and
    ''' leaves through Exit Function, which returns the Boolean default False.
    ''' </summary>
    Protected Overridable Function ValidarDatosExcel(ByVal dtExcel As DataTable) As Boolean
        Dim lstFechaApunte As List(Of Object)

        If Not dtExcel.Columns.Contains("IDCContable") _
            OrElse Not dtExcel.Columns.Contains("FechaApunte") _
            OrElse Not dtExcel.Columns.Contains("ImpDebeA") _
            OrElse Not dtExcel.Columns.Contains("ImpHaberA") Then
            Dim Msj As String = "Cuenta Contable (IDCContable)" & ControlChars.NewLine
            Msj &= "Fecha del Apunte (FechaApunte)" & ControlChars.NewLine
            Msj &= "Importe al Debe (ImpDebeA)" & ControlChars.NewLine
            Msj &= "Importe al Haber (ImpHaberA)" & ControlChars.NewLine
            ExpertisApp.GenerateMessage("En el fichero Excel debe indicarse al menos los siguientes campos: {0}{1}", MessageBoxButtons.OK, MessageBoxIcon.Error, ControlChars.NewLine, Msj)
            Exit Function
        End If

        ' 1. Tipos de Apunte
        If dtExcel.Columns.Contains("IDTipoApunte") Then
            ' Distinct compares the raw cell values, so two rows with types 6 and 7 fail the
            ' check, while empty cells are ignored.
            Dim lstIDTipoApunte As Object() = (From dr As DataRow In dtExcel.AsEnumerable() Where Not dr.IsNull("IDTipoApunte") Select dr.Item("IDTipoApunte")).Distinct.ToArray
            If lstIDTipoApunte.Count > 1 Then
                ExpertisApp.GenerateMessage("En el fichero Excel aparece más de un Tipo de Apunte.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
        End If


        ' 2. Fechas de Apunte

        lstFechaApunte = (From dr As DataRow In dtExcel.AsEnumerable() Where Not dr.IsNull("FechaApunte") Select dr.Item("FechaApunte")).Distinct.ToList()
        ' A sheet with no dates gives a count of 0 and passes. Two cells holding the same day but
        ' different times count as two dates and fail.
        If lstFechaApunte.Count > 1 Then
            ExpertisApp.GenerateMessage("En el fichero Excel aparece más de una Fecha de Apunte.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Función que nos indica si se deben cargar Líneas Analíticas de un excel
    ''' </summary>
    ''' <param name="dtExcel">Datatable Excel</param>
    ''' <returns>Boolean</returns>
    Protected Overridable Function GestionarAnaliticaExcel(ByVal dtExcel As DataTable) As Boolean

        ' Analytic lines are imported only when analytics is enabled and the sheet has a
        ' cost-centre or management-centre column.
        Return mblnAnalitica AndAlso (dtExcel.Columns.Contains("IDCentroCoste") _
            OrElse dtExcel.Columns.Contains("IDCentroGestion"))

    End Function

    ''' <summary>
    ''' Función que formatea los datos de un Excel a Grids de Asiento y Analítico
    ''' </summary>
    ''' <returns>Datatable</returns>
    Protected Overridable Function FormatearDatosExcel(ByVal dtExcel As DataTable) As DataTable

        ' Builds a table with a fixed set of typed columns whatever columns the sheet has, so
        ' later steps can read fields by name.
        Dim dtNuevoExcel As New DataTable
        Dim rwAux As DataRow
        ' Every line gets this fallback type unless the sheet names exactly one type that exists.
        Dim intIDTipoApunte As Integer = 6

        ' Definimos la estructura del NewDataTable

        dtNuevoExcel.Columns.Add("FechaApunte", GetType(DateTime))
        dtNuevoExcel.Columns.Add("IDCContable", GetType(String))
        ' Importamos el tipo de Apunte para añadirlo a las Grid
        dtNuevoExcel.Columns.Add("IDTipoApunte", GetType(Integer))
        dtNuevoExcel.Columns.Add("DescApunte", GetType(String))
        ' Campos para Importe Debe / Haber
        dtNuevoExcel.Columns.Add("ImpDebeA", GetType(Double))
        dtNuevoExcel.Columns.Add("ImpHaberA", GetType(Double))
        ' Centro de Coste y Gestión para Analítica de Cuentas
        dtNuevoExcel.Columns.Add("IDCentroCoste", GetType(String))
        dtNuevoExcel.Columns.Add("IDCentroGestion", GetType(String))
        dtNuevoExcel.Columns.Add("ImpAnaliticaA", GetType(Double))

        ' 0.- Comprobemos el Tipo de Apunte
        If dtExcel.Columns.Contains("IDTipoApunte") Then
            Dim lstIDTipoApunte As Object() = (From dr As DataRow In dtExcel.AsEnumerable() Where Not dr.IsNull("IDTipoApunte") Select dr.Item("IDTipoApunte")).Distinct.ToArray

            ' Comprobar si el Tipo de Apunte existe
            ' si no existe no cargaremos ningún valor
            If lstIDTipoApunte.Count = 1 Then
                Dim dtTipoApunte As DataTable
                Dim newTipoApunte As New TipoApunte
                dtTipoApunte = newTipoApunte.Filter(New NumberFilterItem("IDTipoApunte", CInt(lstIDTipoApunte(0))), Nothing, Nothing)
                If dtTipoApunte.Rows.Count > 0 Then
                    intIDTipoApunte = CType(lstIDTipoApunte(0), Integer)
                End If
            End If
        End If

        ' 1.- Recogemos las filas del Excel

        Dim nuevoDatos As List(Of DataRow) = (From dr As DataRow In dtExcel.AsEnumerable()
                                                   Select dr).ToList()


        ' An empty sheet yields an empty table with the full schema.
        If nuevoDatos.Count > 0 Then

            For Each drExcel As DataRow In nuevoDatos

                rwAux = dtNuevoExcel.NewRow

                ' Only columns present in the sheet are copied. Null dates become Date.MinValue,
                ' strings are concatenated with an empty string so null becomes empty text, and
                ' null amounts become 0. Target columns missing from the sheet stay DBNull.
                For Each dtCol As DataColumn In dtNuevoExcel.Columns
                    If dtExcel.Columns.Contains(dtCol.ColumnName) Then
                        If dtCol.DataType Is GetType(DateTime) Then
                            rwAux.Item(dtCol.ColumnName) = Nz(drExcel(dtCol.ColumnName), Date.MinValue)
                        ElseIf dtCol.DataType Is GetType(String) Then
                            rwAux.Item(dtCol.ColumnName) = drExcel(dtCol.ColumnName) & String.Empty
                        ElseIf dtCol.DataType Is GetType(Double) Then
                            rwAux.Item(dtCol.ColumnName) = CDbl(Nz(drExcel(dtCol.ColumnName), 0))
                        End If
                    End If
                Next
                ' Overwrites any copied value, so every row carries the same type.
                rwAux("IDTipoApunte") = intIDTipoApunte
                dtNuevoExcel.Rows.Add(rwAux)
            Next
        End If

        Return dtNuevoExcel
    End Function

End Class
End Namespace
