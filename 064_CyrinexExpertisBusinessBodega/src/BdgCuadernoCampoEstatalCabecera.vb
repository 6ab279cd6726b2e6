Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' The field notebooks of the state model (tbBdgCuadernoCampoEstatalCabecera, keyed by the Guid
    ''' IDCuaderno and numbered NCuaderno from their counter IDContador): the holding and its
    ''' representative, the period FechaDesde-FechaHasta, its state and whether it is read only
    ''' (SoloLectura), and its lines in the tables tbBdgCuadernoCampoEstatal... (people, equipment,
    ''' advisers, parcels, treatments, analyses, sales, fertilisations). A notebook is copied into a
    ''' new one (CopiaCuaderno) or filled from the vineyard works (VolcadoDatosCuaderno).
    ''' </summary>
    Public Class BdgCuadernoCampoEstatalCabecera
        Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
        Private Const cnEntidad As String = "tbBdgCuadernoCampoEstatalCabecera"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub

        ''' <summary>The kinds of plant-health treatment lines (IDTipoRegistro), as the notebook's six treatment grids add them.</summary>
        Public Enum TipoRegistroFitosanitario
            Parcela = 0
            ParcelaAsesorada = 1
            Semilla = 2
            Postcosecha = 3
            Locales = 4
            Transporte = 5
        End Enum

#Region " Addnew / Update "

        Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
            MyBase.RegisterAddnewTasks(addnewProcess)
            addnewProcess.AddTask(Of DataRow)(AddressOf AsignarValoresPredeterminados)
        End Sub

        Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
            MyBase.RegisterUpdateTasks(updateProcess)
            updateProcess.AddTask(Of DataRow)(AddressOf AsignarNumeroCuaderno)
        End Sub

        ''' <summary>
        ''' A new notebook: its id, editable, and the entity's default counter with the number it
        ''' would give now, as a preview (the number is taken on saving).
        ''' </summary>
        <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
            If Length(data("IDCuaderno")) = 0 Then data("IDCuaderno") = Guid.NewGuid
            If Length(data("SoloLectura")) = 0 Then data("SoloLectura") = False
            Dim datos As New Contador.DatosDefaultCounterValue(data, GetType(BdgCuadernoCampoEstatalCabecera).Name, "NCuaderno")
            ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, datos, services)
        End Sub

        ''' <summary>
        ''' A notebook saved for the first time takes its id when it has none and its number from
        ''' its counter (IDContador); without a counter it keeps the number typed, and needs one.
        ''' </summary>
        <Task()> Public Shared Sub AsignarNumeroCuaderno(ByVal data As DataRow, ByVal services As ServiceProvider)
            If data.RowState <> DataRowState.Added Then Exit Sub
            If Length(data("IDCuaderno")) = 0 Then data("IDCuaderno") = Guid.NewGuid
            If Length(data("IDContador")) > 0 Then
                data("NCuaderno") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, CStr(data("IDContador")), services)
            ElseIf Length(data("NCuaderno")) = 0 Then
                ApplicationService.GenerateError("El Nº de Cuaderno es un dato obligatorio.")
            End If
        End Sub

#End Region

        ''' <summary>Whether notebook IDCuaderno exists and is not read only (SoloLectura).</summary>
        <Task()> Public Shared Function EsCuadernoEditable(ByVal IDCuaderno As Guid, ByVal services As ServiceProvider) As Boolean
            Dim dt As DataTable = New BdgCuadernoCampoEstatalCabecera().SelOnPrimaryKey(IDCuaderno)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return False
            Return Not CBool(Nz(dt.Rows(0)("SoloLectura"), False))
        End Function

#Region " Copia "

        ''' <summary>
        ''' What 008's "Copiar Cuaderno de Explotación" asks for: the notebook copied (IDCuaderno), the
        ''' new one's period (as typed) and counter, and which of its parts are copied.
        ''' </summary>
        <Serializable()> Public Class DatosCuadernoCopia
            Public IDCuaderno As String
            Public IDCuadernoNew As String
            Public IDContador As String
            Public FechaDesde As String
            Public FechaHasta As String
            Public BlnCopyDatosGenerales As Boolean
            Public BlnCopyInformacionGeneral As Boolean
            Public BlnCopyPersonas As Boolean
            Public BlnCopyEquipos As Boolean
            Public BlnCopyAsesores As Boolean
            Public BlnCopyFincas As Boolean
            Public BlnCopyZonas As Boolean
            Public BlnCopyTratamientosFito As Boolean
            Public BlnCopyParcelas As Boolean
            Public BlnCopyParcelasAsesoradas As Boolean
            Public BlnCopySemillas As Boolean
            Public BlnCopyPostcosecha As Boolean
            Public BlnCopyLocales As Boolean
            Public BlnCopyTransporte As Boolean
            Public BlnCopyAnalisisFito As Boolean
            Public BlnCopyVentas As Boolean
            Public BlnCopyFertilizacion As Boolean
        End Class

        ''' <summary>
        ''' Copies notebook data.IDCuaderno into a new, editable notebook numbered from data.IDContador
        ''' (else the default counter) for the period given (else the original's), with its holding and
        ''' representative data when BlnCopyDatosGenerales and the lines of each part asked for.
        ''' Returns the new notebook's IDCuaderno.
        ''' </summary>
        <Task()> Public Shared Function CopiaCuaderno(ByVal data As DatosCuadernoCopia, ByVal services As ServiceProvider) As String
            Dim bo As New BdgCuadernoCampoEstatalCabecera
            Dim origen As DataTable = bo.SelOnPrimaryKey(New Guid(data.IDCuaderno))
            If origen.Rows.Count = 0 Then ApplicationService.GenerateError("El Cuaderno | no existe.", data.IDCuaderno)
            Dim drOrigen As DataRow = origen.Rows(0)

            Dim nuevo As DataTable = bo.AddNewForm()
            Dim dr As DataRow = nuevo.Rows(0)
            Dim IDCuadernoNuevo As Guid = dr("IDCuaderno")
            If data.BlnCopyDatosGenerales Then
                For Each c As DataColumn In nuevo.Columns
                    Select Case c.ColumnName.ToLower
                        Case "idcuaderno", "ncuaderno", "idcontador", "fechadesde", "fechahasta", "sololectura", "idcuadernoestado"
                        Case Else
                            If origen.Columns.Contains(c.ColumnName) Then dr(c) = drOrigen(c.ColumnName)
                    End Select
                Next
            Else
                dr("DescCuaderno") = drOrigen("DescCuaderno")
            End If
            If Length(data.IDContador) > 0 Then dr("IDContador") = data.IDContador
            dr("FechaDesde") = IIf(Length(data.FechaDesde) > 0, data.FechaDesde, drOrigen("FechaDesde"))
            dr("FechaHasta") = IIf(Length(data.FechaHasta) > 0, data.FechaHasta, drOrigen("FechaHasta"))
            bo.Update(nuevo)

            Dim IDOrigen As Guid = drOrigen("IDCuaderno")
            If data.BlnCopyPersonas Then CopiarLineas(New BdgCuadernoCampoEstatalMOD, IDOrigen, IDCuadernoNuevo, Nothing)
            If data.BlnCopyEquipos Then CopiarLineas(New BdgCuadernoCampoEstatalCentro, IDOrigen, IDCuadernoNuevo, Nothing)
            If data.BlnCopyAsesores Then CopiarLineas(New BdgCuadernoCampoEstatalAsesor, IDOrigen, IDCuadernoNuevo, Nothing)
            If data.BlnCopyFincas Then CopiarLineas(New BdgCuadernoCampoEstatalParcelasAgro, IDOrigen, IDCuadernoNuevo, Nothing)
            If data.BlnCopyZonas Then CopiarLineas(New BdgCuadernoCampoEstatalParcelasMedioAmb, IDOrigen, IDCuadernoNuevo, Nothing)
            If data.BlnCopyParcelas Then CopiarLineas(New BdgCuadernoCampoEstatalFitosanitario, IDOrigen, IDCuadernoNuevo, TipoRegistroFitosanitario.Parcela)
            If data.BlnCopyParcelasAsesoradas Then CopiarLineas(New BdgCuadernoCampoEstatalFitosanitario, IDOrigen, IDCuadernoNuevo, TipoRegistroFitosanitario.ParcelaAsesorada)
            If data.BlnCopySemillas Then CopiarLineas(New BdgCuadernoCampoEstatalFitosanitario, IDOrigen, IDCuadernoNuevo, TipoRegistroFitosanitario.Semilla)
            If data.BlnCopyPostcosecha Then CopiarLineas(New BdgCuadernoCampoEstatalFitosanitario, IDOrigen, IDCuadernoNuevo, TipoRegistroFitosanitario.Postcosecha)
            If data.BlnCopyLocales Then CopiarLineas(New BdgCuadernoCampoEstatalFitosanitario, IDOrigen, IDCuadernoNuevo, TipoRegistroFitosanitario.Locales)
            If data.BlnCopyTransporte Then CopiarLineas(New BdgCuadernoCampoEstatalFitosanitario, IDOrigen, IDCuadernoNuevo, TipoRegistroFitosanitario.Transporte)
            If data.BlnCopyAnalisisFito Then CopiarLineas(New BdgCuadernoCampoEstatalAnalisisFitosanitario, IDOrigen, IDCuadernoNuevo, Nothing)
            If data.BlnCopyVentas Then CopiarLineas(New BdgCuadernoCampoEstatalVenta, IDOrigen, IDCuadernoNuevo, Nothing)
            If data.BlnCopyFertilizacion Then CopiarLineas(New BdgCuadernoCampoEstatalFertilizacion, IDOrigen, IDCuadernoNuevo, Nothing)

            Return IDCuadernoNuevo.ToString
        End Function

        ''' <summary>The lines of notebook IDOrigen (of treatment kind tipo, when given) copied under notebook IDDestino.</summary>
        Private Shared Sub CopiarLineas(ByVal bo As BusinessHelper, ByVal IDOrigen As Guid, ByVal IDDestino As Guid, ByVal tipo As TipoRegistroFitosanitario?)
            Dim f As New Filter
            f.Add(New GuidFilterItem("IDCuaderno", IDOrigen))
            If tipo.HasValue Then f.Add(New NumberFilterItem("IDTipoRegistro", CInt(tipo.Value)))
            Dim lineas As DataTable = bo.Filter(f)
            If lineas.Rows.Count = 0 Then Exit Sub
            Dim nuevas As DataTable = bo.AddNew()
            For Each drOrigen As DataRow In lineas.Rows
                Dim dr As DataRow = nuevas.NewRow
                For Each c As DataColumn In nuevas.Columns
                    If lineas.Columns.Contains(c.ColumnName) Then dr(c) = drOrigen(c.ColumnName)
                Next
                dr("IDLinea") = Guid.NewGuid
                dr("IDCuaderno") = IDDestino
                nuevas.Rows.Add(dr)
            Next
            bo.Update(nuevas)
        End Sub

#End Region

#Region " Volcado "

        ''' <summary>
        ''' What 008's notebook generation dumps into notebook IDCuaderno: which parts (bln...), whether
        ''' its existing lines of those parts stay (blnInsertar) or are replaced (blnReemplazar), and
        ''' the rows chosen on the generation screen for each part.
        ''' </summary>
        <Serializable()> Public Class VolcarDatosCuaderno
            Public IDCuaderno As Guid
            Public blnInsertar As Boolean
            Public blnReemplazar As Boolean
            Public blnCentros As Boolean
            Public blnFincas As Boolean
            Public blnOperarios As Boolean
            Public blnFitoParcela As Boolean
            Public blnFitoParcelaAsesorada As Boolean
            Public blnFitoSemilla As Boolean
            Public blnFitoLocales As Boolean
            Public blnFitoPostcosecha As Boolean
            Public blnFitoTransporte As Boolean
            Public blnAnalisis As Boolean
            Public blnVentas As Boolean
            Public blnFertilizacion As Boolean
            Public dtFincasSelect As DataTable
            Public lstOperariosSelect As List(Of String)
            Public lstCentrosSelect As List(Of String)
            Public dtMaterialesSelect As DataTable
            Public dtAnalisisSelect As DataTable
            Public dtVentasSelect As DataTable
        End Class

        ''' <summary>
        ''' Dumps the chosen works into notebook data.IDCuaderno, which must be editable: the operators
        ''' (people), work centres (equipment), vineyards (crop parcels), the materials applied as
        ''' treatments of the kind chosen or as fertilisations, the analyses and the sales. With
        ''' blnReemplazar the notebook's lines of each part dumped go first; an operator or centre
        ''' already in the notebook is not added twice. Returns the notebook's IDCuaderno.
        ''' </summary>
        <Task()> Public Shared Function VolcadoDatosCuaderno(ByVal data As VolcarDatosCuaderno, ByVal services As ServiceProvider) As Guid
            If Not EsCuadernoEditable(data.IDCuaderno, services) Then
                ApplicationService.GenerateError("El Cuaderno no es editable.")
            End If

            If data.blnOperarios AndAlso Not data.lstOperariosSelect Is Nothing Then
                VolcarCodigos(New BdgCuadernoCampoEstatalMOD, data, "IDOperario", data.lstOperariosSelect, New Cyrinex.Expertis.Business.General.Operario)
            End If
            If data.blnCentros AndAlso Not data.lstCentrosSelect Is Nothing Then
                VolcarCodigos(New BdgCuadernoCampoEstatalCentro, data, "IDCentro", data.lstCentrosSelect, New Cyrinex.Expertis.Business.Negocio.Centro)
            End If
            If data.blnFincas Then VolcarFilas(New BdgCuadernoCampoEstatalParcelasAgro, data, data.dtFincasSelect, Nothing)
            If data.blnFitoParcela Then VolcarFilas(New BdgCuadernoCampoEstatalFitosanitario, data, data.dtMaterialesSelect, TipoRegistroFitosanitario.Parcela)
            If data.blnFitoParcelaAsesorada Then VolcarFilas(New BdgCuadernoCampoEstatalFitosanitario, data, data.dtMaterialesSelect, TipoRegistroFitosanitario.ParcelaAsesorada)
            If data.blnFitoSemilla Then VolcarFilas(New BdgCuadernoCampoEstatalFitosanitario, data, data.dtMaterialesSelect, TipoRegistroFitosanitario.Semilla)
            If data.blnFitoPostcosecha Then VolcarFilas(New BdgCuadernoCampoEstatalFitosanitario, data, data.dtMaterialesSelect, TipoRegistroFitosanitario.Postcosecha)
            If data.blnFitoLocales Then VolcarFilas(New BdgCuadernoCampoEstatalFitosanitario, data, data.dtMaterialesSelect, TipoRegistroFitosanitario.Locales)
            If data.blnFitoTransporte Then VolcarFilas(New BdgCuadernoCampoEstatalFitosanitario, data, data.dtMaterialesSelect, TipoRegistroFitosanitario.Transporte)
            If data.blnFertilizacion Then VolcarFilas(New BdgCuadernoCampoEstatalFertilizacion, data, data.dtMaterialesSelect, Nothing)
            If data.blnAnalisis Then VolcarFilas(New BdgCuadernoCampoEstatalAnalisisFitosanitario, data, data.dtAnalisisSelect, Nothing)
            If data.blnVentas Then VolcarFilas(New BdgCuadernoCampoEstatalVenta, data, data.dtVentasSelect, Nothing)

            Return data.IDCuaderno
        End Function

        ''' <summary>The notebook's lines of a part (of treatment kind tipo, when given).</summary>
        Private Shared Function LineasCuaderno(ByVal bo As BusinessHelper, ByVal IDCuaderno As Guid, ByVal tipo As TipoRegistroFitosanitario?) As DataTable
            Dim f As New Filter
            f.Add(New GuidFilterItem("IDCuaderno", IDCuaderno))
            If tipo.HasValue Then f.Add(New NumberFilterItem("IDTipoRegistro", CInt(tipo.Value)))
            Return bo.Filter(f)
        End Function

        ''' <summary>
        ''' Operators or centres (their codes) added as lines with the code in campo, each once, with
        ''' the master's (maestro) data that the line has a column for (their description).
        ''' </summary>
        Private Shared Sub VolcarCodigos(ByVal bo As BusinessHelper, ByVal data As VolcarDatosCuaderno, ByVal campo As String, ByVal codigos As List(Of String), ByVal maestro As BusinessHelper)
            Dim existentes As DataTable = LineasCuaderno(bo, data.IDCuaderno, Nothing)
            If data.blnReemplazar AndAlso existentes.Rows.Count > 0 Then
                bo.Delete(existentes)
                existentes = LineasCuaderno(bo, data.IDCuaderno, Nothing)
            End If
            Dim nuevas As DataTable = bo.AddNew()
            For Each codigo As String In codigos.Distinct()
                If existentes.Select(campo & " = '" & codigo.Replace("'", "''") & "'").Length > 0 Then Continue For
                Dim dr As DataRow = nuevas.NewRow
                Dim dtMaestro As DataTable = maestro.SelOnPrimaryKey(codigo)
                If dtMaestro.Rows.Count > 0 Then
                    For Each c As DataColumn In nuevas.Columns
                        If dtMaestro.Columns.Contains(c.ColumnName) Then dr(c) = dtMaestro.Rows(0)(c.ColumnName)
                    Next
                End If
                dr("IDLinea") = Guid.NewGuid
                dr("IDCuaderno") = data.IDCuaderno
                dr(campo) = codigo
                nuevas.Rows.Add(dr)
            Next
            If nuevas.Rows.Count > 0 Then bo.Update(nuevas)
        End Sub

        ''' <summary>
        ''' The rows chosen added as lines: each column of the line takes the value of the row's column
        ''' of its name (a material's IDMaterial is the line's IDArticulo); treatments take their kind.
        ''' </summary>
        Private Shared Sub VolcarFilas(ByVal bo As BusinessHelper, ByVal data As VolcarDatosCuaderno, ByVal filas As DataTable, ByVal tipo As TipoRegistroFitosanitario?)
            If data.blnReemplazar Then
                Dim existentes As DataTable = LineasCuaderno(bo, data.IDCuaderno, tipo)
                If existentes.Rows.Count > 0 Then bo.Delete(existentes)
            End If
            If filas Is Nothing OrElse filas.Rows.Count = 0 Then Exit Sub
            Dim nuevas As DataTable = bo.AddNew()
            For Each origen As DataRow In filas.Rows
                Dim dr As DataRow = nuevas.NewRow
                For Each c As DataColumn In nuevas.Columns
                    If filas.Columns.Contains(c.ColumnName) Then
                        dr(c) = origen(c.ColumnName)
                    ElseIf c.ColumnName.ToLower = "idarticulo" AndAlso filas.Columns.Contains("IDMaterial") Then
                        dr(c) = origen("IDMaterial")
                    End If
                Next
                dr("IDLinea") = Guid.NewGuid
                dr("IDCuaderno") = data.IDCuaderno
                If tipo.HasValue Then dr("IDTipoRegistro") = CInt(tipo.Value)
                nuevas.Rows.Add(dr)
            Next
            bo.Update(nuevas)
        End Sub

#End Region

    End Class

End Namespace
