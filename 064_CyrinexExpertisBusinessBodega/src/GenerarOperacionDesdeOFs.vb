''' <summary>
''' Generates and saves the real cellar operations of work orders (the winery's factory situation,
''' 005 CISituacionFabrica): one operation for each order,
''' of its operation type, proposed and saved by PrcPropuestaOperacion (from work orders). An order's
''' type is the one given for it (TiposOperacionesOrdenes), else the type given for all, else the
''' operation type of its route type (vBdgCtlCISituacionFabrica.IDTipoOperacion); an order with none
''' is reported, not generated. Errors go to the log under the order's number (NOrden).
''' </summary>
Public Class GenerarOperacionDesdeOFs

    ''' <summary>
    ''' What to generate: the class of operation, its date, each order's quantity (IDOrden -> quantity),
    ''' the operation type for all, whether the destination lines take the type's costs (Imputar);
    ''' whether the errors are shown (raised as one error) or only returned in the log (MostrarErrores),
    ''' and each order's own operation type (TiposOperacionesOrdenes).
    ''' </summary>
    <Serializable()> Public Class DataGeneraOperacion
        Public Clase As BdgClaseOperacion
        Public Fecha As Date
        Public Cantidades As Dictionary(Of Integer, Double)
        Public IDTipoOperacion As String
        Public Imputar As Boolean
        Public MostrarErrores As Boolean = True
        Public TiposOperacionesOrdenes As Dictionary(Of Integer, String)

        Public Sub New(ByVal Clase As BdgClaseOperacion, ByVal Fecha As Date, ByVal Cantidades As Dictionary(Of Integer, Double), ByVal IDTipoOperacion As String, ByVal Imputar As Boolean)
            Me.Clase = Clase
            Me.Fecha = Fecha
            Me.Cantidades = Cantidades
            Me.IDTipoOperacion = IDTipoOperacion
            Me.Imputar = Imputar
        End Sub
    End Class

    ''' <summary>
    ''' Generates the operations (see the class); rslt holds the operations proposed and the log
    ''' (created operations, errors by NOrden). True when there were orders to generate.
    ''' </summary>
    Public Function GenerarOperacion(ByVal data As DataGeneraOperacion, ByRef rslt As DataPrcPropuestaOperacionResultLog) As Boolean
        rslt = New DataPrcPropuestaOperacionResultLog
        If data.Cantidades Is Nothing OrElse data.Cantidades.Count = 0 Then Return False

        Dim de As New DataEngine
        For Each kv As KeyValuePair(Of Integer, Double) In data.Cantidades
            Dim dtOrden As DataTable = de.Filter("vBdgCtlCISituacionFabrica", New NumberFilterItem("IDOrden", kv.Key))
            Dim NOrden As String = CStr(kv.Key)
            Dim IDTipoOperacion As String = String.Empty
            If dtOrden.Rows.Count > 0 Then
                NOrden = dtOrden.Rows(0)("NOrden") & String.Empty
                IDTipoOperacion = dtOrden.Rows(0)("IDTipoOperacion") & String.Empty
            End If
            If Length(data.IDTipoOperacion) > 0 Then IDTipoOperacion = data.IDTipoOperacion
            If Not data.TiposOperacionesOrdenes Is Nothing AndAlso data.TiposOperacionesOrdenes.ContainsKey(kv.Key) Then
                IDTipoOperacion = data.TiposOperacionesOrdenes(kv.Key)
            End If
            If Length(IDTipoOperacion) = 0 Then
                rslt.logPropuesta.AddError(NOrden, "La Orden no tiene Tipo de Operación.")
                Continue For
            End If

            Dim Cantidad As New Dictionary(Of Integer, Double)
            Cantidad.Add(kv.Key, kv.Value)
            Dim r As DataPrcPropuestaOperacionResultLog = CType(de.RunProcess(GetType(PrcPropuestaOperacion), _
                New DataPrcPropuestaOperacionOFs(enumBdgOrigenOperacion.Vino, OrigenOperacion.CodigoOrden, Cantidad, IDTipoOperacion, data.Fecha, data.Imputar, True)), DataPrcPropuestaOperacionResultLog)
            rslt.lstPropuestas.AddRange(r.lstPropuestas)
            For Each c As CreateElement In r.logPropuesta.CreatedElements
                rslt.logPropuesta.AddCreatedElement(c.IDElement, c.NElement)
            Next
            For Each e As ClassErrors In r.logPropuesta.Errors
                rslt.logPropuesta.AddError(NOrden, e.MessageError)
            Next
        Next

        If data.MostrarErrores AndAlso rslt.logPropuesta.Errors.Length > 0 Then
            Dim lst As New List(Of String)
            For Each e As ClassErrors In rslt.logPropuesta.Errors
                lst.Add(e.Elements & ": " & e.MessageError)
            Next
            ApplicationService.GenerateError(String.Join(vbNewLine, lst.ToArray))
        End If
        Return True
    End Function

End Class
