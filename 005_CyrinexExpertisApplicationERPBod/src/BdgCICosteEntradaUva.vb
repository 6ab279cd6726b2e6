' Lists grape intake entries matching the criteria controls and lets the user set or undo the cost
' per kg on the rows checked in the grid. Load prepares the grid, the action lists and the enum
' combos, stores the market parameter and defaults the vintage. QueryExecuting then turns the
' controls into the query filter. Each toolbar action sends the checked rows to a BdgEntrada task
' through ExpertisApp.ExecuteTask, picks a message from the CosteKgUvaCalculada flag of those
' rows, and reruns the query.
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI

Public Class BdgCICosteEntradaUva


#Region " Métodos Generador "

    ''' <summary>
    ''' Market code read once at load; when it is not empty, it limits both supplier search lookups
    ''' to that market.
    ''' </summary>
    Private mstrIDMercado As String

    ''' <summary>
    ''' The helpers run before the market parameter is read. OK and Cancel are hidden, so the form
    ''' is left only through its own actions and queries.
    ''' </summary>
    Private Sub BdgCICosteVino_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadGrid()
        LoadToolBarActions()
        LoadEnums()
        LoadGridActions()
        mstrIDMercado = New BdgParametro().Mercado()
        ' UltimaVendimia receives a throwaway object argument, and its integer result becomes the
        ' default vintage criterion.
        Me.fwiVendimia.Value = ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf Business.Bodega.BdgVendimia.UltimaVendimia, New Object)
        Me.UiCommandManager1.Commands("OK").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.Commands("Cancel").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' Clearing the checks first means no selection from the previous result survives into the new
    ''' one. Every action's final Execute call passes through here, so checks are cleared after each
    ''' action too.
    ''' </summary>
    Private Sub BdgCICosteVino_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        Grid.UnCheckAllRecords()

        e.Filter.Add("IDProveedor", FilterOperator.GreaterThanOrEqual, Me.FwiIDProveedorD.Text, FilterType.String)
        e.Filter.Add("IDProveedor", FilterOperator.LessThanOrEqual, Me.FwiIDProveedorH.Text, FilterType.String)
        e.Filter.Add("IDCartillista", FilterOperator.Equal, Me.FwiIDCartillista.Text, FilterType.String)
        e.Filter.Add("NEntrada", FilterOperator.GreaterThanOrEqual, Me.FwiNEntradaD.Text, FilterType.String)
        e.Filter.Add("NEntrada", FilterOperator.LessThanOrEqual, Me.FwiNEntradaH.Text, FilterType.String)
        e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, Me.FwiFechaD.Text, FilterType.Date)
        e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, Me.FwiFechaH.Text, FilterType.Date)
        e.Filter.Add("IDVariedad", FilterOperator.Equal, Me.FwiIDVariedad.Text, FilterType.String)
        e.Filter.Add("IDMunicipio", FilterOperator.Equal, Me.FwiIDMunicipio.Text, FilterType.String)
        ' Only the estate criterion is guarded by length, and it is the only one added without an
        ' explicit FilterType.
        If (Length(Me.FwiIDFinca.Value) > 0) Then
            e.Filter.Add("CFinca", FilterOperator.Equal, Me.FwiIDFinca.Value)
        End If
        e.Filter.Add("TipoVariedad", FilterOperator.Equal, Me.fwiTipoVariedad.Value, FilterType.Boolean)
        e.Filter.Add("Vendimia", FilterOperator.Equal, Me.fwiVendimia.Value, FilterType.Numeric)
        e.Filter.Add("IdBodega", FilterOperator.Equal, Me.FwiIdBodega.Value, FilterType.Number)
        e.Filter.Add("TipoCartillista", FilterOperator.Equal, Me.CmbTipoCartillista.Value, FilterType.Boolean)

    End Sub


#End Region


#Region " Métodos del Sistema "
    Private Sub FwiIDProveedorD_SetPredefinedFilter1(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwiIDProveedorD.SetPredefinedFilter
        ' Len returns 0 for an empty or Nothing string, which VB reads as False, so an unset
        ' market adds no filter. Any other length adds an IdMercado equality filter to the
        ' supplier lookup.
        If Len(mstrIDMercado) Then
            e.Filter.Add("IdMercado", FilterOperator.Equal, mstrIDMercado, FilterType.String)
        End If
    End Sub
    Private Sub FwiIDProveedorH_SetPredefinedFilter1(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwiIDProveedorH.SetPredefinedFilter
        If Len(mstrIDMercado) Then
            e.Filter.Add("IdMercado", FilterOperator.Equal, mstrIDMercado, FilterType.String)
        End If
    End Sub
    ''' <summary>
    ''' Clearing the filter also blanks both date bounds to DBNull through Limpiar.
    ''' </summary>
    Private Sub BdgCIObraFinca_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        Me.Limpiar()
    End Sub


    ''' <summary>
    ''' Every business call raised by the form is cancelled, so saving goes only through the
    ''' explicit task calls in the actions below.
    ''' </summary>
    Private Sub BdgCICosteEntradaUva_BusinessCalling(ByVal sender As Object, ByVal e As BusinessCallingEventArgs) Handles Me.BusinessCalling
        e.Cancel = True
    End Sub

#End Region


#Region " Métodos de la Clase "

#Region " Inicialización "

    Private Sub LoadGrid()

        ' CantidadMarca1 shows six decimals in both cells and group rows, so 12.5 displays as
        ' 12.500000.
        Me.Grid.Columns("CantidadMarca1").DefaultGroupFormatMode = Janus.Windows.GridEX.FormatMode.UseIFormattable
        Me.Grid.Columns("CantidadMarca1").DefaultGroupFormatString = "0.000000"
        Me.Grid.Columns("CantidadMarca1").FormatString = "#0.000000"

    End Sub

    Private Sub LoadToolBarActions()

        With Me.FormActions

            ' All four actions read Grid.CheckedRecords, not the current row.
            .Add("Modificación Automática", New Engine.UI.ActionProcedure(AddressOf Me.AccionAutomatica), ExpertisApp.GetIcon("xMovimStock.ico", Nothing))
            .Add("Modificación Manual", New Engine.UI.ActionProcedure(AddressOf Me.AccionManual), ExpertisApp.GetIcon("xMovimStock.ico", Nothing))
            .Add("Modificación Manual de Entradas Calculadas", New Engine.UI.ActionProcedure(AddressOf Me.AccionManualEntradasCalculadas), ExpertisApp.GetIcon("xMovimStock.ico", Nothing))
            .Add("Deshacer Modicación Manual de Entradas Calculadas", New Engine.UI.ActionProcedure(AddressOf Me.AccionDeshacerManualEntradasCalculadas), ExpertisApp.GetIcon("xMovimStock.ico", Nothing))

        End With

    End Sub

    Private Sub LoadEnums()
        ' The variety type and the cartillista type combos are filled from enums, and their
        ' selected values feed the Boolean filters in QueryExecuting.
        Me.fwiTipoVariedad.DataSource = New EnumData("BdgTipoVariedad")
        Me.CmbTipoCartillista.DataSource = New EnumData("bdgTipoCartillista")
    End Sub

    Private Sub LoadGridActions()

        ' This action works on the current grid row rather than on the checked set.
        Me.Grid.Actions.Add("Abrir Entrada", New ActionProcedure(AddressOf AccionAbrirEntrada), ExpertisApp.GetIcon("xConfigFormula.ico", Nothing))
    End Sub

#End Region

    ''' <summary>
    ''' Does nothing when no rows are checked. Otherwise frmCosteKg is told how many entries are
    ''' checked, and only an OK result runs the task. A cancelled dialog just restores the cursor.
    ''' </summary>
    Private Sub AccionAutomatica()

        Dim dt As DataTable = Me.Grid.CheckedRecords
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            Dim frm As New frmCosteKg
            frm.Entradas = dt.Rows.Count
            If frm.ShowDialog = DialogResult.OK Then

                Dim dbCoste As Double
                dbCoste = frm.Coste

                Me.Cursor = Cursors.WaitCursor
                Dim clsEntrada As New Business.Bodega.BdgEntrada

                ' The checked table and the entered cost travel together in one
                ' StTratarEntradaUvaAuto structure, the single argument the task accepts.
                Dim pst As New Business.Bodega.BdgEntrada.StTratarEntradaUvaAuto(dt, dbCoste)
                ExpertisApp.ExecuteTask(Of Business.Bodega.BdgEntrada.StTratarEntradaUvaAuto)(AddressOf Business.Bodega.BdgEntrada.TratarEntradaUvaAutomatica, pst)

                ' The flag is read from the local table after the task has run. For example, with
                ' 5 checked rows of which 2 have CosteKgUvaCalculada True, the longer message
                ' reports some records as not updated.
                Dim drCalculada() As DataRow = dt.Select("CosteKgUvaCalculada = 'True'")
                Me.Cursor = Cursors.Default
                If drCalculada.Length > 0 Then
                    ExpertisApp.GenerateMessage("Proceso finalizado correctamente. Algunos registros no se han actualizado porque son datos calculados de los costes de obras-fincas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                ' Re-running the query reloads the grid and, through QueryExecuting, clears all
                ' checks.
                Me.Execute()

            Else
                Me.Cursor = Cursors.Default
            End If
        End If

    End Sub

    ''' <summary>
    ''' Unlike the other actions, this one checks CheckedRecordsCount before building the table. The
    ''' table goes to TratarEntradaUvaManual without any cost dialog.
    ''' </summary>
    Private Sub AccionManual()
        If Me.Grid.CheckedRecordsCount > 0 Then
            Dim dt As DataTable = Me.Grid.CheckedRecords
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                Me.Cursor = Cursors.WaitCursor
                Dim clsEntrada As New Business.Bodega.BdgEntrada
                ExpertisApp.ExecuteTask(Of DataTable)(AddressOf Business.Bodega.BdgEntrada.TratarEntradaUvaManual, dt)
                Dim drCalculada() As DataRow = dt.Select("CosteKgUvaCalculada = 'True'")
                Me.Cursor = Cursors.Default
                If drCalculada.Length > 0 Then
                    ExpertisApp.GenerateMessage("Proceso finalizado correctamente. Algunos registros no se han actualizado porque son datos calculados de los costes de obras-fincas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                Me.Execute()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Here the message logic is inverted: rows whose CosteKgUvaCalculada is False are the ones
    ''' reported as not updated, since this action addresses calculated entries.
    ''' </summary>
    Private Sub AccionManualEntradasCalculadas()
        Dim dt As DataTable = Me.Grid.CheckedRecords
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            Me.Cursor = Cursors.WaitCursor
            Dim clsEntrada As New Business.Bodega.BdgEntrada
            ExpertisApp.ExecuteTask(Of DataTable)(AddressOf Business.Bodega.BdgEntrada.TratarEntradaUvaManualEntradasCalculadas, dt)
            Dim drCalculada() As DataRow = dt.Select("CosteKgUvaCalculada = 'False'")
            Me.Cursor = Cursors.Default
            If drCalculada.Length > 0 Then
                ExpertisApp.GenerateMessage("Proceso finalizado correctamente. Algunos registros no se han actualizado porque son datos no calculados.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Me.Execute()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the manual calculated-entries action, calling the undo task. Rows flagged False
    ''' again trigger the "not calculated" message.
    ''' </summary>
    Private Sub AccionDeshacerManualEntradasCalculadas()
        Dim dt As DataTable = Me.Grid.CheckedRecords
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            Me.Cursor = Cursors.WaitCursor
            Dim clsEntrada As New Business.Bodega.BdgEntrada
            ExpertisApp.ExecuteTask(Of DataTable)(AddressOf Business.Bodega.BdgEntrada.TratarEntradaUvaDeshacerManualEntradasCalculadas, dt)
            Dim drCalculada() As DataRow = dt.Select("CosteKgUvaCalculada = 'False'")
            Me.Cursor = Cursors.Default
            If drCalculada.Length > 0 Then
                ExpertisApp.GenerateMessage("Proceso finalizado correctamente. Algunos registros no se han actualizado porque son datos no calculados.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Me.Execute()
        End If
    End Sub

    ''' <summary>
    ''' Only the two date bounds are reset. All other criteria keep their values when the filter is
    ''' cleared.
    ''' </summary>
    Private Sub Limpiar()
        Me.FwiFechaD.Value = DBNull.Value
        Me.FwiFechaH.Value = DBNull.Value
    End Sub

    Private Sub AccionAbrirEntrada()

        ' When the current row has no IDEntrada, nothing opens. Otherwise the BDGENTR form opens,
        ' filtered to that single entry.
        If Not IsDBNull(Me.Grid.GetValue("IDEntrada")) Then
            ExpertisApp.OpenForm("BDGENTR", New StringFilterItem("IDEntrada", FilterOperator.Equal, Me.Grid.GetValue("IDEntrada")), Nothing, Nothing)
        End If
    End Sub

#End Region

End Class
