''' <summary>
''' Rows the production tests stand on, written through the entities of 174, 077 and 081 (each test
''' makes its own codes, so runs do not meet): warehouses and articles in stock, a made article with its
''' structure and route at a work centre, a centre's working calendar; work orders made the way the
''' order creation makes them (PrcCrearOF), their reports; and the calls the screens make.
''' </summary>
Public Module Datos

    Public Const Moneda As String = "EUR"

    Public Function NuevoCodigo(ByVal prefijo As String) As String
        Return prefijo & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
    End Function

    Public Function NuevoID() As Integer
        Using TestSession.EnterCall()
            Return AdminData.GetAutoNumeric()
        End Using
    End Function

    ''' <summary>Inserts a row of an entity with the given column values.</summary>
    Public Sub Insertar(ByVal bo As BusinessHelper, ByVal ParamArray valores() As Object)
        Dim dt As DataTable = bo.AddNew()
        Dim dr As DataRow = dt.NewRow()
        For i As Integer = 0 To valores.Length - 1 Step 2
            dr(CStr(valores(i))) = valores(i + 1)
        Next
        dt.Rows.Add(dr)
        bo.Update(dt)
    End Sub

    ''' <summary>Sets a parameter (tbParametro), adding its row when missing.</summary>
    Public Sub Parametro(ByVal id As String, ByVal valor As String)
        Dim p As New Cyrinex.Expertis.Business.General.Parametro
        Dim dt As DataTable = p.SelOnPrimaryKey(id)
        If dt.Rows.Count = 0 Then
            dt = p.AddNew()
            dt.Rows.Add(dt.NewRow())
            dt.Rows(0)("IDParametro") = id
        End If
        dt.Rows(0)("Valor") = valor
        p.Update(dt)
    End Sub

    ''' <summary>Runs the action with a parameter set to a value, and gives the parameter back its value (or none) after it.</summary>
    Public Sub ConParametro(ByVal id As String, ByVal valor As String, ByVal accion As Action)
        Dim p As New Cyrinex.Expertis.Business.General.Parametro
        Dim antes As Object = p.ObtenerPredeterminado(id)
        Parametro(id, valor)
        Try
            accion()
        Finally
            If antes Is Nothing Then
                p.Delete(p.SelOnPrimaryKey(id))
            Else
                Parametro(id, CStr(antes))
            End If
        End Try
    End Sub

    ''' <summary>The currency EUR (2 decimals, rates 1) as the internal currencies A and B.</summary>
    Public Sub MonedaInterna()
        If New Cyrinex.Expertis.Business.General.Moneda().SelOnPrimaryKey(Moneda).Rows.Count = 0 Then
            Insertar(New Cyrinex.Expertis.Business.General.Moneda(), "IDMoneda", Moneda, "DescMoneda", "Euro", "CambioA", 1, "CambioB", 1, "NDecimalesImp", 2, "NDecimalesPrec", 4)
        End If
        Parametro("MONINTA", Moneda)
        Parametro("MONINTB", Moneda)
        Parametro("MONPRED", Moneda)
    End Sub

    Public Function Almacen() As String
        Dim id As String = NuevoCodigo("W")
        Insertar(New Cyrinex.Expertis.Business.Negocio.Almacen(), "IDAlmacen", id, "DescAlmacen", "Almacén " & id)
        Return id
    End Function

    ''' <summary>An article bought and kept in the warehouse with the given stock, at the standard price.</summary>
    Public Function Componente(ByVal almacen As String, ByVal stock As Double, ByVal precio As Double) As String
        Dim id As String = NuevoCodigo("C")
        Insertar(New Articulo(), "IDArticulo", id, "DescArticulo", "Componente " & id, "IDUDInterna", "UD", "PrecioEstandarA", precio)
        Insertar(New ArticuloAlmacen(), "IDArticulo", id, "IDAlmacen", almacen, "StockFisico", stock, "Predeterminado", True)
        Return id
    End Function

    Public Function Stock(ByVal articulo As String, ByVal almacen As String) As Double
        Dim dt As DataTable = New ArticuloAlmacen().SelOnPrimaryKey(articulo, almacen)
        If dt.Rows.Count = 0 Then Return 0
        Return Nz(dt.Rows(0)("StockFisico"), 0)
    End Function

    ''' <summary>A work centre with its hourly rates of execution, preparation and labour.</summary>
    Public Function Centro(Optional ByVal tasaEjecucion As Double = 30, Optional ByVal tasaPreparacion As Double = 0, Optional ByVal tasaManoObra As Double = 0) As String
        Dim id As String = NuevoCodigo("T")
        Insertar(New Centro(), "IDCentro", id, "DescCentro", "Centro " & id, "TasaEjecucionA", tasaEjecucion, _
                 "TasaPreparacionA", tasaPreparacion, "TasaManoObraA", tasaManoObra)
        Return id
    End Function

    ''' <summary>The operation of the routes' master (tbMaestroOperacion), made once.</summary>
    Public Function Operacion() As String
        Const id As String = "OPPROD"
        If New Operacion().SelOnPrimaryKey(id).Rows.Count = 0 Then Insertar(New Operacion(), "IDOperacion", id, "DescOperacion", "Operación de producción")
        Return id
    End Function

    ''' <summary>
    ''' An article made in the factory, kept in the warehouse (its default one) with no stock, its
    ''' material leaving and its goods entering as ParamMaterial and ParamTerminado say; its main
    ''' structure E1 takes the components given (pairs of component and quantity per unit, a waste %
    ''' Merma for all) and its main route R1 one operation per centre given, each of TiempoEjecUnit
    ''' minutes a unit, in sequences 10, 20, ...
    ''' </summary>
    Public Function ArticuloFabricado(ByVal almacen As String, ByVal paramMaterial As enumofParametrosSalida, ByVal paramTerminado As enumofParametrosEntrada, _
                                      ByVal merma As Double, ByVal componentes() As Object, ByVal centros() As String, Optional ByVal minutos As Double = 6) As String
        Dim id As String = NuevoCodigo("F")
        Insertar(New Articulo(), "IDArticulo", id, "DescArticulo", "Fabricado " & id, "IDUDInterna", "UD", "Fabrica", True, _
                 "ParamMaterial", CInt(paramMaterial), "ParamTerminado", CInt(paramTerminado), "PrecioEstandarA", 50)
        Insertar(New ArticuloAlmacen(), "IDArticulo", id, "IDAlmacen", almacen, "StockFisico", 0, "Predeterminado", True)
        For i As Integer = 0 To componentes.Length - 1 Step 2
            Insertar(New Estructura(), "IDEstrComp", NuevoID(), "IDArticulo", id, "IDEstructura", "E1", "IDComponente", componentes(i), _
                     "Cantidad", componentes(i + 1), "Merma", merma, "Secuencia", 10, "Factor", 1, "CantidadProduccion", 1)
            Insertar(New ArticuloEstructura(), "IDArticulo", id, "IDComponente", componentes(i), "Cantidad", componentes(i + 1), "IDEstructura", "E1", "Principal", True)
        Next
        Insertar(New ArticuloRuta(), "IDArticulo", id, "IDRuta", "R1", "DescRuta", "Ruta principal", "Principal", True)
        Dim secuencia As Integer = 10
        For Each c As String In centros
            Insertar(New Ruta(), "IDRutaOp", NuevoID(), "IDArticulo", id, "IDRuta", "R1", "Secuencia", secuencia, "TipoOperacion", CInt(enumtrTipoOperacion.trOperacion), _
                     "IDOperacion", Operacion(), "DescOperacion", "Operación " & secuencia, "IDCentro", c, "TiempoEjecUnit", minutos, _
                     "UdTiempoEjec", CInt(enumstdUdTiempo.Minutos), "TiempoPrep", 0, "UdTiempoPrep", CInt(enumstdUdTiempo.Minutos), "ControlProduccion", True)
            secuencia += 10
        Next
        Return id
    End Function

    ''' <summary>
    ''' The work orders the order creation (PrcCrearOF, as the planning and the order screens run it)
    ''' makes of one demand: the article in the warehouse, the quantity, the dates, and its origin (kind,
    ''' document number and line). The log of the run.
    ''' </summary>
    Public Function CrearOF(ByVal articulo As String, ByVal almacen As String, ByVal cantidad As Double, ByVal origen As Integer, _
                            ByVal norigen As String, Optional ByVal idLineaOrigen As Integer = 0) As LogProcess
        Dim dtFab As New DataTable
        dtFab.Columns.Add("IdArticulo", GetType(String))
        dtFab.Columns.Add("IdAlmacen", GetType(String))
        dtFab.Columns.Add("QAFabricar", GetType(Double))
        dtFab.Columns.Add("FechaInicio", GetType(Date))
        dtFab.Columns.Add("FechaFin", GetType(Date))
        dtFab.Columns.Add("Prioridad", GetType(Integer))
        dtFab.Columns.Add("Enlace", GetType(Integer))
        dtFab.Columns.Add("Origen", GetType(Integer))
        dtFab.Rows.Add(articulo, almacen, cantidad, Today, Today.AddDays(5), 0, 1, origen)
        Dim dtOrig As New DataTable
        dtOrig.Columns.Add("Origen", GetType(Integer))
        dtOrig.Columns.Add("IDLineaOrigen", GetType(Integer))
        dtOrig.Columns.Add("IDOrigen", GetType(String))
        dtOrig.Columns.Add("NOrigen", GetType(String))
        dtOrig.Columns.Add("Enlace", GetType(Integer))
        dtOrig.Columns.Add("QAFabricar", GetType(Double))
        dtOrig.Rows.Add(origen, idLineaOrigen, norigen, norigen, 1, cantidad)
        Dim data As New DataPrcCrearOF
        data.DtNuevaOF = dtFab
        data.DtNuevaOFOrigen = dtOrig
        data.AgruparPorArticuloAlmacen = False
        Return New DataEngine().RunProcess(GetType(PrcCrearOF), data)
    End Function

    ''' <summary>The order the log made (its first created element).</summary>
    Public Function OrdenCreada(ByVal log As LogProcess) As DataRow
        If log.Errors IsNot Nothing AndAlso log.Errors.Length > 0 Then Assert.Fail("The order was not made: " & log.Errors(0).MessageError)
        Assert.AreEqual(1, log.CreatedElements.Length, "one order made")
        Return New OrdenFabricacion().SelOnPrimaryKey(log.CreatedElements(0).IDElement).Rows(0)
    End Function

    Public Function LeerOrden(ByVal idOrden As Integer) As DataRow
        Return New OrdenFabricacion().SelOnPrimaryKey(idOrden).Rows(0)
    End Function

    Public Function Materiales(ByVal idOrden As Integer) As DataTable
        Return New OrdenEstructura().Filter(New NumberFilterItem("IDOrden", idOrden), "IDComponente")
    End Function

    Public Function Operaciones(ByVal idOrden As Integer) As DataTable
        Return New OrdenRuta().Filter(New NumberFilterItem("IDOrden", idOrden), "Secuencia")
    End Function

    ''' <summary>
    ''' A production report of the order's operation (by its sequence) on a date, with the good and
    ''' rejected parts, posted as the reports' screens and the shop-floor terminal post it (the new row
    ''' saved, then OFControl.ControlProduccion). The report's id.
    ''' </summary>
    Public Function Parte(ByVal idOrden As Integer, ByVal secuencia As Integer, ByVal buenas As Double, Optional ByVal rechazadas As Double = 0) As Integer
        Dim o As DataRow = LeerOrden(idOrden)
        Dim op As DataRow = Operaciones(idOrden).Select("Secuencia = " & secuencia)(0)
        Dim bo As New OFControl
        Dim dt As DataTable = bo.AddNew()
        Dim dr As DataRow = dt.NewRow()
        Dim id As Integer = NuevoID()
        dr("IDOFControl") = id
        dr("IDOrden") = idOrden
        dr("NOrden") = o("NOrden")
        dr("IDOrdenRuta") = op("IDOrdenRuta")
        dr("Secuencia") = secuencia
        dr("IDArticulo") = o("IDArticulo")
        dr("IDCentro") = op("IDCentro")
        dr("IDOperacion") = op("IDOperacion")
        dr("FechaInicio") = Today
        dr("FechaFin") = Today
        dr("QBuena") = buenas
        dr("QBuenaUDProduccion") = buenas
        dr("QRechazada") = rechazadas
        dr("QRechazadaUDProduccion") = rechazadas
        dr("QDudosa") = 0
        dr("QDudosaUDProduccion") = 0
        dr("ControlOFCompleta") = False
        dt.Rows.Add(dr)
        bo.ControlProduccion(dr)
        Return id
    End Function

    ''' <summary>A centre's working days from a date on, each with the shift (made once) of 8:00 to 16:00.</summary>
    Public Sub CalendarioCentro(ByVal centro As String, ByVal desde As Date, ByVal dias As Integer, Optional ByVal factor As Double = 1)
        Dim turno As String = "T0816"
        If New TipoTurnoLinea().Filter(New StringFilterItem("IDTipoTurno", turno)).Rows.Count = 0 Then
            Using TestSession.EnterCall()
                AdminData.Execute("INSERT INTO tbTipoTurno (IDTipoTurno, DescTipoTurno) VALUES ('T0816', 'De 8 a 16')", ExecuteCommand.NonQuery)
                AdminData.Execute("INSERT INTO tbTipoTurnoLinea (IDTipoTurno, Inicio, Fin, Duracion) VALUES ('T0816', '1900-01-01 08:00', '1900-01-01 16:00', 8)", ExecuteCommand.NonQuery)
            End Using
        End If
        For i As Integer = 0 To dias - 1
            Using TestSession.EnterCall()
                AdminData.Execute(String.Format("INSERT INTO tbCalendarioCentro (IDCentro, Fecha, TipoDia, IDTipoTurno, Factor) VALUES ('{0}', '{1:yyyy-MM-dd}', 0, '{2}', {3})", _
                                                centro, desde.AddDays(i), turno, factor.ToString(System.Globalization.CultureInfo.InvariantCulture)), ExecuteCommand.NonQuery)
            End Using
        Next
    End Sub

    ''' <summary>Runs a task as the screens do (ExpertisApp.ExecuteTask: DataEngine.ExecuteTask).</summary>
    Public Function Tarea(ByVal tipo As Type, ByVal metodo As String, ByVal data As Object) As Object
        Dim engine As New DataEngine
        Return engine.ExecuteTask(tipo, metodo, data)
    End Function

    ''' <summary>The message of an error, through the wrappers remoting and reflection put around it.</summary>
    Public Function Mensaje(ByVal ex As Exception) As String
        Dim s As String = String.Empty
        While ex IsNot Nothing
            s &= ex.Message & " | "
            ex = ex.InnerException
        End While
        Return s
    End Function

End Module
