''' <summary>A deposit a proposal starts from: the deposit, its wine, and whether it is the operation's origin (else its destination).</summary>
<Serializable()> Public Class DatosDeposito
    Public IDDeposito As String
    Public IDVino As Guid
    Public Origen As Boolean
    Public Sub New(ByVal IDDeposito As String, ByVal IDVino As Guid, ByVal Origen As Boolean)
        Me.IDDeposito = IDDeposito
        Me.IDVino = IDVino
        Me.Origen = Origen
    End Sub
End Class

''' <summary>One operation to propose from deposits: its type, its date and its deposits.</summary>
<Serializable()> Public Class DataPropuestaDatosDepositos
    Public IDTipoOperacion As String
    Public Fecha As Date
    Public Depositos As List(Of DatosDeposito)
    Public Sub New(ByVal IDTipoOperacion As String, ByVal Fecha As Date, ByVal Depositos As List(Of DatosDeposito))
        Me.IDTipoOperacion = IDTipoOperacion
        Me.Fecha = Fecha
        Me.Depositos = Depositos
    End Sub
End Class

''' <summary>
''' What a proposal of operations starts from (OrigenPropuesta): deposits of the diagram
''' (DatosDepositos, one operation each), or planned operations (NOperacionesPlan) to confirm as real
''' ones. Clase: the kind of operation proposed from deposits (Planificada: a planned one; else a real
''' one). Imputar: the destination lines take the costs and analyses of the operation type. Guardar:
''' the operations proposed are saved; else they are only returned.
''' </summary>
<Serializable()> Public Class DataPrcPropuestaOperacion
    Public Clase As enumBdgOrigenOperacion
    Public OrigenPropuesta As OrigenOperacion
    Public DatosDepositos As List(Of DataPropuestaDatosDepositos)
    Public NOperacionesPlan As List(Of String)
    Public Imputar As Boolean
    Public Guardar As Boolean

    Public Sub New(ByVal Clase As enumBdgOrigenOperacion, ByVal OrigenPropuesta As OrigenOperacion, ByVal DatosDepositos As List(Of DataPropuestaDatosDepositos), ByVal Imputar As Boolean, ByVal Guardar As Boolean)
        Me.New(Clase, OrigenPropuesta, Imputar, Guardar)
        Me.DatosDepositos = DatosDepositos
    End Sub

    Public Sub New(ByVal Clase As enumBdgOrigenOperacion, ByVal OrigenPropuesta As OrigenOperacion, ByVal NOperacionesPlan As List(Of String), ByVal Imputar As Boolean, ByVal Guardar As Boolean)
        Me.New(Clase, OrigenPropuesta, Imputar, Guardar)
        Me.NOperacionesPlan = NOperacionesPlan
    End Sub

    Protected Sub New(ByVal Clase As enumBdgOrigenOperacion, ByVal OrigenPropuesta As OrigenOperacion, ByVal Imputar As Boolean, ByVal Guardar As Boolean)
        Me.Clase = Clase
        Me.OrigenPropuesta = OrigenPropuesta
        Me.Imputar = Imputar
        Me.Guardar = Guardar
    End Sub
End Class

''' <summary>
''' A proposal of real operations from work orders (IDOrden and the quantity of each to make), of one
''' operation type, at a date: each order's item with its lot and deposit is the destination, its
''' wines with a lot and deposit the origins (BdgGeneral.DatosOfParaOperacion).
''' </summary>
<Serializable()> Public Class DataPrcPropuestaOperacionOFs
    Inherits DataPrcPropuestaOperacion
    Public Cantidades As Dictionary(Of Integer, Double)
    Public IDTipoOperacion As String
    Public Fecha As Date
    Public Sub New(ByVal Clase As enumBdgOrigenOperacion, ByVal OrigenPropuesta As OrigenOperacion, ByVal Cantidades As Dictionary(Of Integer, Double), ByVal IDTipoOperacion As String, ByVal Fecha As Date, ByVal Imputar As Boolean, ByVal Guardar As Boolean)
        MyBase.New(Clase, OrigenPropuesta, Imputar, Guardar)
        Me.Cantidades = Cantidades
        Me.IDTipoOperacion = IDTipoOperacion
        Me.Fecha = Fecha
    End Sub
End Class

''' <summary>One operation proposed: its header and the tables of its lines, as the operation control shows them.</summary>
<Serializable()> Public Class DataPrcPropuestaOperacionResult
    Public OperacionCabecera As DataTable
    Public OperacionVinoOrigen As DataTable
    Public OperacionVinoDestino As DataTable
    Public OperacionMaterial As DataTable
    Public OperacionMaterialLotes As DataTable
    Public OperacionMOD As DataTable
    Public OperacionCentro As DataTable
    Public OperacionVarios As DataTable
    Public OperacionVinoMaterial As DataTable
    Public OperacionVinoMaterialLotes As DataTable
    Public OperacionVinoMOD As DataTable
    Public OperacionVinoCentro As DataTable
    Public OperacionVinoVarios As DataTable
    Public OperacionVinoAnalisis As DataTable
    Public OperacionVinoAnalisisVariable As DataTable
End Class

''' <summary>The operations proposed (lstPropuestas) and the log of the run (logPropuesta: the operations saved, the errors met).</summary>
<Serializable()> Public Class DataPrcPropuestaOperacionResultLog
    Public logPropuesta As New LogProcess
    Public lstPropuestas As New List(Of DataPrcPropuestaOperacionResult)
End Class

''' <summary>
''' Proposes cellar operations and, when asked (Guardar), saves them through the operation's business
''' (BdgOperacion / the planned operation's), each on its own: one that fails is logged with its error
''' and the others go on. From the diagram's deposits: the origin deposits' wines (all they hold) go
''' to the destination deposits, or, when none is given, stay in their own deposit as the operation's
''' destination. From planned operations: the real operation copies the plan's lines, and the plan,
''' once its real operation is saved, is confirmed. From work orders: see DataPrcPropuestaOperacionOFs.
''' </summary>
Public Class PrcPropuestaOperacion
    Inherits Process(Of DataPrcPropuestaOperacion, DataPrcPropuestaOperacionResultLog)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcPropuestaOperacion, DataPrcPropuestaOperacionResultLog)(AddressOf Proponer)
    End Sub

    ''' <summary>The entity and view names of one kind of operation (real or planned).</summary>
    Private Class Nombres
        Public Plan As Boolean
        Public Operacion, OperacionVino, OperacionMaterial, OperacionMaterialLote, OperacionMOD, OperacionCentro, OperacionVarios As String
        Public OperacionVinoMaterial, OperacionVinoMaterialLote, OperacionVinoMOD, OperacionVinoCentro, OperacionVinoVarios As String
        Public OperacionVinoAnalisis, OperacionVinoVariable As String
        Public VOrigen, VDestino, VMaterial, VMaterialLote, VMOD, VCentro, VVarios As String
        Public VVinoMaterial, VVinoMaterialLote, VVinoMOD, VVinoCentro, VVinoVarios, VVinoAnalisis, VVinoVariable As String
        ''' <summary>The header's number and the destination line's id.</summary>
        Public CampoNOperacion, CampoIDLinea As String

        Public Shared Function De(ByVal Plan As Boolean) As Nombres
            Dim n As New Nombres
            n.Plan = Plan
            If Plan Then
                n.Operacion = OPERACION_PREVISTA.Operacion : n.OperacionVino = OPERACION_PREVISTA.OperacionVino
                n.OperacionMaterial = OPERACION_PREVISTA.OperacionMaterial : n.OperacionMaterialLote = OPERACION_PREVISTA.OperacionMaterialLote
                n.OperacionMOD = OPERACION_PREVISTA.OperacionMOD : n.OperacionCentro = OPERACION_PREVISTA.OperacionCentro
                n.OperacionVarios = OPERACION_PREVISTA.OperacionVarios
                n.OperacionVinoMaterial = OPERACION_PREVISTA.OperacionVinoMaterial : n.OperacionVinoMaterialLote = OPERACION_PREVISTA.OperacionVinoMaterialLote
                n.OperacionVinoMOD = OPERACION_PREVISTA.OperacionVinoMOD : n.OperacionVinoCentro = OPERACION_PREVISTA.OperacionVinoCentro
                n.OperacionVinoVarios = OPERACION_PREVISTA.OperacionVinoVarios
                n.VOrigen = OPERACION_PREVISTA.View_OperacionVinoOrigen : n.VDestino = OPERACION_PREVISTA.View_OperacionVinoDestino
                n.VMaterial = OPERACION_PREVISTA.View_OperacionMaterial : n.VMaterialLote = OPERACION_PREVISTA.View_OperacionMaterialLote
                n.VMOD = OPERACION_PREVISTA.View_OperacionMOD : n.VCentro = OPERACION_PREVISTA.View_OperacionCentro
                n.VVarios = OPERACION_PREVISTA.View_OperacionVarios
                n.VVinoMaterial = OPERACION_PREVISTA.View_OperacionVinoMaterial : n.VVinoMaterialLote = OPERACION_PREVISTA.View_OperacionVinoMaterialLote
                n.VVinoMOD = OPERACION_PREVISTA.View_OperacionVinoMOD : n.VVinoCentro = OPERACION_PREVISTA.View_OperacionVinoCentro
                n.VVinoVarios = OPERACION_PREVISTA.View_OperacionVinoVarios
                n.CampoNOperacion = "NOperacionPlan" : n.CampoIDLinea = "IDLineaOperacionVinoPlan"
            Else
                n.Operacion = OPERACION_REAL.Operacion : n.OperacionVino = OPERACION_REAL.OperacionVino
                n.OperacionMaterial = OPERACION_REAL.OperacionMaterial : n.OperacionMaterialLote = OPERACION_REAL.OperacionMaterialLote
                n.OperacionMOD = OPERACION_REAL.OperacionMOD : n.OperacionCentro = OPERACION_REAL.OperacionCentro
                n.OperacionVarios = OPERACION_REAL.OperacionVarios
                n.OperacionVinoMaterial = OPERACION_REAL.OperacionVinoMaterial : n.OperacionVinoMaterialLote = OPERACION_REAL.OperacionVinoMaterialLote
                n.OperacionVinoMOD = OPERACION_REAL.OperacionVinoMOD : n.OperacionVinoCentro = OPERACION_REAL.OperacionVinoCentro
                n.OperacionVinoVarios = OPERACION_REAL.OperacionVinoVarios
                n.OperacionVinoAnalisis = OPERACION_REAL.OperacionVinoAnalisis : n.OperacionVinoVariable = OPERACION_REAL.OperacionVinoVariable
                n.VOrigen = OPERACION_REAL.View_OperacionVinoOrigen : n.VDestino = OPERACION_REAL.View_OperacionVinoDestino
                n.VMaterial = OPERACION_REAL.View_OperacionMaterial : n.VMaterialLote = OPERACION_REAL.View_OperacionMaterialLote
                n.VMOD = OPERACION_REAL.View_OperacionMOD : n.VCentro = OPERACION_REAL.View_OperacionCentro
                n.VVarios = OPERACION_REAL.View_OperacionVarios
                n.VVinoMaterial = OPERACION_REAL.View_OperacionVinoMaterial : n.VVinoMaterialLote = OPERACION_REAL.View_OperacionVinoMaterialLote
                n.VVinoMOD = OPERACION_REAL.View_OperacionVinoMOD : n.VVinoCentro = OPERACION_REAL.View_OperacionVinoCentro
                n.VVinoVarios = OPERACION_REAL.View_OperacionVinoVarios
                n.VVinoAnalisis = OPERACION_REAL.View_OperacionVinoAnalisis : n.VVinoVariable = OPERACION_REAL.View_OperacionVinoVariable
                n.CampoNOperacion = "NOperacion" : n.CampoIDLinea = "IDVino"
            End If
            Return n
        End Function
    End Class

    <Task()> Public Shared Function Proponer(ByVal data As DataPrcPropuestaOperacion, ByVal services As ServiceProvider) As DataPrcPropuestaOperacionResultLog
        Dim rslt As New DataPrcPropuestaOperacionResultLog
        If TypeOf data Is DataPrcPropuestaOperacionOFs Then
            Dim ofs As DataPrcPropuestaOperacionOFs = CType(data, DataPrcPropuestaOperacionOFs)
            If Not ofs.Cantidades Is Nothing Then
                For Each kv As KeyValuePair(Of Integer, Double) In ofs.Cantidades
                    Dim IDOrden As Integer = kv.Key
                    Dim Cantidad As Double = kv.Value
                    ProponerUna(rslt, data, CStr(IDOrden), Function() PropuestaOF(ofs, IDOrden, Cantidad, services), False, Nothing, services)
                Next
            End If
        ElseIf Not data.DatosDepositos Is Nothing Then
            Dim Plan As Boolean = (data.Clase = enumBdgOrigenOperacion.Planificada)
            For Each d As DataPropuestaDatosDepositos In data.DatosDepositos
                Dim datos As DataPropuestaDatosDepositos = d
                ProponerUna(rslt, data, datos.IDTipoOperacion, Function() PropuestaDepositos(datos, Plan, data.Imputar, services), Plan, Nothing, services)
            Next
        ElseIf Not data.NOperacionesPlan Is Nothing Then
            For Each n As String In data.NOperacionesPlan
                Dim NOperacionPlan As String = n
                ProponerUna(rslt, data, NOperacionPlan, Function() PropuestaPlan(NOperacionPlan, services), False, NOperacionPlan, services)
            Next
        End If
        Return rslt
    End Function

    ''' <summary>One proposal: made, and saved when asked; its error goes to the log under the element it was made from.</summary>
    Private Shared Sub ProponerUna(ByVal rslt As DataPrcPropuestaOperacionResultLog, ByVal data As DataPrcPropuestaOperacion, ByVal Elemento As String, _
                                   ByVal proponer As Func(Of DataPrcPropuestaOperacionResult), ByVal Plan As Boolean, ByVal NOperacionPlan As String, ByVal services As ServiceProvider)
        Try
            Dim p As DataPrcPropuestaOperacionResult = proponer()
            rslt.lstPropuestas.Add(p)
            If data.Guardar Then
                Dim NOperacion As String = Guardar(p, Nombres.De(Plan), services)
                If Length(NOperacionPlan) > 0 Then ConfirmarPlan(NOperacionPlan, NOperacion, services)
                rslt.logPropuesta.AddCreatedElement(NOperacion, NOperacion)
            End If
        Catch ex As Exception
            rslt.logPropuesta.AddError(Elemento, ex.Message)
        End Try
    End Sub

#Region "Propuestas"

    ''' <summary>An operation of the type from the deposits (see the class).</summary>
    Private Shared Function PropuestaDepositos(ByVal datos As DataPropuestaDatosDepositos, ByVal Plan As Boolean, ByVal Imputar As Boolean, ByVal services As ServiceProvider) As DataPrcPropuestaOperacionResult
        Dim n As Nombres = Nombres.De(Plan)
        Dim p As DataPrcPropuestaOperacionResult = PropuestaVacia(n)
        Dim drCab As DataRow = Cabecera(p, n, datos.IDTipoOperacion, datos.Fecha)

        Dim lstOrigen As New List(Of DatosDeposito)
        Dim lstDestino As New List(Of DatosDeposito)
        If Not datos.Depositos Is Nothing Then
            For Each d As DatosDeposito In datos.Depositos
                If d.Origen Then lstOrigen.Add(d) Else lstDestino.Add(d)
            Next
        End If
        If lstOrigen.Count = 0 Then ApplicationService.GenerateError("No hay depósito de origen para la operación.")

        Dim dblTotal As Double
        Dim drPrimerOrigen As DataRow = Nothing
        For Each d As DatosDeposito In lstOrigen
            Dim drVino As DataRow = VinoDeposito(d.IDDeposito, d.IDVino)
            Dim dr As DataRow = p.OperacionVinoOrigen.NewRow
            Asignar(dr, n.CampoNOperacion, drCab(n.CampoNOperacion))
            Asignar(dr, "IDLineaOperacionVino", Guid.NewGuid)
            Asignar(dr, "IDLineaOperacionVinoPlan", Guid.NewGuid)
            Asignar(dr, "Destino", False)
            Asignar(dr, "IDDeposito", d.IDDeposito)
            Asignar(dr, "IDVino", drVino("IDVino"))
            CopiarVino(dr, drVino)
            p.OperacionVinoOrigen.Rows.Add(dr)
            dblTotal += Nz(drVino("Cantidad"), 0)
            If drPrimerOrigen Is Nothing Then drPrimerOrigen = drVino
        Next

        ' Without destination deposits the wine stays in its own deposit.
        If lstDestino.Count = 0 Then lstDestino.AddRange(lstOrigen)
        Dim strEstado As String = BdgGeneral.GetOperacionEstadoVino(New BdgGeneral.DataGetOperacionEstadoVino(datos.IDTipoOperacion, p.OperacionVinoOrigen), services)
        Dim lstLineas As New List(Of BdgGeneral.StDestino)
        For Each d As DatosDeposito In lstDestino
            Dim dr As DataRow = p.OperacionVinoDestino.NewRow
            Dim ID As Guid = Guid.NewGuid
            Asignar(dr, n.CampoNOperacion, drCab(n.CampoNOperacion))
            Asignar(dr, "IDLineaOperacionVino", Guid.NewGuid)
            Asignar(dr, n.CampoIDLinea, ID)
            Asignar(dr, "Destino", True)
            Asignar(dr, "IDDeposito", d.IDDeposito)
            CopiarVino(dr, drPrimerOrigen)
            Asignar(dr, "Cantidad", dblTotal / lstDestino.Count)
            Asignar(dr, "IDEstadoVino", strEstado)
            p.OperacionVinoDestino.Rows.Add(dr)
            lstLineas.Add(New BdgGeneral.StDestino(ID, drPrimerOrigen("IDArticulo") & String.Empty, String.Empty, dblTotal / lstDestino.Count, dblTotal / lstDestino.Count))
        Next

        If Imputar Then Imputaciones(p, n, drCab, lstLineas, 0, 0, services)
        Return p
    End Function

    ''' <summary>A real operation of the type that makes the quantity of the work order (BdgGeneral.DatosOfParaOperacion).</summary>
    Private Shared Function PropuestaOF(ByVal data As DataPrcPropuestaOperacionOFs, ByVal IDOrden As Integer, ByVal Cantidad As Double, ByVal services As ServiceProvider) As DataPrcPropuestaOperacionResult
        Dim n As Nombres = Nombres.De(False)
        Dim p As DataPrcPropuestaOperacionResult = PropuestaVacia(n)
        Dim drCab As DataRow = Cabecera(p, n, data.IDTipoOperacion, data.Fecha)
        Asignar(drCab, "IDOrden", IDOrden)

        Dim datos As DataDatosOfParaOperacion = BdgGeneral.DatosOfParaOperacion(New DataDatosOfParaOperacion(IDOrden, Cantidad), services)
        If datos.dtDestino.Rows.Count = 0 Then ApplicationService.GenerateError("La Orden de Fabricación | no existe.", IDOrden)
        For Each drO As DataRow In datos.dtOrigen.Rows
            If Length(drO("IDVino")) = 0 Then ApplicationService.GenerateError("No hay vino del lote | en el depósito |.", drO("Lote"), drO("Ubicacion"))
            Dim drVino As DataRow = VinoDeposito(CStr(drO("Ubicacion")), CType(drO("IDVino"), Guid))
            Dim dr As DataRow = p.OperacionVinoOrigen.NewRow
            Asignar(dr, "IDLineaOperacionVino", Guid.NewGuid)
            Asignar(dr, "Destino", False)
            Asignar(dr, "IDDeposito", drO("Ubicacion"))
            Asignar(dr, "IDVino", drO("IDVino"))
            CopiarVino(dr, drVino)
            Asignar(dr, "Cantidad", drO("Cantidad"))
            p.OperacionVinoOrigen.Rows.Add(dr)
        Next
        Dim lstLineas As New List(Of BdgGeneral.StDestino)
        For Each drD As DataRow In datos.dtDestino.Rows
            If Length(drD("Lote")) = 0 OrElse Length(drD("IDUbicacion")) = 0 Then ApplicationService.GenerateError("La Orden de Fabricación | no tiene Lote y Depósito de destino.", IDOrden)
            Dim ID As Guid = Guid.NewGuid
            Dim dr As DataRow = p.OperacionVinoDestino.NewRow
            Asignar(dr, "IDLineaOperacionVino", Guid.NewGuid)
            Asignar(dr, "IDVino", ID)
            Asignar(dr, "Destino", True)
            Asignar(dr, "IDDeposito", drD("IDUbicacion"))
            Asignar(dr, "IDArticulo", drD("IDArticulo"))
            Asignar(dr, "DescArticulo", drD("DescArticulo"))
            Asignar(dr, "IDUDMedida", drD("IDUdInterna"))
            Asignar(dr, "Lote", drD("Lote"))
            Asignar(dr, "Cantidad", Cantidad)
            Asignar(dr, "IDOrden", IDOrden)
            p.OperacionVinoDestino.Rows.Add(dr)
            lstLineas.Add(New BdgGeneral.StDestino(ID, drD("IDArticulo") & String.Empty, String.Empty, Cantidad, Cantidad))
        Next
        If data.Imputar Then Imputaciones(p, n, drCab, lstLineas, IDOrden, Cantidad, services)
        Return p
    End Function

    ''' <summary>The real operation of a planned one: its header and lines copied column by column, tied to the plan (NOperacionPlan).</summary>
    Private Shared Function PropuestaPlan(ByVal NOperacionPlan As String, ByVal services As ServiceProvider) As DataPrcPropuestaOperacionResult
        Dim np As Nombres = Nombres.De(True)
        Dim n As Nombres = Nombres.De(False)
        Dim dtPlan As DataTable = BusinessHelper.CreateBusinessObject(np.Operacion).SelOnPrimaryKey(NOperacionPlan)
        If dtPlan.Rows.Count = 0 Then ApplicationService.GenerateError("La Operación Planificada | no existe.", NOperacionPlan)
        If dtPlan.Columns.Contains("Estado") AndAlso Nz(dtPlan.Rows(0)("Estado"), 0) = CInt(BdgEstadoOperacionPlan.Confirmado) Then
            ApplicationService.GenerateError("La Operación Planificada | ya está confirmada.", NOperacionPlan)
        End If

        Dim p As DataPrcPropuestaOperacionResult = PropuestaVacia(n)
        Dim drCab As DataRow = Cabecera(p, n, dtPlan.Rows(0)("IDTipoOperacion") & String.Empty, Nz(dtPlan.Rows(0)("Fecha"), Today))
        CopiarFila(dtPlan.Rows(0), drCab, n.CampoNOperacion)
        Asignar(drCab, "NOperacionPlan", NOperacionPlan)

        Dim f As New FilterItem("NOperacionPlan", FilterOperator.Equal, NOperacionPlan)
        Dim de As New DataEngine
        ' The plan's destination lines get the real ids their costs hang from.
        Dim dicIDs As New Dictionary(Of Object, Object)
        CopiarTabla(de.Filter(np.VOrigen, f), p.OperacionVinoOrigen, drCab, n, Nothing, "IDLineaOperacionVino")
        For Each drP As DataRow In de.Filter(np.VDestino, f).Rows
            Dim dr As DataRow = p.OperacionVinoDestino.NewRow
            CopiarFila(drP, dr, n.CampoNOperacion)
            Asignar(dr, n.CampoNOperacion, drCab(n.CampoNOperacion))
            Dim ID As Guid = Guid.NewGuid
            Asignar(dr, "IDLineaOperacionVino", Guid.NewGuid)
            Asignar(dr, "IDVino", ID)
            If drP.Table.Columns.Contains("IDLineaOperacionVinoPlan") AndAlso Length(drP("IDLineaOperacionVinoPlan")) > 0 Then dicIDs(drP("IDLineaOperacionVinoPlan")) = ID
            p.OperacionVinoDestino.Rows.Add(dr)
        Next
        CopiarTabla(de.Filter(np.VMaterial, f), p.OperacionMaterial, drCab, n, Nothing, "IDOperacionMaterial")
        CopiarTabla(de.Filter(np.VMOD, f), p.OperacionMOD, drCab, n, Nothing, "IDOperacionMOD")
        CopiarTabla(de.Filter(np.VCentro, f), p.OperacionCentro, drCab, n, Nothing, "IDOperacionCentro")
        CopiarTabla(de.Filter(np.VVarios, f), p.OperacionVarios, drCab, n, Nothing, "IDOperacionVarios")
        CopiarTabla(de.Filter(np.VVinoMaterial, f), p.OperacionVinoMaterial, drCab, n, dicIDs, "IDVinoMaterial")
        CopiarTabla(de.Filter(np.VVinoMOD, f), p.OperacionVinoMOD, drCab, n, dicIDs, "IDVinoMOD")
        CopiarTabla(de.Filter(np.VVinoCentro, f), p.OperacionVinoCentro, drCab, n, dicIDs, "IDVinoCentro")
        CopiarTabla(de.Filter(np.VVinoVarios, f), p.OperacionVinoVarios, drCab, n, dicIDs, "IDVinoVarios")
        Return p
    End Function

#End Region

#Region "Guardar"

    ''' <summary>
    ''' Saves the proposal as the operation screens save theirs (DataEngine.Update, in one transaction):
    ''' the header through its operation's business, which sees the lines in the package, then each
    ''' line table through its own entity, its rows tied to the header by the operation's number.
    ''' Returns the operation's number.
    ''' </summary>
    Private Shared Function Guardar(ByVal p As DataPrcPropuestaOperacionResult, ByVal n As Nombres, ByVal services As ServiceProvider) As String
        Dim ud As New UpdateData
        ud.EntityName = n.Operacion
        ud.Data = p.OperacionCabecera
        ud.CreateTransaction = True
        AddSiFilas(ud, n, n.OperacionVino, p.OperacionVinoOrigen)
        AddSiFilas(ud, n, n.OperacionVino, p.OperacionVinoDestino)
        AddSiFilas(ud, n, n.OperacionMaterial, p.OperacionMaterial)
        AddSiFilas(ud, n, n.OperacionMaterialLote, p.OperacionMaterialLotes)
        AddSiFilas(ud, n, n.OperacionMOD, p.OperacionMOD)
        AddSiFilas(ud, n, n.OperacionCentro, p.OperacionCentro)
        AddSiFilas(ud, n, n.OperacionVarios, p.OperacionVarios)
        AddSiFilas(ud, n, n.OperacionVinoMaterial, p.OperacionVinoMaterial)
        AddSiFilas(ud, n, n.OperacionVinoMaterialLote, p.OperacionVinoMaterialLotes)
        AddSiFilas(ud, n, n.OperacionVinoMOD, p.OperacionVinoMOD)
        AddSiFilas(ud, n, n.OperacionVinoCentro, p.OperacionVinoCentro)
        AddSiFilas(ud, n, n.OperacionVinoVarios, p.OperacionVinoVarios)
        If Not n.Plan Then
            AddSiFilas(ud, n, n.OperacionVinoAnalisis, p.OperacionVinoAnalisis)
            AddSiFilas(ud, n, n.OperacionVinoVariable, p.OperacionVinoAnalisisVariable)
        End If
        Call New DataEngine().Update(ud, Nothing)
        Return ud.Data.Rows(0)(n.CampoNOperacion) & String.Empty
    End Function

    Private Shared Sub AddSiFilas(ByVal ud As UpdateData, ByVal n As Nombres, ByVal Entidad As String, ByVal dt As DataTable)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub
        Dim campos() As String = New String() {n.CampoNOperacion}
        ud.UpdateDataInfo.Add(New UpdatedData(Entidad, Entidad, campos, campos, dt))
    End Sub

    ''' <summary>The plan, once its real operation is saved, is confirmed and tied to it.</summary>
    Private Shared Sub ConfirmarPlan(ByVal NOperacionPlan As String, ByVal NOperacion As String, ByVal services As ServiceProvider)
        Dim bo As BusinessHelper = BusinessHelper.CreateBusinessObject(OPERACION_PREVISTA.Operacion)
        Dim dt As DataTable = bo.SelOnPrimaryKey(NOperacionPlan)
        If dt.Rows.Count = 0 Then Exit Sub
        Asignar(dt.Rows(0), "Estado", CInt(BdgEstadoOperacionPlan.Confirmado))
        Asignar(dt.Rows(0), "NOperacion", NOperacion)
        BusinessHelper.UpdateTable(dt)
    End Sub

#End Region

#Region "Auxiliares"

    ''' <summary>Empty tables of a proposal, with the columns of the views the operation control reads.</summary>
    Private Shared Function PropuestaVacia(ByVal n As Nombres) As DataPrcPropuestaOperacionResult
        Dim de As New DataEngine
        Dim f As New NoRowsFilterItem
        Dim p As New DataPrcPropuestaOperacionResult
        p.OperacionCabecera = BusinessHelper.CreateBusinessObject(n.Operacion).AddNew()
        p.OperacionVinoOrigen = de.Filter(n.VOrigen, f)
        p.OperacionVinoDestino = de.Filter(n.VDestino, f)
        p.OperacionMaterial = de.Filter(n.VMaterial, f)
        p.OperacionMaterialLotes = de.Filter(n.VMaterialLote, f)
        p.OperacionMOD = de.Filter(n.VMOD, f)
        p.OperacionCentro = de.Filter(n.VCentro, f)
        p.OperacionVarios = de.Filter(n.VVarios, f)
        p.OperacionVinoMaterial = de.Filter(n.VVinoMaterial, f)
        p.OperacionVinoMaterialLotes = de.Filter(n.VVinoMaterialLote, f)
        p.OperacionVinoMOD = de.Filter(n.VVinoMOD, f)
        p.OperacionVinoCentro = de.Filter(n.VVinoCentro, f)
        p.OperacionVinoVarios = de.Filter(n.VVinoVarios, f)
        If Not n.Plan Then
            p.OperacionVinoAnalisis = de.Filter(n.VVinoAnalisis, f)
            p.OperacionVinoAnalisisVariable = de.Filter(n.VVinoVariable, f)
        End If
        Return p
    End Function

    ''' <summary>The header of the operation: its type and date, the movement and global imputations of its type (the planned or the real ones).</summary>
    Private Shared Function Cabecera(ByVal p As DataPrcPropuestaOperacionResult, ByVal n As Nombres, ByVal IDTipoOperacion As String, ByVal Fecha As Date) As DataRow
        Dim dtTipo As DataTable = New BdgTipoOperacion().SelOnPrimaryKey(IDTipoOperacion)
        If dtTipo.Rows.Count = 0 Then ApplicationService.GenerateError("El Tipo de Operación | no existe.", IDTipoOperacion)
        Dim drTipo As DataRow = dtTipo.Rows(0)
        Dim dr As DataRow = p.OperacionCabecera.NewRow
        Asignar(dr, "IDTipoOperacion", IDTipoOperacion)
        Asignar(dr, "Fecha", Fecha)
        Asignar(dr, "TipoMovimiento", drTipo("TipoMovimiento"))
        Asignar(dr, "IDAnalisis", drTipo("IDAnalisis"))
        Dim strPrefijo As String = IIf(n.Plan, "ImputacionPrev", "ImputacionReal")
        Dim strGlobal As String = IIf(n.Plan, "ImputacionGlobal", "ImputacionReal")
        For Each s As String In New String() {"Material", "MOD", "Centro", "Varios"}
            Dim strTipo As String = strPrefijo & IIf(s = "MOD", "Mod", s)
            Dim strCab As String = strGlobal & IIf(n.Plan AndAlso s = "Material", "Mat", s)
            Asignar(dr, strCab, drTipo(strTipo))
        Next
        p.OperacionCabecera.Rows.Add(dr)
        Return dr
    End Function

    ''' <summary>The costs and analyses the destination lines take (BdgGeneral.Imputaciones), put in the proposal's tables.</summary>
    Private Shared Sub Imputaciones(ByVal p As DataPrcPropuestaOperacionResult, ByVal n As Nombres, ByVal drCab As DataRow, ByVal lstLineas As List(Of BdgGeneral.StDestino), _
                                    ByVal IDOrden As Integer, ByVal Cantidad As Double, ByVal services As ServiceProvider)
        Dim Si As New BdgGeneral.StImputacion(drCab("IDTipoOperacion") & String.Empty, drCab(n.CampoNOperacion) & String.Empty, enumBdgOrigenOperacion.Ninguna, n.Plan, CDate(drCab("Fecha")))
        Dim strGlobal As String = IIf(n.Plan, "ImputacionGlobal", "ImputacionReal")
        Si.ImputarMaterialesGlobales = Nz(Valor(drCab, strGlobal & IIf(n.Plan, "Mat", "Material")), False)
        Si.ImputarMODGlobales = Nz(Valor(drCab, strGlobal & "MOD"), False)
        Si.ImputarCentrosGlobales = Nz(Valor(drCab, strGlobal & "Centro"), False)
        Si.ImputarVariosGlobales = Nz(Valor(drCab, strGlobal & "Varios"), False)
        Si.IDAnalisis = Valor(drCab, "IDAnalisis") & String.Empty
        Si.IDOrden = IDOrden
        Si.Cantidad = Cantidad
        Si.LineaDestino = lstLineas
        Si = BdgGeneral.Imputaciones(Si, services)
        Importar(Si.DtMateriales, p.OperacionVinoMaterial)
        Importar(Si.DtMOD, p.OperacionVinoMOD)
        Importar(Si.DtCentros, p.OperacionVinoCentro)
        Importar(Si.DtVarios, p.OperacionVinoVarios)
        If Not n.Plan Then
            Importar(Si.DtAnalisis, p.OperacionVinoAnalisis)
            Importar(Si.DtAnalisisVariable, p.OperacionVinoAnalisisVariable)
        End If
    End Sub

    Private Shared Sub Importar(ByVal dtOrigen As DataTable, ByVal dtDestino As DataTable)
        If dtOrigen Is Nothing OrElse dtDestino Is Nothing Then Exit Sub
        For Each dr As DataRow In dtOrigen.Rows
            Dim drN As DataRow = dtDestino.NewRow
            CopiarFila(dr, drN, Nothing)
            dtDestino.Rows.Add(drN)
        Next
    End Sub

    ''' <summary>The wine of the deposit (the one given, else its first), with what it has there.</summary>
    Private Shared Function VinoDeposito(ByVal IDDeposito As String, ByVal IDVino As Guid) As DataRow
        Dim dt As DataTable = BdgGeneral.ObtenerVinoDeposito(IDDeposito)
        For Each dr As DataRow In dt.Rows
            If IDVino = Guid.Empty OrElse CType(dr("IDVino"), Guid) = IDVino Then Return dr
        Next
        ApplicationService.GenerateError("El depósito | no tiene el vino de la operación.", IDDeposito)
    End Function

    Private Shared Sub CopiarVino(ByVal dr As DataRow, ByVal drVino As DataRow)
        For Each s As String In New String() {"IDArticulo", "DescArticulo", "IDUDMedida", "Lote", "IDBarrica", "Cantidad"}
            Asignar(dr, s, drVino(s))
        Next
        Asignar(dr, "Ocupacion", drVino("Cantidad"))
    End Sub

    ''' <summary>Rows copied into the real operation's table: columns by name (the plan's number becomes NOperacionPlan), tied to the real header, with a new id of their own (CampoID), the wine's lines (dicIDs) hanging from the real destination line.</summary>
    Private Shared Sub CopiarTabla(ByVal dtOrigen As DataTable, ByVal dtDestino As DataTable, ByVal drCab As DataRow, ByVal n As Nombres, ByVal dicIDs As Dictionary(Of Object, Object), ByVal CampoID As String)
        For Each drP As DataRow In dtOrigen.Rows
            Dim dr As DataRow = dtDestino.NewRow
            CopiarFila(drP, dr, n.CampoNOperacion)
            Asignar(dr, n.CampoNOperacion, drCab(n.CampoNOperacion))
            If Length(CampoID) > 0 Then Asignar(dr, CampoID, Guid.NewGuid)
            If Not dicIDs Is Nothing Then
                If drP.Table.Columns.Contains("IDLineaOperacionVinoPlan") AndAlso dicIDs.ContainsKey(drP("IDLineaOperacionVinoPlan")) Then
                    Asignar(dr, "IDVino", dicIDs(drP("IDLineaOperacionVinoPlan")))
                End If
            End If
            dtDestino.Rows.Add(dr)
        Next
    End Sub

    ''' <summary>The columns both rows have, but the one left out (and the plan's number, which goes to NOperacionPlan).</summary>
    Private Shared Sub CopiarFila(ByVal drOrigen As DataRow, ByVal drDestino As DataRow, ByVal Excepto As String)
        For Each c As DataColumn In drOrigen.Table.Columns
            If c.ColumnName = Excepto OrElse Not drDestino.Table.Columns.Contains(c.ColumnName) Then Continue For
            If drDestino.Table.Columns(c.ColumnName).ReadOnly OrElse IsDBNull(drOrigen(c)) Then Continue For
            drDestino(c.ColumnName) = drOrigen(c)
        Next
    End Sub

    Private Shared Sub Asignar(ByVal dr As DataRow, ByVal Columna As String, ByVal Valor As Object)
        If dr.Table.Columns.Contains(Columna) AndAlso Not Valor Is Nothing Then dr(Columna) = Valor
    End Sub

    Private Shared Function Valor(ByVal dr As DataRow, ByVal Columna As String) As Object
        If dr.Table.Columns.Contains(Columna) Then Return dr(Columna)
        Return DBNull.Value
    End Function

#End Region

End Class
