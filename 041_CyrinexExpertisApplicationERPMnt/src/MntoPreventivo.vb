' Backs a maintenance form for preventive records that pairs a header with two grids, one of
' operations and one of affected assets. On load it reads the contract-provider type parameter
' once, binds two enum value lists and registers a duplicate action. Edits to the operations grid
' renumber Secuencia and refresh the operator and stoppage time totals. Edits to the assets grid
' renumber OrdenRuta and recompute the Coeficiente default so the next row fills the total up to
' 100. A save is cancelled when a route is set and the coefficients do not add up to 100. Option
' Compare Text makes every = and <> between strings here case-insensitive, including the Select
' Case on column keys and the write-back checks in GridActivos_Click.
Option Compare Text

Imports System.Data
Imports System.Windows.Forms
Imports System.ComponentModel

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Mnto
Imports Cyrinex.Expertis.Business.Mnto.Comunes
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DataTools
Imports Cyrinex.Expertis.Engine.UI

Imports Cyrinex.Expertis.Application.ERP.CommonClasses

''' <summary>
''' Relies on the SimpleMnto base to raise Navigated, RecordAdding, RecordUpdating and
''' BusinessCalling, which the handlers below use to keep the totals, defaults and business context
''' in step with the current record.
''' </summary>
Public Class MntoPreventivo : Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Declaraciones, propiedades y eventos"
    ''' <summary>
    ''' Holds the contract-provider type read in LoadERPData. It feeds the asset grid's business
    ''' context in BusinessCalling and the IDProveedor search filter, and it stays unset until the
    ''' form has loaded.
    ''' </summary>
    Private mStrTipoProvContrata As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
#End Region

#Region "Metodos Privados"

    Private Sub LoadERPData()
        ' A new Parametro is created on each load, so the value is read once per form instance and
        ' not refreshed while the form stays open.
        Me.mStrTipoProvContrata = New Parametro().TipoProvContrata
    End Sub
    ''' <summary>
    ''' Attaches value lists so the UDTiempo cells of the operations grid and the ContadorFecha
    ''' cells of the assets grid are filled from the named enums.
    ''' </summary>
    Private Sub LoadEnums()
        Cyrinex.Expertis.Engine.UI.EnumData.PopulateValueList("enumstdUdTiempo", Me.GridOperaciones.Columns("UDTiempo"))
        Cyrinex.Expertis.Engine.UI.EnumData.PopulateValueList("enumpaContadorFecha", Me.GridActivos.Columns("ContadorFecha"))
    End Sub

    ''' <summary>
    ''' The toolbar entry is the only route into AccionDuplicarPreventivo shown here.
    ''' </summary>
    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Duplicar Preventivo", New ActionProcedure(AddressOf AccionDuplicarPreventivo), Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("element_copy.ico"))
    End Sub

    Private Sub AccionDuplicarPreventivo()
        ' The confirmation shows CurrentRow("IDPreventivo"), but the duplication below is keyed on
        ' CntPreventivo.Text, so both must refer to the same record.
        If ExpertisApp.GenerateMessage("Se duplicará el Preventivo nº. |.¿Desea continuar?", _
                                 MessageBoxButtons.YesNo, MessageBoxIcon.Question, Me.CurrentRow("IDPreventivo")) = DialogResult.Yes Then
            Me.Cursor = Cursors.WaitCursor

            ' DuplicarPreventivo runs as a business task and returns the new identifier. An empty
            ' result is treated as "nothing created", and the user is not offered to open
            ' anything.
            Dim strIDPreventivoNuevo As String = ExpertisApp.ExecuteTask(Of String, String)(AddressOf PreventivoCabecera.DuplicarPreventivo, _
                                                                            Me.CntPreventivo.Text)
            If Length(strIDPreventivoNuevo) > 0 Then
                If ExpertisApp.GenerateMessage("Se ha generado el Preventivo nº. |. ¿Desea abrirlo?", _
                                     MessageBoxButtons.YesNo, MessageBoxIcon.Question, strIDPreventivoNuevo) = DialogResult.Yes Then
                    ' Uses a DoFind on IDPreventivo to move the form onto the copy, replacing the
                    ' record being viewed.
                    GotoRecord(DataProviderActions.DoFind, New StringFilterItem("IDPreventivo", strIDPreventivoNuevo), Me.CurrentData)
                End If
            End If

            ' Restored only inside the confirmed branch. A refusal never changed the cursor.
            Me.Cursor = Cursors.Default
        End If
    End Sub

    'Pone un valor por defecto al coeficiente para llegar a cumplir el 100%
    Private Sub SumaCoeficiente()

        Dim dblCoef As Double

        ' Sets the default for the next coefficient as 100 minus the grid total. For example, rows
        ' of 30 and 30 give a default of 40, and rows totalling 120 give a default of -20.
        With Me.GridActivos
            ' Si estoy actualizando una fila, quito el valor actual cuando lo sume al total
            If .Row = -1 And IsNumeric(.GetRow.Cells("Coeficiente").Value) Then
                dblCoef = .GetRow.Cells("Coeficiente").Value
            End If
            ' The total comes from the grid's Sum aggregate over the Coeficiente column, converted
            ' to Double.
            Dim dbl As Double = CDbl(.GetTotal(.Columns("Coeficiente"), Janus.Windows.GridEX.AggregateFunction.Sum))
            .Columns("Coeficiente").DefaultValue = 100 - dblCoef - dbl
        End With

    End Sub

    ''' <summary>
    ''' Runs directly on grid add, delete and update, and again through
    ''' GridOperaciones_RecordAddedUpdatedDeleted after renumbering, so the final values reflect the
    ''' renumbered table. Navigated also calls it for each record shown.
    ''' </summary>
    Private Sub TotalesManoObra(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridOperaciones.RecordAdded, GridOperaciones.RecordsDeleted, GridOperaciones.RecordUpdated

        Dim dblTotalOperario As Double
        Dim dblTotalParada As Double

        ' CurrentRows skips rows that were deleted but not yet saved, so removed operations no
        ' longer count toward the totals.
        For Each row As DataRow In CType(Me.GridOperaciones.DataSource, DataTable).Select(Nothing, Nothing, DataViewRowState.CurrentRows)
            ' calcular las cantidades con los factores de tiempo
            Dim objFactor As New DataFactorTiempo(CInt(Nz(row("UdTiempo"), 1)), 1)

            ' Each time is multiplied by the factor FactorTiempo returns for its UdTiempo, with 1
            ' as the Nz fallback. Two rows with TiempoOperario 2 and 3 and a factor of 1 each give
            ' a total of 5.
            dblTotalOperario += Nz(row("TiempoOperario"), 0) * ExpertisApp.ExecuteTask(Of DataFactorTiempo, Double)(AddressOf FactorTiempo, objFactor)
            dblTotalParada += Nz(row("TiempoParada"), 0) * ExpertisApp.ExecuteTask(Of DataFactorTiempo, Double)(AddressOf FactorTiempo, objFactor)
        Next
        ' The totals are only shown in these boxes and are rebuilt from the grid each time, never
        ' accumulated.
        Me.NtbTiempoOperario.Value = dblTotalOperario
        Me.NtbTiempoParada.Value = dblTotalParada

    End Sub

#End Region

#Region "Eventos"
    Private Sub MntoPreventivo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The DesignMode guard keeps the designer from reading parameters or touching business
        ' data. LoadERPData runs first so the field is set before any business call or search uses
        ' it.
        If Not Me.DesignMode Then
            LoadERPData()
            LoadEnums()
            LoadToolbarActions()
        End If
    End Sub

    ''' <summary>
    ''' The grid handlers only fire on edits, so moving to another record must rebuild the time
    ''' totals and the coefficient default from the newly loaded grids.
    ''' </summary>
    Private Sub MntoPreventivo_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        TotalesManoObra(Me.GridOperaciones, New System.EventArgs)
        SumaCoeficiente()
    End Sub

    Private Sub MntoPreventivo_RecordAdding(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordAdding
        ' Puts the cursor on the description field as soon as a new header record starts.
        Me.TxtDescPreventivo.Focus()
    End Sub

    Private Sub MntoPreventivo_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating
        ' The coefficient check only runs when a route is set, and an empty asset grid passes. The
        ' sum is compared as a Decimal, so three rows of 33.33 (99.99) block the save while
        ' 33.33, 33.33 and 33.34 pass.
        If Length(Me.AdvRutaOT.Value) > 0 Then
            ' Comprobar que la suma de todos los coeficientes de los activos sea 100
            If Me.GridActivos.RowCount > 0 AndAlso Not (CDec(Me.GridActivos.GetTotal(Me.GridActivos.Columns("Coeficiente"), _
               Janus.Windows.GridEX.AggregateFunction.Sum)) = 100) Then
                ' el listado de activos tiene que estar completo, a menos que no hayan activos
                ExpertisApp.GenerateMessage("La suma de todos los valores del coeficiente de Activos afectados debe ser 100.", _
                 MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Cancelling here stops this update, so the user must fix the coefficients before
                ' the record can be saved.
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub MntoPreventivo_BusinessCalling(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCallingEventArgs) Handles Me.BusinessCalling
        ' The context is emptied on every business call, so only the assets grid's entity ever
        ' receives TipoProvContrata. Every other entity gets an empty context.
        e.Data.Context.Clear()
        Dim strEntityName As String = e.EntityName
        Select Case strEntityName
            Case Me.GridActivos.EntityName
                e.Data.Context("TipoProvContrata") = Me.mStrTipoProvContrata
        End Select
    End Sub

    Private Sub GridOperaciones_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridOperaciones.Click
        With Me.GridOperaciones
            Dim info As Janus.Windows.GridEX.GridArea = .HitTest
            ' Clicks on headers or other grid areas are ignored. Only a click inside a cell or row
            ' can open the text editor.
            If info = Janus.Windows.GridEX.GridArea.Cell Or info = Janus.Windows.GridEX.GridArea.Row Then
                Dim col As Janus.Windows.GridEX.GridEXColumn
                col = .ColumnFromPoint()
                If Not col Is Nothing Then
                    Select Case col.Key
                        ' Option Compare Text makes this key match case-insensitively.
                        Case "btnTexto"
                            Dim frm As Cyrinex.Expertis.Application.ERP.CommonClasses.FormularioTexto
                            ' Abre el formulario de texto
                            frm = New Cyrinex.Expertis.Application.ERP.CommonClasses.FormularioTexto
                            ' Concatenating with String.Empty turns a null cell into an empty
                            ' string before it reaches the dialog.
                            frm.Texto = .Value("Texto") & String.Empty
                            ' Pasarle el Texto Actual
                            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                                ' The ordinal comparison is case-sensitive, unlike = under Option
                                ' Compare Text. A change in case only still counts as an edit, and
                                ' an unchanged text is not written back, so the row is not marked
                                ' dirty.
                                If Not String.Equals(.Value("Texto") & String.Empty, frm.Texto, System.StringComparison.Ordinal) Then
                                    .SetValue("Texto", frm.Texto)
                                End If
                            End If
                            ' A form shown with ShowDialog is not disposed when it closes, so it
                            ' is released here explicitly.
                            frm.Dispose()
                    End Select
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same edit-in-dialog pattern as the Texto button, triggered by the button on the DescTrabajo
    ''' column.
    ''' </summary>
    Private Sub GridOperaciones_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridOperaciones.ColumnButtonClick
        With Me.GridOperaciones
            Select Case e.Column.Key
                Case "DescTrabajo"
                    Dim frm As Cyrinex.Expertis.Application.ERP.CommonClasses.FormularioTexto
                    ' Abre el formulario de texto
                    frm = New Cyrinex.Expertis.Application.ERP.CommonClasses.FormularioTexto
                    frm.Texto = .Value("DescTrabajo") & String.Empty
                    ' Pasarle el Texto Actual
                    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                        ' Writes back only a real, case-sensitive change, so closing with OK on
                        ' unchanged text leaves the row untouched.
                        If Not String.Equals(.Value("DescTrabajo") & String.Empty, frm.Texto, System.StringComparison.Ordinal) Then
                            .SetValue("DescTrabajo", frm.Texto)
                        End If
                    End If
                    frm.Dispose()
            End Select
        End With
    End Sub

    Private Sub GridOperaciones_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridOperaciones.EditingCell
        Select Case e.Column.Key
            Case "IDOficio" ' Para evitar se marque el registro al entrar en la columna. Linea y Subtrabajo
                ' Locks IDOficio on an existing row that already has a value. It stays editable
                ' when empty or when Row is -1. For example, an existing row holding an oficio
                ' cannot be edited, while a row with no oficio yet can be filled in.
                e.Cancel = (Length(e.Value) > 0 AndAlso Me.GridOperaciones.Row <> -1)
        End Select
    End Sub

    Private Sub GridOperaciones_RecordAddedUpdatedDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridOperaciones.RecordAdded, GridOperaciones.RecordsDeleted, GridOperaciones.RecordUpdated
        ' The table is passed through TratarSecuencias and the returned table is rebound, so the
        ' grid always shows the table that function hands back.
        Me.GridOperaciones.DataSource = TratarSecuencias(CType(Me.GridOperaciones.DataSource, DataTable), "Secuencia", True)
        TotalesManoObra(Me.GridOperaciones, New System.EventArgs)
    End Sub

    Private Sub GridOperaciones_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridOperaciones.AddingRecord
        With Me.GridOperaciones
            ' IDOficio is checked before DescTrabajo, so at most one message appears per attempt,
            ' even when both are empty.
            If Length(.Value("IDOficio")) = 0 Then
                ExpertisApp.GenerateMessage("El Oficio es un dato obligatorio.")
                e.Cancel = True
            ElseIf Length(.Value("DescTrabajo")) = 0 Then
                ExpertisApp.GenerateMessage("La Descripción del Trabajo es un dato obligatorio.")
                e.Cancel = True
            End If
            ' The defaults below are applied even when the add was just cancelled, so they are
            ' already present when the user retries.
            If Length(.Value("QOperario")) = 0 Then .SetValue("QOperario", 1)
            If Length(.Value("UdTiempo")) = 0 Then .SetValue("UdTiempo", 1)
            If Length(.Value("TiempoOperario")) = 0 Then .SetValue("TiempoOperario", 1)
            If Length(.Value("TiempoParada")) = 0 Then .SetValue("TiempoParada", 0)
            ' Renumbers only when no Secuencia was typed, so a sequence entered by hand is left as
            ' the user wrote it.
            If Length(.Value("Secuencia")) = 0 Then
                .DataSource = TratarSecuencias(CType(.DataSource, DataTable), "Secuencia", True)
            End If
        End With
    End Sub

    Private Sub GridActivos_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridActivos.AdvSearchSetPredefinedFilter
        With Me.GridActivos
            Select Case e.Key
                Case "IDProveedor"
                    ' Only a row with ConContrata checked limits the supplier search to the
                    ' contract-provider type. Otherwise the search is unfiltered.
                    If CBool(Nz(.Value("ConContrata"), False)) Then
                        e.Filter.Add(New StringFilterItem("IDTipoProveedor", Me.mStrTipoProvContrata))
                    End If
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Reapplied on every focus, so the Date.Today defaults follow the current day even if the form
    ''' stays open past midnight. By default Saturday and Sunday are excluded and weekdays are not.
    ''' </summary>
    Private Sub GridActivos_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridActivos.GotFocus
        With Me.GridActivos
            .Columns("TipoPeriodo").DefaultValue = enumcpPeriodo.ComponenteDurabilidad
            .Columns("Criterio").DefaultValue = BusinessEnum.emumpaCriterioPlanificaion.Frecuencia
            .Columns("Obligatorio").DefaultValue = False
            .Columns("Planificar").DefaultValue = False
            .Columns("ConContrata").DefaultValue = False
            .Columns("FechaInicio").DefaultValue = Date.Today
            .Columns("FechaUltima").DefaultValue = Date.Today

            .Columns("LunesExcluido").DefaultValue = False
            .Columns("MartesExcluido").DefaultValue = False
            .Columns("MiercolesExcluido").DefaultValue = False
            .Columns("JuevesExcluido").DefaultValue = False
            .Columns("ViernesExcluido").DefaultValue = False
            .Columns("SabadoExcluido").DefaultValue = True
            .Columns("DomingoExcluido").DefaultValue = True
        End With
    End Sub

    Private Sub GridActivos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridActivos.Click
        With Me.GridActivos
            ' The buttons respond only when Row is not -1, so they do nothing on a row with that
            ' index.
            If .Row <> -1 Then
                Dim info As Janus.Windows.GridEX.GridArea = .HitTest
                If info = Janus.Windows.GridEX.GridArea.Cell Or info = Janus.Windows.GridEX.GridArea.Row Then
                    Dim col As Janus.Windows.GridEX.GridEXColumn
                    col = .ColumnFromPoint()
                    If Not col Is Nothing Then
                        Select Case col.Key
                            Case "Materiales"
                                ' Usar el Form de Materiales
                                If Length(.Value("IDLineaActivo")) > 0 Then
                                    Dim frm As New Cyrinex.Expertis.Application.ERP.CommonClasses.FrmMateriales
                                    frm.IDActivo = .Value("IDActivo") & String.Empty
                                    frm.DescActivo = .Value("DescActivo") & String.Empty
                                    frm.IDPreventivo = Me.CntPreventivo.Text
                                    frm.DescPreventivo = Me.TxtDescPreventivo.Text

                                    ' CInt assumes IDLineaActivo is numeric once the Length check
                                    ' has passed.
                                    frm.IDLineaActivo = CInt(.Value("IDLineaActivo"))
                                    frm.AbrirMateriales()
                                End If
                            Case "Periodos"
                                Dim dlgfrm As New Cyrinex.Expertis.Application.ERP.CommonClasses.FrmPeriodos
                                ' Pasar los datos Maestros
                                dlgfrm.IDPreventivo = Me.CntPreventivo.Text
                                dlgfrm.DescPreventivo = Me.TxtDescPreventivo.Text
                                dlgfrm.IDActivo = .Value("IDActivo") & String.Empty
                                dlgfrm.DescActivo = .Value("DescActivo") & String.Empty
                                ' contran si hay fecha de inicio y fin de Rango
                                If Length(.Value("FechaInicio")) > 0 AndAlso IsDate(.Value("FechaInicio")) Then dlgfrm.FechaIni = .Value("FechaInicio")
                                If Length(.Value("FechaUltima")) > 0 AndAlso IsDate(.Value("FechaUltima")) Then dlgfrm.FechaFin = .Value("FechaUltima")
                                dlgfrm.NROTUltimaIntervencion = .Value("NROT") & String.Empty
                                If Length(.Value("Periodo")) > 0 Then dlgfrm.Periodo = .Value("Periodo")
                                dlgfrm.TipoPeriodo = Nz(.Value("TipoPeriodo"), 0)
                                ' Index 0 is Monday and index 6 is Sunday. The null fallbacks
                                ' match the GotFocus defaults, with only the weekend excluded.
                                Dim Dias(6) As Boolean
                                Dias(0) = Nz(.Value("LunesExcluido"), False)
                                Dias(1) = Nz(.Value("MartesExcluido"), False)
                                Dias(2) = Nz(.Value("MiercolesExcluido"), False)
                                Dias(3) = Nz(.Value("JuevesExcluido"), False)
                                Dias(4) = Nz(.Value("ViernesExcluido"), False)
                                Dias(5) = Nz(.Value("SabadoExcluido"), True)
                                Dias(6) = Nz(.Value("DomingoExcluido"), True)
                                dlgfrm.DiasSemana = Dias
                                ' These values are passed as they are, without Nz, unlike the
                                ' surrounding fields.
                                dlgfrm.Obligatorio = .Value("Obligatorio")
                                dlgfrm.Planificar = .Value("Planificar")
                                dlgfrm.Criterio = Nz(.Value("Criterio"), emumpaCriterioPlanificaion.Frecuencia)
                                dlgfrm.ContadorPrev = .Value("IDContadorPrev") & String.Empty
                                dlgfrm.Intervalo = .Value("IntervaloContador")
                                dlgfrm.PeriodoMax = .Value("PeriodoMaximo")
                                dlgfrm.PeriodoMin = .Value("PeriodoMinimo")

                                dlgfrm.Contador = CType(.Value("ContadorFecha"), BusinessEnum.enumpaContadorFecha)
                                ' On OK, each field is written back only when it differs, so
                                ' unchanged fields are not rewritten.
                                If dlgfrm.ShowDialog() = DialogResult.OK Then
                                    ' Poner el Resultado en el Grid
                                    If Length(.Value("FechaInicio")) = 0 OrElse .Value("FechaInicio") <> dlgfrm.FechaIni Then .SetValue("FechaInicio", _
                                                                                dlgfrm.FechaIni)
                                    ' The Length test comes first with OrElse, so an empty cell is
                                    ' set directly and never compared with the dialog value.
                                    If Length(.Value("FechaUltima")) = 0 OrElse .Value("FechaUltima") <> dlgfrm.FechaFin Then .SetValue("FechaUltima", dlgfrm.FechaFin)
                                    If Length(.Value("Periodo")) = 0 OrElse .Value("Periodo") <> dlgfrm.Periodo Then .SetValue("Periodo", dlgfrm.Periodo)
                                    ' A TipoPeriodo of -1 from the dialog means none. An empty
                                    ' cell stays empty, and a filled cell is cleared to DBNull.
                                    ' For example, a cell holding 2 with -1 returned becomes null,
                                    ' while a cell holding 2 with 3 returned becomes 3.
                                    If Length(.Value("TipoPeriodo")) = 0 And dlgfrm.TipoPeriodo <> -1 Then
                                        .SetValue("TipoPeriodo", dlgfrm.TipoPeriodo)
                                    ElseIf Length(.Value("TipoPeriodo")) > 0 AndAlso .Value("TipoPeriodo") <> dlgfrm.TipoPeriodo Then
                                        If dlgfrm.TipoPeriodo <> -1 Then
                                            .SetValue("TipoPeriodo", dlgfrm.TipoPeriodo)
                                        Else
                                            .SetValue("TipoPeriodo", DBNull.Value)
                                        End If
                                    End If
                                    If .Value("LunesExcluido") <> dlgfrm.DiasSemana(0) Then .SetValue("LunesExcluido", dlgfrm. _
                                                                                            DiasSemana(0))
                                    If .Value("MartesExcluido") <> dlgfrm.DiasSemana(1) Then .SetValue("MartesExcluido", dlgfrm. _
                                                                                            DiasSemana(1))
                                    If .Value("MiercolesExcluido") <> dlgfrm.DiasSemana(2) Then .SetValue("MiercolesExcluido", dlgfrm. _
                                                                                            DiasSemana(2))
                                    If .Value("JuevesExcluido") <> dlgfrm.DiasSemana(3) Then .SetValue("JuevesExcluido", dlgfrm. _
                                                                                            DiasSemana(3))
                                    If .Value("ViernesExcluido") <> dlgfrm.DiasSemana(4) Then .SetValue("ViernesExcluido", dlgfrm. _
                                                                                            DiasSemana(4))
                                    If .Value("SabadoExcluido") <> dlgfrm.DiasSemana(5) Then .SetValue("SabadoExcluido", dlgfrm. _
                                                                                            DiasSemana(5))
                                    If .Value("DomingoExcluido") <> dlgfrm.DiasSemana(6) Then .SetValue("DomingoExcluido", dlgfrm. _
                                                                                            DiasSemana(6))
                                    If .Value("Obligatorio") <> dlgfrm.Obligatorio Then .SetValue("Obligatorio", dlgfrm.Obligatorio)
                                    If .Value("Planificar") <> dlgfrm.Planificar Then .SetValue("Planificar", dlgfrm.Planificar)
                                    If .Value("Criterio") <> dlgfrm.Criterio Then .SetValue("Criterio", dlgfrm.Criterio)
                                    If Length(.Value("IDContadorPrev")) = 0 OrElse .Value("IDContadorPrev") <> dlgfrm.ContadorPrev Then _
                                        .SetValue("IDContadorPrev", dlgfrm.ContadorPrev)
                                    If Length(.Value("IntervaloContador")) = 0 OrElse .Value("IntervaloContador") <> dlgfrm.Intervalo Then _
                                         .SetValue("IntervaloContador", dlgfrm.Intervalo)
                                    If Length(.Value("PeriodoMaximo")) = 0 OrElse .Value("PeriodoMaximo") <> dlgfrm.PeriodoMax Then _
                                         .SetValue("PeriodoMaximo", dlgfrm.PeriodoMax)
                                    If Length(.Value("PeriodoMinimo")) = 0 OrElse .Value("PeriodoMinimo") <> dlgfrm.PeriodoMin Then _
                                     .SetValue("PeriodoMinimo", dlgfrm.PeriodoMin)

                                    If .Value("IntervaloContador") <> dlgfrm.Intervalo Then .SetValue("IntervaloContador", dlgfrm. _
                                                                                            Intervalo)
                                    If .Value("PeriodoMaximo") <> dlgfrm.PeriodoMax Then .SetValue("PeriodoMaximo", dlgfrm. _
                                                                                            PeriodoMax)
                                    If .Value("PeriodoMinimo") <> dlgfrm.PeriodoMin Then .SetValue("PeriodoMinimo", dlgfrm. _
                                                                                            PeriodoMin)
                                    'Si el NROT es Nothing llamar la farula de actualizar Información
                                    If (Length(dlgfrm.NROTUltimaIntervencion) = 0) Then
                                        ' When the dialog comes back without an NROT, the link to
                                        ' the last intervention is removed from the row: NROT is
                                        ' blanked and IDOT is set to null.
                                        .SetValue("NROT", "")
                                        .SetValue("IDOT", DBNull.Value)
                                    End If
                                End If
                                ' Released explicitly because ShowDialog does not dispose the
                                ' form.
                                dlgfrm.Dispose()
                        End Select
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Add is not handled here. GridActivos_AddingRecord renumbers and recomputes for new rows, so
    ''' this handler covers only updates and deletions.
    ''' </summary>
    Private Sub GridActivos_Record_UpdatedDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridActivos.RecordsDeleted, GridActivos.RecordUpdated
        ' OrdenRuta is renumbered with False here and with True in GridActivos_AddingRecord. The
        ' returned table is rebound to the grid.
        GridActivos.DataSource = TratarSecuencias(CType(GridActivos.DataSource, DataTable), "OrdenRuta", False)
        SumaCoeficiente()
    End Sub

    Private Sub GridActivos_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridActivos.AddingRecord
        ' Checks both required fields and shows one message naming everything missing. When both
        ' are empty, a single combined warning appears instead of two.
        If Length(GridActivos.Value("ContadorFecha")) = 0 Then
            If Length(GridActivos.Value("IDActivo")) = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("Activo y Contador/Fecha son datos obligatorios.", _
                                 MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                e.Cancel = True
                ExpertisApp.GenerateMessage("Contador/Fecha es un dato obligatorio.", _
                                 MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            If Length(GridActivos.Value("IDActivo")) = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("Activo es un dato obligatorio.", _
                                 MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ElseIf CBool(GridActivos.Value("ConContrata")) = True Then
                ' With ConContrata checked, a supplier is also required. The contract-provider
                ' filter set in GridActivos_AdvSearchSetPredefinedFilter limits which suppliers
                ' can be picked.
                If Length(GridActivos.Value("IDProveedor")) = 0 Then
                    e.Cancel = True
                    ExpertisApp.GenerateMessage("Si tiene Contrata el Proveedor es obligatorio.", _
                                     MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End If
        ' An empty coefficient is stored as 0, so the grid Sum used by SumaCoeficiente and
        ' RecordUpdating sees a number in every row.
        If Length(GridActivos.Value("Coeficiente")) = 0 Then
            GridActivos.SetValue("Coeficiente", 0)
        End If
        ' Renumbers only when the route order is empty, so an order typed by hand is kept.
        If Length(GridActivos.Value("OrdenRuta")) = 0 Then
            GridActivos.DataSource = TratarSecuencias(CType(GridActivos.DataSource, DataTable), "OrdenRuta", True)
        End If

        ' Recomputed after the coefficient is set, so the next row's default already accounts for
        ' this one.
        SumaCoeficiente()
    End Sub

    Private Sub GridActivos_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridActivos.CellUpdated
        If e.Column.Key = "Coeficiente" Then
            ' Only Coeficiente edits change the remaining share. Other cell edits leave the
            ' default as it is.
            SumaCoeficiente()
        End If
    End Sub

    Private Sub GridActivos_RowEditCanceled(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles GridActivos.RowEditCanceled
        ' After a cancelled edit the default is recomputed, so it no longer reflects the value
        ' that was discarded.
        SumaCoeficiente()
    End Sub

#End Region

End Class
