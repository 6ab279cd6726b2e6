' Fills the journal-entry grid's line table (Asientos) and its cost-centre split table (Analitica)
' from one of four sources: a predefined template for an entry type, an existing entry to modify,
' a copy proposal, or a simulation. It also drives the grid's type dropdown and keyboard
' shortcuts. Template lines get negative provisional IDApunte values from IDApunteProvisional, and
' their Analitica rows point at those IDs. Amounts are kept in currency A and B, with B computed
' from A through CambioB and rounded to mlngDecimalesB. Option Compare Text makes string equality
' tests such as the column-key checks case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.Financiero.DiarioContable
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable

  Partial Public Class AsientoNuevo
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Variables "

#End Region


#Region " Funciones "

    ''' <summary>
    ''' Starts from the table returned by CargarAsientoNuevo and appends one line per template row
    ''' found for the entry type. The table is returned as is when it is Nothing or the type code is
    ''' empty.
    ''' </summary>
    Protected Overridable Function CargarAsientoPredefinido(ByVal strTipoAsiento As String, ByVal dteFecha As Date) As DataTable
      ' PROPÓSITO   : Traemos el asiento que se haya configurado como predeterminado para ese tipo de asiento
      ' PARÁMETROS  : String: Codigo del tipo de asiento; Date: Fecha del asiento

      Asientos = CargarAsientoNuevo()
      If Not Asientos Is Nothing Then
        ' With an empty type code no template is read, and the caller gets the CargarAsientoNuevo
        ' table unchanged.
        If Len(strTipoAsiento) > 0 Then
          Dim dtPredeterminado As DataTable
          Dim fPredeterminado As New Filter
          fPredeterminado.Add(New StringFilterItem("IDTipoAsiento", strTipoAsiento))
          dtPredeterminado = New AsientoPredeterLinea().Filter(fPredeterminado)

          If dtPredeterminado.Rows.Count > 0 Then
            Dim dtAnalitica As DataTable
            If mblnAnalitica Then
              ' OR group with one item per template account. fPredeterminado already holds the
              ' type filter and gets the current exercise and this group added, so the analytic
              ' view is queried for the type, the exercise and any of the template's accounts.
              Dim f As New Filter(FilterUnionOperator.Or)

              Dim drPredeterminado As DataRow

              For Each drPredeterminado In dtPredeterminado.Rows
                If Length(drPredeterminado("IDCContable")) > 0 Then
                  f.Add(New StringFilterItem("IDCContable", drPredeterminado("IDCContable")))
                End If
              Next drPredeterminado

              ' When no template line has an account, dtAnalitica stays Nothing and the analytic
              ' split is skipped for every line.
              If f.Count > 0 Then
                fPredeterminado.Add(New StringFilterItem("IDEjercicio", DiarioContableGeneral.mstrEjercicioActual))
                fPredeterminado.Add(f)
                dtAnalitica = New DataEngine().Filter("vFrmAsientoPredefinidoAnalitica", fPredeterminado)
              End If
            End If

            ' Exchange data for mstrMonedaIntA on the entry date; CambioB is the factor that turns
            ' A amounts into B amounts for lines and splits.
            Dim datMoneda As New Moneda.DatosObtenerMoneda
            Dim objMonedaInfo As MonedaInfo
            Dim dblCambioB As Double

            datMoneda.IDMoneda = mstrMonedaIntA
            datMoneda.Fecha = dteFecha
            objMonedaInfo = ExpertisApp.ExecuteTask(Of Moneda.DatosObtenerMoneda, MonedaInfo)(AddressOf Moneda.ObtenerMoneda, datMoneda)
            dblCambioB = objMonedaInfo.CambioB

            Dim intIDApunteProvi As Integer

            ' Base ID taken once from the grid; the loop decrements before each use. With an empty
            ' grid this returns -1, so the lines get -2, -3 and so on.
            intIDApunteProvi = Me.IDApunteProvisional()

            Dim drPredetermina As DataRow

            Dim drLineaNueva As DataRow
            Dim fPlan As New Filter
            Dim objPlan As New PlanContable

            Dim datPlanContable As DataEjercicioPlan
            Dim dtPlan As DataTable
            Dim dvwAnaliticaContabilizacion As DataView
            Dim drwAnalitica As DataRowView

            For Each drPredetermina In dtPredeterminado.Rows
              intIDApunteProvi = intIDApunteProvi - 1

              drLineaNueva = Asientos.NewRow

              drLineaNueva("IDApunte") = intIDApunteProvi
              drLineaNueva("IDEjercicio") = DiarioContableGeneral.mstrEjercicioActual
              drLineaNueva("IDCContable") = drPredetermina("IDCContable")
              drLineaNueva("FechaIntroduccion") = dteFecha
              drLineaNueva("Nasiento") = mNAsiento
              drLineaNueva("TipoGeneracion") = enumTipoGeneracionApunte.TpGApunteAsiento
              drLineaNueva("IDTipoApunte") = mintTipoApunte
              drLineaNueva("FechaApunte") = dteFecha
              drLineaNueva("DescApunte") = drPredetermina("DescApunte")
              If Length(drLineaNueva("IDCContable")) > 0 Then
                ' fPlan is shared across iterations and cleared each time. When the account is not
                ' in the plan for the current exercise, DescCContable is left unset here.
                fPlan.Clear()
                fPlan.Add(New StringFilterItem("IDEjercicio", DiarioContableGeneral.mstrEjercicioActual))
                fPlan.Add(New StringFilterItem("IDCContable", drLineaNueva("IDCContable")))
                dtPlan = objPlan.Filter(fPlan)
                If dtPlan.Rows.Count > 0 Then
                  drLineaNueva("DescCContable") = dtPlan.Rows(0)("DescCContable") & String.Empty
                End If
              End If
              ' A nonzero ImpDebe makes a debit line; anything else becomes a credit from
              ' ImpHaber, even when that is zero. ImpApunte is signed: positive for debit,
              ' negative for credit. Example: ImpHaber 100, CambioB 1.1, 2 B decimals gives
              ' ImpApunteA -100, ImpApunteB -110 and ImpHaberB 110.
              If drPredetermina("ImpDebe") <> 0 Then
                drLineaNueva("DH") = "D"
                drLineaNueva("ImpDebeA") = drPredetermina("ImpDebe")
                drLineaNueva("ImpApunteA") = drPredetermina("ImpDebe")
                drLineaNueva("ImpHaberA") = 0
                drLineaNueva("ImpDebeB") = xRound(drPredetermina("ImpDebe") * dblCambioB, mlngDecimalesB)
                drLineaNueva("ImpApunteB") = drLineaNueva("ImpDebeB")
                drLineaNueva("ImpHaberB") = 0
              Else
                drLineaNueva("DH") = "H"
                drLineaNueva("ImpDebeA") = 0
                drLineaNueva("ImpApunteA") = -drPredetermina("ImpHaber")
                drLineaNueva("ImpHaberA") = drPredetermina("ImpHaber")
                drLineaNueva("ImpDebeB") = 0
                drLineaNueva("ImpApunteB") = -xRound(drPredetermina("ImpHaber") * dblCambioB, mlngDecimalesB)
                drLineaNueva("ImpHaberB") = -drLineaNueva("ImpApunteB")
              End If
              ' Defaults to no analytic; the analytic view below may set it from the account's
              ' Analitica flag.
              If mblnAnalitica Then
                drLineaNueva("CuentaAnalitica") = False
              End If

              datPlanContable = New DataEjercicioPlan(CStr(drLineaNueva("IDEjercicio")), CStr(drLineaNueva("IDCContable")), Nothing)
              ' The counter is obtained from PlanContable.ValidarContador for this line's exercise
              ' and account.
              drLineaNueva("NContador") = ExpertisApp.ExecuteTask(Of DataEjercicioPlan, String)(AddressOf PlanContable.ValidarContador, datPlanContable)
              If Not dtAnalitica Is Nothing AndAlso dtAnalitica.Rows.Count > 0 Then
                dvwAnaliticaContabilizacion = New DataView(dtAnalitica)
                ' First narrows the view to this line's account to read the Analitica flag and
                ' description. The second RowFilter replaces it with the template's IDLinea,
                ' selecting the split rows for this line only.
                dvwAnaliticaContabilizacion.RowFilter = "IDCContable='" & drPredetermina("IDCContable") & "'"
                If dvwAnaliticaContabilizacion.Count > 0 Then
                  drLineaNueva("CuentaAnalitica") = Nz(dvwAnaliticaContabilizacion(0).Row("Analitica"), False)
                  drLineaNueva("DescCContable") = dvwAnaliticaContabilizacion(0).Row("DescCContable")
                  dvwAnaliticaContabilizacion.RowFilter = "IDLinea=" & drPredetermina("IDLinea")

                  If dvwAnaliticaContabilizacion.Count > 0 Then
                    ' Analitica is created on first need, so it stays as it was when no template
                    ' line has split rows.
                    If Analitica Is Nothing Then Analitica = New DiarioContableCentro().AddNew()
                    For Each drwAnalitica In dvwAnaliticaContabilizacion
                      Dim drAnalitica As DataRow = Analitica.NewRow
                      ' The split rows are linked to the line through its provisional negative
                      ' IDApunte, and ImporteB is converted and rounded the same way as the line
                      ' amounts.
                      drAnalitica("IDApunte") = drLineaNueva("IDApunte")
                      drAnalitica("IDCentroCoste") = drwAnalitica.Row.Item("IDCentroCoste")
                      drAnalitica("IDCentroGestion") = drwAnalitica.Row.Item("IDCentroGestion")
                      drAnalitica("Porcentaje") = drwAnalitica.Row.Item("Porcentaje")
                      drAnalitica("ImporteA") = drwAnalitica.Row.Item("Importe")
                      drAnalitica("ImporteB") = xRound(drwAnalitica.Row.Item("Importe") * dblCambioB, mlngDecimalesB)
                      Analitica.Rows.Add(drAnalitica.ItemArray)
                    Next
                  End If
                End If
              End If
              ' Adds a new row built from the values of the detached row from NewRow.
              Asientos.Rows.Add(drLineaNueva.ItemArray)
            Next
          End If
        End If
      End If
      Return Asientos
    End Function

    ''' <summary>
    ''' Returns one below the lowest IDApunte in the grid's table when that minimum is zero or
    ''' negative, otherwise -1. Examples: minimum -3 gives -4; an empty or missing grid source
    ''' leaves IDApunte at 0 and gives -1; minimum 5 gives -1.
    ''' </summary>
    Protected Overridable Function IDApunteProvisional() As Integer
      ' PROPÓSITO: Necesitamos asignar un ID a nuestros asientos previa a la contabilización, nos ponemos un ID negativo para 
      ' marcarlos como provisionales

      Dim IDApunte As Integer
      If Not Me.Grid.DataSource Is Nothing AndAlso CType(Me.Grid.DataSource, DataTable).Rows.Count > 0 Then
        ' Obtengo el IDApunte mas bajo (en negativo), que sea el primero y le resto uno
        IDApunte = CType(Me.Grid.DataSource, DataTable).Compute("MIN(IDApunte)", Nothing)
      End If
      If IDApunte <= 0 Then
        Return IDApunte - 1
      Else
        Return -1
      End If
    End Function

    ''' <summary>
    ''' Loads the lines of an existing entry from vFrmAsientoNuevo by the exercise and NAsiento in
    ''' Params. Without Params nothing changes.
    ''' </summary>
    Protected Overridable Sub CargarModificarAsiento()
      ' PROPÓSITO: Rellenamos los datos de nuestro asiento a modificar

      If Not Params Is Nothing Then
        mNAsiento = Params("NAsiento")
        Dim fAsiento As New Filter
        fAsiento.Add(New StringFilterItem("IDEjercicio", Params("IDEjercicio")))
        fAsiento.Add(New NumberFilterItem("NAsiento", mNAsiento))
        Asientos = New DataEngine().Filter("vFrmAsientoNuevo", fAsiento)

        If mblnAnalitica Then
          Dim f As New Filter(FilterUnionOperator.Or)

          Dim drPredeterminado As DataRow

          ' Builds an OR filter over every line's IDApunte so all splits of the entry load in one
          ' query. If the entry has no lines, Analitica is left as it was.
          For Each drPredeterminado In Asientos.Rows
            If Length(drPredeterminado("IDApunte")) > 0 Then
              f.Add(New NumberFilterItem("IDApunte", drPredeterminado("IDApunte")))
            End If
          Next drPredeterminado

          If f.Count > 0 Then
            Me.Analitica = New DiarioContableCentro().Filter(f)
          End If
        End If
      End If
    End Sub

    ''' <summary>
    ''' Delegates to the PropuestaCopiaAsiento task and takes both returned tables. The source
    ''' exercise is the current exercise, while the target exercise and date come from Params.
    ''' </summary>
    Protected Overridable Sub CargarCopiarAsiento()
      ' PROPÓSITO: Rellenamos los datos de nuestro asiento, como cuando cargamos el predefinido
      If Not Params Is Nothing Then
        Dim param As New DataPropuestaCopiaAsiento(DiarioContableGeneral.mstrEjercicioActual, Params("NAsiento"), Params("IDEjercicioDestino"), Params("FechaApunte"))

        param = ExpertisApp.ExecuteTask(Of DataPropuestaCopiaAsiento, DataPropuestaCopiaAsiento)(AddressOf PropuestaCopiaAsiento, param)

        Asientos = param.Asiento
        Me.Analitica = param.Analitica
      End If
    End Sub

    ''' <summary>
    ''' Copies the lines of one entry out of the simulation passed in Params, filtering its Asientos
    ''' default view by exercise and NAsiento through an ADO filter string.
    ''' </summary>
    Protected Overridable Sub CargarModificarSimulacion()
      ' PROPÓSITO: Rellenamos los datos de nuestro asiento a partir de la simulación

      If Not Params Is Nothing Then
        mSimulacion = Params("Simulacion")
        mNAsiento = Params("NAsiento")
        Dim fAsiento As New Filter
        fAsiento.Add(New StringFilterItem("IDEjercicio", Params("IDEjercicio")))
        fAsiento.Add(New NumberFilterItem("NAsiento", mNAsiento))
        mSimulacion.Asientos.DefaultView.RowFilter = fAsiento.Compose(New AdoFilterComposer)

        ' The schema is cloned only when Asientos is Nothing; an existing Asientos keeps its rows
        ' and the imported ones are appended.
        If Asientos Is Nothing Then
          Asientos = mSimulacion.Asientos.Clone()
        End If

        If Me.Analitica Is Nothing Then Me.Analitica = mSimulacion.Analitica.Clone
        Dim f As New Filter(FilterUnionOperator.Or)

        Dim drwAsiento As DataRowView

        ' Each imported line's IDApunte goes into the OR filter used below to select its splits.
        For Each drwAsiento In mSimulacion.Asientos.DefaultView
          f.Add(New NumberFilterItem("IDApunte", drwAsiento.Row("IDApunte")))
          Asientos.ImportRow(drwAsiento.Row)
        Next drwAsiento

        ' Splits are imported only with analytics enabled, but Analitica is still cloned above so
        ' the AcceptChanges call below has a table.
        If mblnAnalitica Then
          Dim drwAnalitica As DataRowView

          mSimulacion.Analitica.DefaultView.RowFilter = f.Compose(New AdoFilterComposer)

          For Each drwAnalitica In mSimulacion.Analitica.DefaultView
            Me.Analitica.ImportRow(drwAnalitica.Row)
          Next drwAnalitica

        End If

        ' Marks the imported rows as unchanged so they do not count as pending additions.
        Asientos.AcceptChanges()
        Me.Analitica.AcceptChanges()

        Me.Text = Params("Caption")
      End If
    End Sub

#End Region

#Region "Manejo del grid"

    ''' <summary>
    ''' For the IDTipoApunte column, the dropdown shows the MANUAL type plus any type not in
    ''' mTiposApuntesSistema. For system IDs 1, 2, 3 the filter reads "IDTipoApunte = &lt;manual&gt;
    ''' OR IDTipoApunte NOT IN (1,2,3)".
    ''' </summary>
    Protected Overridable Sub Grid_DropDown(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.DropDown
      ' PROPÓSITO: En el combo de Tipo de Apunte no se muestran los tipos de apunte de sistema, salvo el manual.

      Dim dt As DataTable
      Dim strSistemas As List(Of String)
      Dim strFiltro As String

      Select Case e.Column.Key

        Case "IDTipoApunte"
          If Not Me.Grid.Columns("IDTipoApunte").DropDown.DataSource Is Nothing Then
            dt = Me.Grid.Columns("IDTipoApunte").DropDown.DataSource
            strSistemas = (From dr As DataRow In mTiposApuntesSistema Select IDTipoApunte = dr(TipoApunte.C_IDTipoApunte).ToString).Distinct.ToList
            ' Clears the previous filter before building a new one, since the dropdown table is
            ' reused.
            dt.DefaultView.RowFilter = Nothing
            strFiltro = "IDTipoApunte = " & enumTipoApunte.MANUAL
            ' With no system types, the filter keeps only the MANUAL entry.
            If strSistemas.Count > 0 Then
              strFiltro &= " OR IDTipoApunte NOT IN (" & String.Join(",", strSistemas.ToArray) & ")"
            End If
            dt.DefaultView.RowFilter = strFiltro
          End If
      End Select
    End Sub

    ''' <summary>
    ''' Ctrl+C with the grid's Row at -1 loads the counterpart line and keeps the account that was
    ''' typed. On a Debe column, the plus key moves the amount to the matching Haber column, and a
    ''' digit key marks the line as debit.
    ''' </summary>
    Protected Overridable Sub Grid_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Grid.KeyDown
      ' PARÁMETROS: KeyEventArgs: Tipo de teclas pulsadas

      Dim intCol As Integer
      Dim strColDebe As String
      Dim strColHaber As String
      Dim dblImporte As Double

      ' KeyData must equal exactly Ctrl+C, so extra modifiers such as Shift do not trigger it.
      If (e.KeyData = (Keys.C Or Keys.Control) AndAlso Me.Grid.Row = -1) Then
        Dim strIDCContable As String
        strIDCContable = Me.Grid.GetValue("IDCContable") & String.Empty
        CargarAsientoContrapartida()
        If Length(strIDCContable) > 0 Then Me.Grid.SetValue("IDCContable", strIDCContable)
      Else
        ' Devolvemos si no estamos sobre la columna Debe o Haber
        intCol = Me.Grid.Col
        If Not intCol = -1 Then
          strColDebe = "ImpDebeA"
          strColHaber = "ImpHaberA"
          ' Uses the A pair by default and switches to the B pair only when the current column is
          ' ImpDebeB.
          If Me.Grid.Columns.GetColumnInPosition(Me.Grid.Col).Key = "ImpDebeB" Then
            strColDebe = "ImpDebeB"
            strColHaber = "ImpHaberB"
          End If
          If Me.Grid.Columns.GetColumnInPosition(Me.Grid.Col).Key = strColDebe Then
            If e.KeyData = Keys.Add OrElse e.KeyData = Keys.Oemplus Then
              ' A null Debe counts as 0, and the amount is rounded to the decimals of the currency
              ' being edited.
              dblImporte = xRound(Nz(Me.Grid.GetValue(strColDebe), 0), If(strColDebe = "ImpDebeB", mlngDecimalesB, mlngDecimalesA))
              Me.Grid.SetValue(strColHaber, dblImporte)
              Me.Grid.SetValue(strColDebe, 0)
              Me.Grid.SetValue("DH", "H")
              ' Unless a Debe edit is in progress, copies the current grid row into BusinessData
              ' and runs the Debe business rule against a context from CreateContext. It then
              ' writes every column back.
              If Not mblnEditandoDebe Then
                Dim datActual As New Cyrinex.Expertis.Business.Financiero.DiarioContable()
                Dim drnSimulacion As New BusinessData(CType(Me.Grid.DataSource, DataTable).NewRow)
                Dim drnOriginal As New BusinessData
                Dim dc As DataColumn

                For Each dc In CType(Me.Grid.DataSource, DataTable).Columns
                  drnSimulacion(dc.ColumnName) = Me.Grid(dc.ColumnName)
                Next dc

                CreateContext(drnOriginal)

                drnSimulacion = datActual.ApplyBusinessRule(strColDebe, dblImporte, drnSimulacion, drnOriginal)

                For Each dc In CType(Me.Grid.DataSource, DataTable).Columns
                  Me.Grid(dc.ColumnName) = drnSimulacion(dc.ColumnName)
                Next dc

                ' The business rule's write-back can refill Debe, so it is zeroed again, and on
                ' ImpDebeA the B debit is cleared too.
                Me.Grid.SetValue(strColDebe, 0)
                If Me.Grid.Columns.GetColumnInPosition(Me.Grid.Col).Key = "ImpDebeA" Then Me.Grid.SetValue("ImpDebeB", 0)
              End If
              mblnEditandoDebe = False
              ' Resets the editing flag for the next line and moves one column to the right.
              Me.Grid.Col += 1
            ElseIf (e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) OrElse (e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9) Then
              If Me.Grid.GetValue("DH") & String.Empty <> "D" Then
                Me.Grid.SetValue("DH", "D")
              End If
            End If
          End If
        End If
      End If
    End Sub

#End Region

  End Class

End Namespace
