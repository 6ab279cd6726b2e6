' Prepares the changed rows of a project document's line tables before they are saved: new and
' modified rows in the material, labour (MOD), cost centre, expense, miscellaneous and matching
' control tables each pass through one table-specific loop. Each loop fills any empty line
' identifier on added rows, fills defaults or data copied from the document's Trabajos table, and
' calls GeneralObras.RedondeoImportesA last, so rounding sees every value set earlier. Defaults
' come from the ParametroObra service in the supplied ServiceProvider. Option Compare Text makes
' the table-name checks in AsignarDatosTrabajo case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class ProcesoObra

#Region " Actualizar lineas Materiales "

    ''' <summary>
    ''' Works on a DocumentoObraAlquiler rather than a DocumentoObra, and never calls
    ''' AsignarDatosTrabajo, so material lines get no CContable or IDArticulo from the Trabajos
    ''' table. Each row only gets an ID, a default warehouse and rounding.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresObraMaterial(ByVal doc As DocumentoObraAlquiler, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

        ' GetChanges returns Nothing when the table has no pending changes, so the loop below runs
        ' only when at least one row was added, modified or deleted.
        Dim tablaCambios As DataTable = doc.dtMateriales.GetChanges
        If tablaCambios IsNot Nothing AndAlso tablaCambios.Rows.Count > 0 Then

            ' The row filter keeps added and modified rows and leaves out unchanged and deleted
            ' rows. The DataRow objects it returns are the live rows, so assignments made by the
            ' called tasks change the current values that will be saved.
            For Each registro As DataRow In doc.dtMateriales.Select(Nothing, Nothing, DataViewRowState.ModifiedOriginal Or DataViewRowState.Added)
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProcesoObra.AsignarIDLineaMaterial, registro, services)
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProcesoObra.AsignarAlmacen, registro, services)
                ProcessServer.ExecuteTask(Of Engine.IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, New DataRowPropertyAccessor(registro), services)
            Next

        End If
    End Sub

    ''' <summary>
    ''' Fills IDLineaMaterial only on rows in the Added state whose value is empty, so an ID on a
    ''' modified row, or one already set by the caller, is kept.
    ''' </summary>
    <Task()> Public Shared Sub AsignarIDLineaMaterial(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

        If data.RowState = DataRowState.Added Then
            If Length(data("IDLineaMaterial")) = 0 Then data("IDLineaMaterial") = AdminData.GetAutoNumeric
        End If

    End Sub

    ''' <summary>
    ''' Unlike the ID tasks, this runs for modified rows as well as added ones: any changed row
    ''' whose IDAlmacen is empty gets the AlmacenPredeterminado value of ParametroObra.
    ''' </summary>
    <Task()> Public Shared Sub AsignarAlmacen(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

        Dim parametroGeneral As ParametroObra = services.GetService(Of ParametroObra)
        If Length(data("IDAlmacen")) = 0 Then data("IDAlmacen") = parametroGeneral.AlmacenPredeterminado

    End Sub

#End Region

#Region " Actualizar lineas MOD "

    ''' <summary>
    ''' Per changed labour row, the line ID is set first, then AsignarDatosTrabajo copies CContable
    ''' and IDArticulo from the linked Trabajos row, and rounding runs last.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresObraMOD(ByVal doc As DocumentoObra, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

        Dim tablaCambios As DataTable = doc.dtMod.GetChanges
        Dim dataDocRow As DataDocRow

        If tablaCambios IsNot Nothing AndAlso tablaCambios.Rows.Count > 0 Then

            For Each registro As DataRow In doc.dtMod.Select(Nothing, Nothing, DataViewRowState.ModifiedOriginal Or DataViewRowState.Added)
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProcesoObra.AsignarIDLineaMOD, registro, services)
                ' A new DataDocRow pairs the row with the document, because AsignarDatosTrabajo
                ' needs the document's dtTrabajos to find the row's Trabajo.
                dataDocRow = New DataDocRow(doc, registro)

                ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf ProcesoObra.AsignarDatosTrabajo, dataDocRow, services)
                ProcessServer.ExecuteTask(Of Engine.IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, New DataRowPropertyAccessor(registro), services)
            Next

        End If
    End Sub

    ''' <summary>
    ''' Same rule as the other ID tasks: only an added row with an empty IDLineaMOD gets a value
    ''' from AdminData.GetAutoNumeric.
    ''' </summary>
    <Task()> Public Shared Sub AsignarIDLineaMOD(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

        If data.RowState = DataRowState.Added Then
            If Length(data("IDLineaMOD")) = 0 Then data("IDLineaMOD") = AdminData.GetAutoNumeric
        End If

    End Sub

#End Region

#Region " Actualizar lineas Centros "

    ''' <summary>
    ''' Runs the same three steps as the labour loop, this time over dtCentros: line ID, Trabajo
    ''' data, then rounding.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresObraCentros(ByVal doc As DocumentoObra, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

        Dim tablaCambios As DataTable = doc.dtCentros.GetChanges
        Dim dataDocRow As DataDocRow

        If tablaCambios IsNot Nothing AndAlso tablaCambios.Rows.Count > 0 Then

            For Each registro As DataRow In doc.dtCentros.Select(Nothing, Nothing, DataViewRowState.ModifiedOriginal Or DataViewRowState.Added)
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProcesoObra.AsignarIDLineaCentro, registro, services)
                dataDocRow = New DataDocRow(doc, registro)

                ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf ProcesoObra.AsignarDatosTrabajo, dataDocRow, services)
                ProcessServer.ExecuteTask(Of Engine.IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, New DataRowPropertyAccessor(registro), services)
            Next
        End If

    End Sub

    <Task()> Public Shared Sub AsignarIDLineaCentro(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

        If data.RowState = DataRowState.Added Then
            If Length(data("IDLineaCentro")) = 0 Then data("IDLineaCentro") = AdminData.GetAutoNumeric
        End If

    End Sub

#End Region

#Region " Actualizar lineas Gastos "

    ''' <summary>
    ''' Expense rows go through one step more than labour and cost centre rows: a default article is
    ''' applied after the Trabajo data.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresObraGastos(ByVal doc As DocumentoObra, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

        Dim tablaCambios As DataTable = doc.dtGastos.GetChanges
        Dim dataDocRow As DataDocRow

        If tablaCambios IsNot Nothing AndAlso tablaCambios.Rows.Count > 0 Then

            For Each registro As DataRow In doc.dtGastos.Select(Nothing, Nothing, DataViewRowState.ModifiedOriginal Or DataViewRowState.Added)
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProcesoObra.AsignarIDLineaGasto, registro, services)
                dataDocRow = New DataDocRow(doc, registro)

                ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf ProcesoObra.AsignarDatosTrabajo, dataDocRow, services)
                ' Must stay after AsignarDatosTrabajo, which overwrites IDArticulo for ObraGasto
                ' rows. The default article therefore fills in only when the linked Trabajo's
                ' IDArticulo is empty. Reversed, the Trabajo value would always replace the
                ' default.
                ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf ProcesoObra.AsignarArticuloPredetermindo, dataDocRow, services)
                ProcessServer.ExecuteTask(Of Engine.IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, New DataRowPropertyAccessor(registro), services)
            Next
        End If

    End Sub

    <Task()> Public Shared Sub AsignarIDLineaGasto(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

        If data.RowState = DataRowState.Added Then
            If Length(data("IDLineaGasto")) = 0 Then data("IDLineaGasto") = AdminData.GetAutoNumeric
        End If

    End Sub

    ''' <summary>
    ''' Fills an empty IDArticulo with ArticuloFacturacionProyectos from ParametroObra. The service
    ''' is fetched only when it is needed, and a row that already has an article keeps it.
    ''' </summary>
    <Task()> Public Shared Sub AsignarArticuloPredetermindo(ByVal data As DataDocRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        Dim parametroGeneral As ParametroObra
        If Length(data.Row("IDArticulo")) = 0 Then
            parametroGeneral = services.GetService(Of ParametroObra)
            data.Row("IDArticulo") = parametroGeneral.ArticuloFacturacionProyectos
        End If
    End Sub

#End Region

#Region " Actualizar lineas Varios "

    ''' <summary>
    ''' Same sequence as the expense loop over dtVarios: line ID, Trabajo data, default article when
    ''' still empty, then rounding.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresObraVarios(ByVal doc As DocumentoObra, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

        Dim tablaCambios As DataTable = doc.dtVarios.GetChanges
        Dim dataDocRow As DataDocRow

        If tablaCambios IsNot Nothing AndAlso tablaCambios.Rows.Count > 0 Then

            For Each registro As DataRow In doc.dtVarios.Select(Nothing, Nothing, DataViewRowState.ModifiedOriginal Or DataViewRowState.Added)
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProcesoObra.AsignarIDLineaVarios, registro, services)
                dataDocRow = New DataDocRow(doc, registro)

                ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf ProcesoObra.AsignarDatosTrabajo, dataDocRow, services)
                ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf ProcesoObra.AsignarArticuloPredetermindo, dataDocRow, services)
                ProcessServer.ExecuteTask(Of Engine.IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, New DataRowPropertyAccessor(registro), services)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Only added rows with an empty IDLineaVarios receive a new number, so modified rows keep
    ''' their stored identifier.
    ''' </summary>
    <Task()> Public Shared Sub AsignarIDLineaVarios(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

        If data.RowState = DataRowState.Added Then
            If Length(data("IDLineaVarios")) = 0 Then data("IDLineaVarios") = AdminData.GetAutoNumeric
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Shared by the MOD, Centros, Gastos and Varios loops. It looks up the row's IDTrabajo in the
    ''' document's dtTrabajos and copies values from the first matching Trabajo row onto the line.
    ''' </summary>
    <Task()> Public Shared Sub AsignarDatosTrabajo(ByVal data As DataDocRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        Dim fltTrabajo As String
        Dim drTrabajos() As DataRow

        ' Builds an ADO filter expression of the form IDTrabajo = value from a numeric filter
        ' item, for use with DataTable.Select.
        fltTrabajo = New Engine.NumberFilterItem("IDTrabajo", data.Row("IDTrabajo")).Compose(New Engine.AdoFilterComposer)

        ' The document is cast to DocumentoObra to reach dtTrabajos. Precondition: IDTrabajo on
        ' the line must match a row in that table, because the code below reads element 0 with no
        ' check on the count.
        drTrabajos = CType(data.Doc, DocumentoObra).dtTrabajos.Select(fltTrabajo)

        ' CContable is always overwritten from the Trabajo, even when the line already had an
        ' account.
        data.Row("CContable") = drTrabajos(0).Item("CContable")
        ' Under Option Compare Text these name checks ignore case. Any line table outside these
        ' four names gets only CContable and keeps its own IDArticulo.
        If data.Row.Table.TableName = "ObraCentro" OrElse _
           data.Row.Table.TableName = "ObraMOD" OrElse _
           data.Row.Table.TableName = "ObraGasto" OrElse _
           data.Row.Table.TableName = "ObraVarios" Then
            data.Row("IDArticulo") = drTrabajos(0).Item("IDArticulo")
        End If

    End Sub

#Region " Actualizar lineas MaterialControl "

    ''' <summary>
    ''' Control material rows get an ID, a QReal that is never null, and a default TipoMaterial
    ''' before rounding.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresObraMaterialControl(ByVal doc As DocumentoObra, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

        Dim tablaCambios As DataTable = doc.dtMaterialControl.GetChanges
        If tablaCambios IsNot Nothing AndAlso tablaCambios.Rows.Count > 0 Then

            For Each registro As DataRow In doc.dtMaterialControl.Select(Nothing, Nothing, DataViewRowState.ModifiedOriginal Or DataViewRowState.Added)
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProcesoObra.AsignarIDLineaMaterialControl, registro, services)
                ' A null QReal becomes 0 before rounding runs, so rounding and later calculations
                ' get a number instead of DBNull.
                registro("QReal") = Nz(registro("QReal"), 0)
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProcesoObra.AsignarTipoMaterial, registro, services)
                ProcessServer.ExecuteTask(Of Engine.IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, New DataRowPropertyAccessor(registro), services)

            Next

        End If
    End Sub

    <Task()> Public Shared Sub AsignarIDLineaMaterialControl(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

        If data.RowState = DataRowState.Added Then
            If Length(data("IDLineaMaterialControl")) = 0 Then data("IDLineaMaterialControl") = AdminData.GetAutoNumeric
        End If

    End Sub

    ''' <summary>
    ''' An empty TipoMaterial is set to enumomcTipoMaterial.omcMaterial, and an existing type is
    ''' never replaced.
    ''' </summary>
    <Task()> Public Shared Sub AsignarTipoMaterial(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

        If Length(data("TipoMaterial")) = 0 Then data("TipoMaterial") = enumomcTipoMaterial.omcMaterial

    End Sub

#End Region

#Region " Actualizar lineas MODControl "

    ''' <summary>
    ''' For control labour rows, the hour fields are rebuilt onto their date fields before rounding.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresObraMODControl(ByVal doc As DocumentoObra, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

        Dim tablaCambios As DataTable = doc.dtModControl.GetChanges
        If tablaCambios IsNot Nothing AndAlso tablaCambios.Rows.Count > 0 Then

            For Each registro As DataRow In doc.dtModControl.Select(Nothing, Nothing, DataViewRowState.ModifiedOriginal Or DataViewRowState.Added)
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProcesoObra.AsignarIDLineaMODControl, registro, services)
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProcesoObra.AsignarFormatoHoras, registro, services)
                ProcessServer.ExecuteTask(Of Engine.IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, New DataRowPropertyAccessor(registro), services)

            Next

        End If

    End Sub

    <Task()> Public Shared Sub AsignarIDLineaMODControl(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

        If data.RowState = DataRowState.Added Then
            If Length(data("IDLineaMODControl")) = 0 Then data("IDLineaMODControl") = AdminData.GetAutoNumeric
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds HoraInicio and HoraFin so each carries the date of FechaInicio or FechaFin with the
    ''' hour and minute of the stored time. Seconds are dropped and empty times stay empty.
    ''' </summary>
    <Task()> Public Shared Sub AsignarFormatoHoras(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        Dim horaInicio As DateTime
        Dim horaFin As DateTime
        ' Only a non-empty HoraInicio is rebuilt, and FechaInicio must then hold a value CDate can
        ' convert.
        If Length(data.Item("HoraInicio")) > 0 Then
            ' Year, month and day come from FechaInicio; hour and minute come from HoraInicio;
            ' seconds are fixed at 0. A FechaInicio on day D with HoraInicio 09:45:30 stored on
            ' any other day gives D at 09:45:00.
            horaInicio = New DateTime(Year(CDate(data.Item("FechaInicio"))), Month(CDate(data.Item("FechaInicio"))), Day(CDate(data.Item("FechaInicio"))), Hour(CDate(Nz(data.Item("HoraInicio"), Nothing))), Minute(CDate(Nz(data.Item("HoraInicio"), Nothing))), 0)
            data.Item("HoraInicio") = horaInicio
        End If

        ' Same rebuild for the end time: the date of FechaFin plus the hour and minute of HoraFin,
        ' with seconds set to zero.
        If Length(data.Item("HoraFin")) > 0 Then
            horaFin = New DateTime(Year(CDate(data.Item("FechaFin"))), Month(CDate(data.Item("FechaFin"))), Day(CDate(data.Item("FechaFin"))), Hour(CDate(Nz(data.Item("HoraFin"), Nothing))), Minute(CDate(Nz(data.Item("HoraFin"), Nothing))), 0)
            data.Item("HoraFin") = horaFin
        End If
    End Sub

#End Region

#Region " Actualizar lineas CentroControl "

    ''' <summary>
    ''' Cost centre control rows need only a line ID and rounding, with no Trabajo lookup or other
    ''' defaults.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresObraCentrosControl(ByVal doc As DocumentoObra, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

        Dim tablaCambios As DataTable = doc.dtCentroControl.GetChanges
        If tablaCambios IsNot Nothing AndAlso tablaCambios.Rows.Count > 0 Then

            For Each registro As DataRow In doc.dtCentroControl.Select(Nothing, Nothing, DataViewRowState.ModifiedOriginal Or DataViewRowState.Added)
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProcesoObra.AsignarIDLineaCentroControl, registro, services)
                ProcessServer.ExecuteTask(Of Engine.IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, New DataRowPropertyAccessor(registro), services)
            Next
        End If

    End Sub

    <Task()> Public Shared Sub AsignarIDLineaCentroControl(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

        If data.RowState = DataRowState.Added Then
            If Length(data("IDLineaCentroControl")) = 0 Then data("IDLineaCentroControl") = AdminData.GetAutoNumeric
        End If

    End Sub

#End Region

#Region " Actualizar lineas GastoControl "

    ''' <summary>
    ''' Expense control rows follow the same two steps: an ID for added rows, then rounding of each
    ''' changed row.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresObraGastosControl(ByVal doc As DocumentoObra, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

        Dim tablaCambios As DataTable = doc.dtGastoControl.GetChanges
        If tablaCambios IsNot Nothing AndAlso tablaCambios.Rows.Count > 0 Then

            For Each registro As DataRow In doc.dtGastoControl.Select(Nothing, Nothing, DataViewRowState.ModifiedOriginal Or DataViewRowState.Added)
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProcesoObra.AsignarIDLineaGastoControl, registro, services)
                ProcessServer.ExecuteTask(Of Engine.IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, New DataRowPropertyAccessor(registro), services)

            Next
        End If

    End Sub

    ''' <summary>
    ''' An ID from AdminData.GetAutoNumeric is assigned only when the row was added and
    ''' IDLineaGastoControl is still empty.
    ''' </summary>
    <Task()> Public Shared Sub AsignarIDLineaGastoControl(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

        If data.RowState = DataRowState.Added Then
            If Length(data("IDLineaGastoControl")) = 0 Then data("IDLineaGastoControl") = AdminData.GetAutoNumeric
        End If

    End Sub

#End Region

End Class
