' A maintenance form for ConsolidaDCManiobra rows. It fills them from an Excel sheet or from an
' existing journal, lists them by source fiscal year and transfers them to the accounting journal.
' On Load, LoadERPSettings reads three flags from business tasks and builds the toolbar from them;
' the same flags later steer each action. Each action checks the year combo boxes, builds a
' DatosEjercicio with destination and source year IDs, and runs ConsolidaDCManiobra tasks through
' ExecuteTask. Most actions then call Execute to reload the grid, whose filter is built in
' QueryExecuting.
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.UI.ExpertisApp
Imports Cyrinex.Expertis.Engine.UI
Imports System.Data.OleDb
Imports System.IO

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Consolidacion
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class CIDCManiobra
    Inherits CIMnto

#Region "WinForms Generados"

    ''' <summary>
    ''' Used only by GetFicheroExcel to pick the workbook to import.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As New System.Windows.Forms.OpenFileDialog
#End Region

    ''' <summary>
    ''' Set once in LoadERPSettings from ConsolidaPGCPais.CambioPais. When True, the toolbar gains
    ''' the account-update action, and GenerarDiario requires a source year, rejects unassigned
    ''' accounts and may build the source plan and journal.
    ''' </summary>
    Dim mPaisDiferente As Boolean
    ''' <summary>
    ''' Set from ConsolidaDCManiobra.AddDiario with the key "CONS_ADD". When True, both imports ask
    ''' for the last closed period and store it in Datos.Mes, and GenerarDiario skips the
    ''' BorrarDiarios call.
    ''' </summary>
    Dim mADDDiario As Boolean
    ''' <summary>
    ''' Set in LoadToolBarActions. It picks which of the two import actions is offered, and in
    ''' EliminarPeriodo whether the source year's period is also deleted.
    ''' </summary>
    Dim mExpertis As Boolean

    ''' <summary>
    ''' Reads mPaisDiferente, so it must run after that flag is assigned; LoadERPSettings calls it
    ''' last for this reason. Exactly one import action is added, chosen by the result of
    ''' ConsolidaDCManiobra.Expertis.
    ''' </summary>
    Private Sub LoadToolBarActions()
        mExpertis = ExpertisApp.ExecuteTask(Of Object, Boolean)(AddressOf ConsolidaDCManiobra.Expertis, New Object)
        If Not mExpertis Then
            FormActions.Add("Importar datos de Excel/Generar diario origen", New ActionProcedure(AddressOf ImportarDatosExcel), ExpertisApp.GetIcon("data_into.ico"))
        Else
            FormActions.Add("Importar datos de Diario para transformar", New ActionProcedure(AddressOf ImportarDatosDiario), ExpertisApp.GetIcon("data_into.ico"))
        End If
        AddSeparator()
        FormActions.Add("Traspasar a diario contable", New ActionProcedure(AddressOf GenerarDiario), ExpertisApp.GetIcon("data_disk.ico"))
        AddSeparator()
        If mPaisDiferente Then
            FormActions.Add("Actualizar cuentas destino", New ActionProcedure(AddressOf ActualizarCuentas), ExpertisApp.GetIcon("data_ok.ico"))
        End If
        AddSeparator()
        FormActions.Add("Actualizar importes a moneda destino", New ActionProcedure(AddressOf ActualizarImportes), ExpertisApp.GetIcon("data_disk.ico"))
        AddSeparator()
        FormActions.Add("Eliminar último periodo cerrado", New ActionProcedure(AddressOf EliminarPeriodo), ExpertisApp.GetIcon("data_disk.ico"))

    End Sub

    ''' <summary>
    ''' Runs from the Load handler before the first Execute, so the pending filter default and all
    ''' three flags exist before the grid first queries.
    ''' </summary>
    Private Sub LoadERPSettings()
        cbxPendientes.DataSource = New EnumData("enumBoolean")
        cbxPendientes.Value = enumBoolean.enumBoolean_Todos
        Dim Nulo As String
        ' Nulo is never assigned, so CambioPais receives Nothing.
        mPaisDiferente = ExecuteTask(Of String, Boolean)(AddressOf ConsolidaPGCPais.CambioPais, Nulo)
        mADDDiario = ExecuteTask(Of String, Boolean)(AddressOf ConsolidaDCManiobra.AddDiario, "CONS_ADD")
        LoadToolBarActions()
    End Sub

    ''' <summary>
    ''' Copies both year IDs from the picked row; concatenating with String.Empty turns DBNull into
    ''' an empty string. DatosCorrectos then looks the year up again, may overwrite them, and runs
    ''' even when nothing is selected.
    ''' </summary>
    Private Sub AdvAñoAnterior_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvAñoAnterior.SelectionChanged
        If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
            cbxEjercicioOrigen.Value = e.Selected.Rows(0)("IDEjercicioOrigen") & String.Empty
            cbxEjercicio.Value = e.Selected.Rows(0)("IDEjercicio") & String.Empty
        End If
        DatosCorrectos()

    End Sub

    ''' <summary>
    ''' Repeats the copy when focus leaves the control, without the lookup and messages of
    ''' DatosCorrectos.
    ''' </summary>
    Private Sub AdvAñoAnterior_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvAñoAnterior.Validated
        If Not AdvAñoAnterior.SelectedRow Is Nothing Then
            cbxEjercicioOrigen.Value = AdvAñoAnterior.SelectedRow("IDEjercicioOrigen") & String.Empty
            cbxEjercicio.Value = AdvAñoAnterior.SelectedRow("IDEjercicio") & String.Empty
        End If
    End Sub
    ''' <summary>
    ''' Needs both years. BorrarManiobra runs for the source year before anything is loaded. With
    ''' mADDDiario, a non-zero period from ValidarDatosExcelPeriodoCerradoExpertis goes into
    ''' Datos.Mes; zero leaves Mes untouched.
    ''' </summary>
    Private Sub ImportarDatosDiario()
        If Length(cbxEjercicio.Text) = 0 Or Length(cbxEjercicioOrigen.Text) = 0 Then
            ExpertisApp.GenerateMessage("Debe elegir un ejercicio origen y un ejercicio para consolidación.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim Datos As DatosEjercicio
        Datos = New DatosEjercicio
        Datos.IDEjercioDestino = cbxEjercicio.Text
        Datos.IDEjercioOrigen = cbxEjercicioOrigen.Text
        ExecuteTask(Of String)(AddressOf ConsolidaDCManiobra.BorrarManiobra, Datos.IDEjercioOrigen)
        If mADDDiario Then
            Dim Periodo As Integer
            Periodo = ExecuteTask(Of DatosEjercicio, Integer)(AddressOf ConsolidaDCManiobra.ValidarDatosExcelPeriodoCerradoExpertis, Datos)
            If Periodo <> 0 Then
                Datos.Mes = Periodo
            End If
        End If
        ExecuteTask(Of DatosEjercicio)(AddressOf ConsolidaDCManiobra.ImportarDatosDiario, Datos)
        ExpertisApp.GenerateMessage("Proceso terminado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Execute reloads the grid using the filter built in CIDCManiobra_QueryExecuting.
        Execute()
    End Sub

    ''' <summary>
    ''' Only the destination year is required; an empty source year is still passed on.
    ''' BorrarManiobra runs before the workbook is read, whether or not GetDatosExcel later returns
    ''' a table.
    ''' </summary>
    Private Sub ImportarDatosExcel()
        If Length(cbxEjercicio.Text) = 0 Then
            ExpertisApp.GenerateMessage("Debe elegir un año con un ejercicio creado para consolidación.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim Datos As DatosEjercicio
        Datos = New DatosEjercicio()
        Datos.IDEjercioDestino = cbxEjercicio.Text
        Datos.IDEjercioOrigen = cbxEjercicioOrigen.Text
        ExecuteTask(Of String)(AddressOf ConsolidaDCManiobra.BorrarManiobra, Datos.IDEjercioOrigen)

        Dim dt As DataTable = GetDatosExcel()
        If Not dt Is Nothing Then
            ' The table takes the grid's entity name before it is handed to ImportarExcel inside
            ' Datos.
            dt.TableName = Grid.EntityName
            Datos.Datos = dt
            If mADDDiario Then
                Dim Periodo As Integer
                ' A non-zero result is the last closed period; it triggers the warning below and
                ' is stored in Datos.Mes.
                Periodo = ExecuteTask(Of DatosEjercicio, Integer)(AddressOf ConsolidaDCManiobra.ValidarDatosExcelPeriodoCerrado, Datos)
                If Periodo <> 0 Then
                    ExpertisApp.GenerateMessage("El fichero a importar contiene información de periodos ya importados anteriormente. Unicamente se incluirán los apuntes posteriores a el último cierre", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Datos.Mes = Periodo
                End If
            End If
            ExecuteTask(Of DatosEjercicio)(AddressOf ConsolidaDCManiobra.ImportarExcel, Datos)
            ExpertisApp.GenerateMessage("Proceso terminado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Dim Entidad As ConsolidaDCManiobra
            Entidad = New ConsolidaDCManiobra
            Dim NoRowFilter As New NoRowsFilterItem
            Entidad.Filter(NoRowFilter, Nothing, Nothing)

            Execute()
        End If

    End Sub

    ''' <summary>
    ''' Returns Nothing in three cases: no file is chosen (the function reaches its end without a
    ''' Return), no table is read, or ValidarFichero reports a problem. Otherwise it returns the
    ''' first table filled from the sheet tbConsolidaDCManiobra. It is Protected Overridable, so a
    ''' derived form can replace the file choice or the whole read.
    ''' </summary>
    Protected Overridable Function GetDatosExcel() As DataTable
        Dim FicheroExcel As String
        FicheroExcel = Me.GetFicheroExcel
        If Length(FicheroExcel) > 0 Then
            Dim stCnn As String = String.Empty
            Dim fic As FileInfo
            fic = New FileInfo(FicheroExcel)
            ' The comparison ignores case; only these two extensions get a provider.
            If String.Equals(fic.Extension, ".xls", StringComparison.OrdinalIgnoreCase) Then
                stCnn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FicheroExcel & ";Extended Properties=Excel 8.0;"
            ElseIf String.Equals(fic.Extension, ".xlsx", StringComparison.OrdinalIgnoreCase) Then
                stCnn = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & FicheroExcel & ";Extended Properties=Excel 12.0 Xml;"
            End If

            ' For any other extension stCnn stays empty, so Open throws. The Catch shows the
            ' message, and with no table filled the function returns Nothing.
            Dim cn As OleDbConnection
            cn = New OleDbConnection(stCnn)
            Dim ds As DataSet
            ds = New DataSet()


            Try

                cn.Open()
                ' The sheet name is fixed; a workbook without that sheet fails here, and the error
                ' is reported by the Catch.
                Dim cmd As OleDbCommand = New OleDbCommand("SELECT * FROM [tbConsolidaDCManiobra$]", cn)
                Dim da As New OleDbDataAdapter
                da.SelectCommand = cmd
                ' Errors are shown but not rethrown, so execution always reaches the table-count
                ' check below.
                da.Fill(ds)

            Catch ex As Exception
                ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Close runs whether or not Open succeeded.
                cn.Close()
            End Try

            If ds.Tables.Count > 0 Then
                ' Setting DateTimeMode to Unspecified stops DataSet serialization from adjusting
                ' these values for a time-zone offset. The change from the default
                ' UnspecifiedLocal is allowed even though the table already holds rows.
                For Each dt As DataColumn In ds.Tables(0).Columns
                    If dt.DataType Is Type.GetType("System.DateTime") Then
                        dt.DateTimeMode = DataSetDateTime.Unspecified
                    End If
                Next

                Dim s As String
                ' Any non-empty message rejects the whole table; no rows are imported.
                s = ValidarFichero(ds.Tables(0))
                If Length(s) > 0 Then
                    ExpertisApp.GenerateMessage(s, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return Nothing
                Else
                    Return ds.Tables(0)
                End If

            Else
                Return Nothing
            End If
        End If

    End Function


    ''' <summary>
    ''' Collects one message per problem into the function's return variable and returns Nothing
    ''' when every check passes. The first two checks assign with = but cannot both apply, so
    ''' nothing is lost; the later checks append. For example, a sheet lacking FechaApunte and
    ''' NAsiento yields "No existe la columna FechaApunte. No existe la columna NAsiento. ". Only
    ''' FechaApunte has its type checked.
    ''' </summary>
    Private Function ValidarFichero(ByVal dt As DataTable) As String
        If Not dt.Columns.Contains("FechaApunte") Then
            ValidarFichero = "No existe la columna FechaApunte. "
        End If

        If dt.Columns.Contains("FechaApunte") AndAlso Not dt.Columns("FechaApunte").DataType Is Type.GetType("System.DateTime") Then
            ValidarFichero = "La definición de la columna FechaApunte no es correcta. "
        End If

        If Not dt.Columns.Contains("TipoAsiento") Then
            ValidarFichero &= "No existe la columna TipoAsiento. "
        End If
        If Not dt.Columns.Contains("DescApunte") Then
            ValidarFichero &= "No existe la columna DescApunte. "
        End If
        If Not dt.Columns.Contains("Documento") Then
            ValidarFichero &= "No existe la columna Documento. "
        End If
        If Not dt.Columns.Contains("IDCContable") Then
            ValidarFichero &= "No existe la columna IDCContable. "
        End If
        If Not dt.Columns.Contains("DescCContable") Then
            ValidarFichero &= "No existe la columna DescCContable. "
        End If
        If Not dt.Columns.Contains("ImpDebePais") Then
            ValidarFichero &= "No existe la columna ImpDebePais. "
        End If
        If Not dt.Columns.Contains("ImpHaberPais") Then
            ValidarFichero &= "No existe la columna ImpHaberPais. "
        End If

        If Not dt.Columns.Contains("NAsiento") Then
            ValidarFichero &= "No existe la columna NAsiento. "
        End If
    End Function

    ''' <summary>
    ''' Returns the chosen path, or String.Empty when the dialog is cancelled. RestoreDirectory
    ''' restores the process's current directory after the dialog closes.
    ''' </summary>
    Protected Overridable Function GetFicheroExcel() As String
        OpenFileDialog1.RestoreDirectory = True
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            GetFicheroExcel = OpenFileDialog1.FileName
        Else
            GetFicheroExcel = String.Empty
        End If
        OpenFileDialog1.Dispose()
    End Function

    ''' <summary>
    ''' Only offered when mPaisDiferente is True. It needs a source year and at least one grid row;
    ''' the destination year is passed even when empty.
    ''' </summary>
    Private Sub ActualizarCuentas()
        If Length(cbxEjercicioOrigen.Text) = 0 Then
            ExpertisApp.GenerateMessage("Debe elegir un ejercicio origen.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If Grid.RowCount > 0 Then
            Dim Datos As ConsolidaDCManiobra.DataActuaCuentas
            Datos = New ConsolidaDCManiobra.DataActuaCuentas(cbxEjercicioOrigen.Text, cbxEjercicio.Text)
            ExecuteTask(Of ConsolidaDCManiobra.DataActuaCuentas)(AddressOf ConsolidaDCManiobra.ActualizarCuentas, Datos)
            ExpertisApp.GenerateMessage("Proceso terminado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Execute()
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' Needs both years. Unless mExpertis is set, the source year's period is removed first, then
    ''' the destination year's. The grid is not reloaded afterwards.
    ''' </summary>
    Private Sub EliminarPeriodo()

        If Length(cbxEjercicio.Text) = 0 Or Length(cbxEjercicioOrigen.Text) = 0 Then
            ExpertisApp.GenerateMessage("Debe elegir el ejercicio origen y el ejercicio para consolidación.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim Datos As DatosEjercicio
        Datos = New DatosEjercicio
        Datos.IDEjercioDestino = cbxEjercicio.Text
        Datos.IDEjercioOrigen = cbxEjercicioOrigen.Text
        If Not mExpertis Then
            ExecuteTask(Of String)(AddressOf ConsolidaDCManiobra.EliminarPeriodo, Datos.IDEjercioOrigen)
        End If
        ExecuteTask(Of String)(AddressOf ConsolidaDCManiobra.EliminarPeriodo, Datos.IDEjercioDestino)
        ExpertisApp.GenerateMessage("Proceso terminado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Needs both years and a non-empty grid, then reloads the grid. Unlike the other actions, it
    ''' shows no completion message.
    ''' </summary>
    Private Sub ActualizarImportes()
        If Length(cbxEjercicio.Text) = 0 Or Length(cbxEjercicioOrigen.Text) = 0 Then
            ExpertisApp.GenerateMessage("Debe elegir un ejercicio origen y un ejercicio para consolidación.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If Grid.RowCount > 0 Then
            Dim Datos As DatosEjercicio
            Datos = New DatosEjercicio
            Datos.IDEjercioDestino = cbxEjercicio.Text
            Datos.IDEjercioOrigen = cbxEjercicioOrigen.Text
            ExecuteTask(Of DatosEjercicio)(AddressOf ConsolidaDCManiobra.ActualizarImportes, Datos)
            Execute()
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Not on the toolbar; GenerarDiario calls it as its last step to clear the source year's rows.
    ''' </summary>
    Private Sub EliminarInformacion()

        If Grid.RowCount > 0 Then
            ExecuteTask(Of String)(AddressOf ConsolidaDCManiobra.BorrarManiobra, cbxEjercicioOrigen.Text)

            Execute()
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Checks run in order: the destination year first; then, only with mPaisDiferente, a source
    ''' year and no unassigned accounts. Expertis is queried again instead of reusing mExpertis.
    ''' When it returns True, the source year is left out of Datos and the source plan and journal
    ''' are skipped.
    ''' </summary>
    Private Sub GenerarDiario()

        If Length(cbxEjercicio.Text) = 0 Then
            ExpertisApp.GenerateMessage("Debe elegir un ejercicio para consolidación.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If mPaisDiferente AndAlso Length(cbxEjercicioOrigen.Text) = 0 Then
            ExpertisApp.GenerateMessage("Es necesario el ejercicio origen.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' AndAlso means BuscarCuentasSinAsignar is only called when mPaisDiferente is True.
        If mPaisDiferente AndAlso ExecuteTask(Of String, Boolean)(AddressOf ConsolidaDCManiobra.BuscarCuentasSinAsignar, cbxEjercicioOrigen.Text) Then
            ExpertisApp.GenerateMessage("Existen cuentas sin asignar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim FromImplantacion As Boolean
        FromImplantacion = ExecuteTask(Of Object, Boolean)(AddressOf ConsolidaDCManiobra.Expertis, New Object)
        If Grid.RowCount > 0 Then
            Dim Datos As DatosEjercicio
            Datos = New DatosEjercicio
            Datos.IDEjercioDestino = cbxEjercicio.Text
            If Not FromImplantacion Then
                Datos.IDEjercioOrigen = cbxEjercicioOrigen.Text
            End If

            If Not mADDDiario Then
                ' With mADDDiario set, this call is skipped and the destination journal is
                ' generated without it.
                ExecuteTask(Of DatosEjercicio)(AddressOf ConsolidaDCManiobra.BorrarDiarios, Datos)
            End If
            If mPaisDiferente Then
                If Not FromImplantacion Then
                    ' The source plan is generated before the source journal that follows.
                    ExecuteTask(Of String)(AddressOf ConsolidaDCManiobra.GenerarPlanOrigen, cbxEjercicioOrigen.Text)
                    ExecuteTask(Of String)(AddressOf ConsolidaDCManiobra.GenerarDiarioOrigen, cbxEjercicioOrigen.Text)
                End If
            End If
            ExecuteTask(Of String)(AddressOf ConsolidaDCManiobra.GenerarPlanDestino, cbxEjercicio.Text)
            ExecuteTask(Of DatosEjercicio)(AddressOf ConsolidaDCManiobra.GenerarDiarioDestino, Datos)


            ' The imported rows are cleared only after the destination journal task has returned.
            EliminarInformacion()
            ExpertisApp.GenerateMessage("Proceso terminado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Execute()
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub CIDCManiobra_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadERPSettings()
        Me.Execute()
    End Sub

    Private Sub CIDCManiobra_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        If cbxPendientes.Value <> enumBoolean.enumBoolean_Todos Then
            e.Filter.Add(New IsNullFilterItem("IDPGC", CBool(cbxPendientes.Value)))
        End If
        If Length(cbxEjercicioOrigen.Text) > 0 Then
            e.Filter.Add("IDEjercicio", FilterOperator.Equal, cbxEjercicioOrigen.Text, FilterType.String)
        Else
            e.Filter.Add("IDEjercicio", FilterOperator.Equal, 0, FilterType.String)
        End If
    End Sub
    ''' <summary>
    ''' Clears a typed value that is not in the list, so later Length checks on cbxEjercicio.Text
    ''' see it as empty.
    ''' </summary>
    Private Sub cbxEjercicio_NotInList(ByVal sender As Object, ByVal e As Engine.UI.NotInListEventArgs) Handles cbxEjercicio.NotInList
        cbxEjercicio.Text = String.Empty
    End Sub
    ''' <summary>
    ''' Looks up the years configured for the value in AdvAñoAnterior. The source year is only
    ''' overwritten when one is found. A missing destination year shows an error and stops. When
    ''' CambioPais is True, a missing source year is also reported.
    ''' </summary>
    Private Sub DatosCorrectos()
        Dim Datos As Cyrinex.Expertis.Business.Consolidacion.DatosAño
        Datos = ExecuteTask(Of Integer, DatosAño)(AddressOf ConsolidaEjercicio.BuscarEjercicios, CInt(AdvAñoAnterior.Value))
        Dim Nulo As String
        If Length(Datos.IDEjercioOrigen) > 0 Then
            cbxEjercicioOrigen.Text = Datos.IDEjercioOrigen
        End If
        If Length(Datos.IDEjercioDestino) > 0 Then
            cbxEjercicio.Text = Datos.IDEjercioDestino
        Else
            ExpertisApp.GenerateMessage("El año selecionado no tiene un ejercicio  configurado.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' And evaluates both sides, so CambioPais runs on every call here; it is requested again
        ' rather than read from mPaisDiferente.
        If ExecuteTask(Of String, Boolean)(AddressOf ConsolidaPGCPais.CambioPais, Nulo) And (Length(Datos.IDEjercioOrigen) = 0) Then
            ExpertisApp.GenerateMessage("El año selecionado no tiene un ejercicio origen configurado.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

End Class
