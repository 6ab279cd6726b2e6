' Builds accounting entries for Talon payments from one filtered view and then runs a per-entry
' process over them. The outer process chains its tasks in a fixed order: DatosIniciales, then
' PrepararDatosContabilizar, then the validation, then PrcCrearAsientoTalon over the AsientoCab
' headers, then GetResultado. PrepararDatosContabilizar reads the payment rows and groups them
' into book-year and tax-year headers, with book headers first in one array. For each header,
' PrcCrearAsientoTalon creates the accounting document, runs CuentaProveedor and CuentaBanco on it
' and adds it to the shared result. Option Compare Text makes string comparisons with = in this
' file case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Public Class PrcContabilizacionTalon
    Inherits Engine.BE.BusinessProcesses.Process(Of DataPrcContabilizacionTalon, ResultContabilizacion)

    ''' <summary>
    ''' Each task takes the previous task's output, so reordering breaks the chain: the AsientoCab
    ''' array returned by PrepararDatosContabilizar is what the validation and PrcCrearAsientoTalon
    ''' receive.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcContabilizacionTalon)(AddressOf ProcesoContabilizacion.DatosIniciales)
        Me.AddTask(Of DataPrcContabilizacionTalon, AsientoCab())(AddressOf PrepararDatosContabilizar)
        Me.AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)

        Me.AddForEachTask(Of PrcCrearAsientoTalon)()

        Me.AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)
    End Sub

    ''' <summary>
    ''' Returns book-year headers followed by tax-year headers. With AgruparBanco, all rows share at
    ''' most one book header and one tax header dated FechaApunte; without it, each row creates its
    ''' own headers. Example: grouping off, tax year resolved, two rows, one of them marked
    ''' AsientoTalonPago, gives 2 book headers, 1 tax header and a returned length of 3.
    ''' </summary>
    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionTalon, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider) As AsientoCab()
        Dim flt As New Cyrinex.Expertis.Engine.Filter
        ' A preview has no process id, so the payments are picked by their own ids. Otherwise
        ' every row of the process is taken. An empty IDProcess with no IDPagos falls to the else
        ' branch and filters on the empty Guid.
        If data.IDProcess.Equals(Guid.Empty) AndAlso data.IDPagos.Length > 0 Then
            ' Solo si se trata de una previsualización en sesión
            Dim lista(data.IDPagos.Length - 1) As Object
            ' The in-list filter is given an Object array. With IDPagos {5, 9}, lista has upper
            ' bound 1 and holds 5 and 9.
            data.IDPagos.CopyTo(lista, 0)
            ' todos los documentos
            flt.Add(New InListFilterItem("IDDocumento", lista, FilterType.Numeric))
        Else
            ' Contabiliza todo lo asociado al mismo proceso, sea datos en BD o de la sesión
            flt.Add(New GuidFilterItem("IDProcess", data.IDProcess))
        End If
        ' estan contabilizados el asiento talón pago pero no la liquidacion
        flt.Add(New BooleanFilterItem("GeneradoAsientoTalon", FilterOperator.Equal, enumContabilizado.LaLiquidacion))
        ' los documentos para contabilizar
        Dim dtContabilizar As DataTable = New Engine.BE.DataEngine().Filter("SimulacionContablePago", flt, Nothing, Nothing, False, False)

        ' The columns are added when the view lacks them, so the loop below can write the bank id
        ' and description into every row without a missing-column error.
        If Not dtContabilizar.Columns.Contains("IDBancoPropio") Then dtContabilizar.Columns.Add("IDBancoPropio", GetType(String))
        If Not dtContabilizar.Columns.Contains("DescBancoPropio") Then dtContabilizar.Columns.Add("DescBancoPropio", GetType(String))

        Dim param As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()

        ' InfoEjercicio para obtener el ejercicio tributario
        Dim infoEjercicios As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()

        Dim IDEjercicioLibro As String = data.IDEjercicio
        Dim IDEjercicioTributario As String = data.IDEjercicioTributario
        ' Upper bound -1 means empty. Each ReDim Preserve adds one slot, and the last slot is the
        ' header the current row is added to.
        Dim arrAsientosLibro(-1) As AsientoCabTalon
        Dim arrAsientosTributario(-1) As AsientoCabTalon
        Dim iTotal As Double

        If data.AgruparBanco Then
            ReDim Preserve arrAsientosLibro(arrAsientosLibro.Length)
            arrAsientosLibro(arrAsientosLibro.Length - 1) = New AsientoCabTalon(IDEjercicioLibro, data.FechaApunte, enumDiarioTipoApunte.PagoTalon, data.AgruparBanco)

            ' Nz turns the DBNull that SUM gives on an empty table into 0, so ImporteTotal is then
            ' 0.
            iTotal = Expertis.Engine.Global.Nz(dtContabilizar.Compute("SUM(ImporteA)", Nothing), 0)

            ' Here the tax year comes from the book year's cached info, replacing
            ' data.IDEjercicioTributario. A tax header is created only when that info names a tax
            ' year.
            If param.ContabilidadMultiple Then
                Dim infoEjercicio As EjercicioContableInfo = infoEjercicios.GetEntity(IDEjercicioLibro)
                IDEjercicioTributario = infoEjercicio.IDEjercicioTributario
                If Length(IDEjercicioTributario) > 0 Then
                    ReDim Preserve arrAsientosTributario(arrAsientosTributario.Length)
                    arrAsientosTributario(arrAsientosTributario.Length - 1) = New AsientoCabTalon(IDEjercicioTributario, data.FechaApunte, enumDiarioTipoApunte.PagoTalon, data.AgruparBanco)
                End If
            End If
        End If

        Dim bancoPropioInfos As EntityInfoCache(Of BancoPropioInfo) = services.GetService(Of EntityInfoCache(Of BancoPropioInfo))()
        Dim BancoPropio As BancoPropioInfo = bancoPropioInfos.GetEntity(data.IDBancoPropio)
        ' The grouped-mode years are saved here because the grouped branch of the loop restores
        ' them on every row before the markings clear one of them.
        Dim IDEjercicioLibroGrupo As String = IDEjercicioLibro
        Dim IDEjercicioTributarioGrupo As String = IDEjercicioTributario

        ' Every row gets the description and id of the one bank looked up from data.IDBancoPropio,
        ' each written only when it is non-empty.
        For Each row As DataRow In dtContabilizar.Select()
            ' es necesario que se muestre el banco de cada pago 
            If Length(BancoPropio.DescBancoPropio) > 0 Then
                row("DescBancoPropio") = BancoPropio.DescBancoPropio
            End If
            If Length(data.IDBancoPropio) > 0 Then
                row("IDBancoPropio") = data.IDBancoPropio
            End If

            If Not data.AgruparBanco Then
                Dim fechaContabilizacion As Date
                ' A null ContabilidadEnVto counts as False, so such rows use FechaApunte instead
                ' of their own Fecha. The book year is the default year for the chosen date.
                Dim bContabilidadEnVto As Boolean = CType(Expertis.Engine.Global.Nz(row("ContabilidadEnVto"), False), Boolean)

                If bContabilidadEnVto Then
                    fechaContabilizacion = CType(row("Fecha"), Date)
                Else
                    fechaContabilizacion = data.FechaApunte
                End If
                IDEjercicioLibro = BE.BusinessProcesses.ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, fechaContabilizacion, services)

                ' The tax year is read from data.IDEjercicio, not from the per-row book year just
                ' computed.
                If param.ContabilidadMultiple Then
                    Dim infoEjercicio As EjercicioContableInfo = infoEjercicios.GetEntity(data.IDEjercicio)
                    IDEjercicioTributario = infoEjercicio.IDEjercicioTributario
                End If
                ' A row marked AsientoTalonPago gets only a book entry. A row marked
                ' LaLegalizacionTributaria gets only a tax entry.
                If row("GeneradoAsientoTalon") = enumContabilizado.AsientoTalonPago Then
                    IDEjercicioTributario = String.Empty
                End If
                If row("GeneradoAsientoTalon") = enumContabilizado.LaLegalizacionTributaria Then
                    IDEjercicioLibro = String.Empty
                End If

                If Length(IDEjercicioLibro) > 0 Then
                    ReDim Preserve arrAsientosLibro(arrAsientosLibro.Length)
                    arrAsientosLibro(arrAsientosLibro.Length - 1) = New AsientoCabTalon(IDEjercicioLibro, fechaContabilizacion, enumDiarioTipoApunte.PagoTalon, data.AgruparBanco)
                End If
                If Length(IDEjercicioTributario) > 0 Then
                    ReDim Preserve arrAsientosTributario(arrAsientosTributario.Length)
                    ' The tax header is dated FechaApunte even when the book header for this row
                    ' uses the row's own Fecha.
                    arrAsientosTributario(arrAsientosTributario.Length - 1) = New AsientoCabTalon(IDEjercicioTributario, data.FechaApunte, enumDiarioTipoApunte.PagoTalon, data.AgruparBanco)
                End If
            Else
                IDEjercicioLibro = IDEjercicioLibroGrupo
                IDEjercicioTributario = IDEjercicioTributarioGrupo
                ' These are the same marking rules as above, applied to the group-level years
                ' restored just before.
                If row("GeneradoAsientoTalon") = enumContabilizado.AsientoTalonPago Then
                    IDEjercicioTributario = String.Empty
                End If
                If row("GeneradoAsientoTalon") = enumContabilizado.LaLegalizacionTributaria Then
                    IDEjercicioLibro = String.Empty
                End If
            End If

            ' The target is the last book header. In grouped mode that is the single header, so
            ' its fields are rewritten with the same values and the elements accumulate. Otherwise
            ' it is the header just created for this row.
            If Length(IDEjercicioLibro) > 0 Then
                arrAsientosLibro(arrAsientosLibro.Length - 1).DescApunte = data.DescApunte
                If data.AgruparBanco Then arrAsientosLibro(arrAsientosLibro.Length - 1).ImporteTotal = iTotal

                arrAsientosLibro(arrAsientosLibro.Length - 1).IDCContableBanco = BancoPropio.IDCContableTalon
                ' añadir elementos del asiento
                Dim elemento As New ElementoContabilizar
                elemento.IDDocumento = CType(row("IDDocumento"), Integer)
                elemento.Row = row
                arrAsientosLibro(arrAsientosLibro.Length - 1).Add(elemento)
            End If
            If Length(IDEjercicioTributario) > 0 Then
                arrAsientosTributario(arrAsientosTributario.Length - 1).DescApunte = data.DescApunte
                If data.AgruparBanco Then arrAsientosTributario(arrAsientosTributario.Length - 1).ImporteTotal = iTotal

                arrAsientosTributario(arrAsientosTributario.Length - 1).IDCContableBanco = BancoPropio.IDCContableTalon
                ' añadir elementos del asiento
                Dim elemento As New ElementoContabilizar
                elemento.IDDocumento = CType(row("IDDocumento"), Integer)
                elemento.Row = row
                arrAsientosTributario(arrAsientosTributario.Length - 1).Add(elemento)
            End If
        Next

        ' Se agrega el arreglo de Asientos Tributarios al arreglo de Asientos Libros
        If Not arrAsientosTributario Is Nothing AndAlso arrAsientosTributario.Length > 0 Then
            Dim cont As Integer
            For cont = 0 To arrAsientosTributario.Length - 1
                ReDim Preserve arrAsientosLibro(arrAsientosLibro.Length)
                arrAsientosLibro(arrAsientosLibro.Length - 1) = arrAsientosTributario(cont)
            Next
        End If
        Return arrAsientosLibro
    End Function

End Class

Partial Public Class PrcCrearAsientoTalon
    Inherits Engine.BE.BusinessProcesses.Process(Of AsientoCab)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaProveedor)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaBanco)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
    End Sub
End Class
