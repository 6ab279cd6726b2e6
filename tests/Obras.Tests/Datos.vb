''' <summary>
''' Rows the project tests stand on. Each test makes its own project, jobs, lines and budgets under
''' new autonumeric ids (so runs do not meet), written straight to their tables (BusinessHelper.UpdateTable,
''' as the project processes themselves save their lines) so that what is tried is the rule or process
''' under test; the masters they name are those db/app/seed/50_078_Obra.sql loads (client O78CLI, VAT
''' O21, article OBRA-MAT, project type GEN).
''' </summary>
Public Module Datos

    Public Const Cliente As String = "O78CLI"
    Public Const Iva As String = "O21"
    Public Const Material As String = "OBRA-MAT"

    Public Function NuevoCodigo(ByVal prefijo As String) As String
        Return prefijo & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
    End Function

    Public Function NuevoID() As Integer
        Using TestSession.EnterCall()
            Return AdminData.GetAutoNumeric()
        End Using
    End Function

    ''' <summary>Writes one new row of an entity's table with the given column/value pairs, without its rules.</summary>
    Public Sub Fila(ByVal bo As BusinessHelper, ByVal ParamArray valores() As Object)
        Dim dt As DataTable = bo.AddNew()
        Dim dr As DataRow = dt.NewRow()
        For i As Integer = 0 To valores.Length - 1 Step 2
            dr(CStr(valores(i))) = valores(i + 1)
        Next
        dt.Rows.Add(dr)
        dt.TableName = bo.Entity
        Using TestSession.EnterCall()
            BusinessHelper.UpdateTable(dt)
        End Using
    End Sub

    ''' <summary>Sets a parameter (tbParametro), adding its row when missing.</summary>
    Public Sub Parametro(ByVal id As String, ByVal valor As String)
        Dim p As New Parametro
        Dim dt As DataTable = p.SelOnPrimaryKey(id)
        If dt.Rows.Count = 0 Then
            dt = p.AddNew()
            dt.Rows.Add(dt.NewRow())
            dt.Rows(0)("IDParametro") = id
        End If
        dt.Rows(0)("Valor") = valor
        p.Update(dt)
    End Sub

    ''' <summary>A project of the client in EUR (TipoMnto: 0 a construction project, 1 a rental).</summary>
    Public Function Obra(Optional ByVal tipoMnto As Integer = 0, Optional ByVal diaFacturacion As Integer = 1) As Integer
        Dim id As Integer = NuevoID()
        Fila(New ObraCabecera(), "IDObra", id, "NObra", "T" & id, "DescObra", "Obra " & id, "IDCliente", Cliente, "IDTipoObra", "GEN", _
             "TipoMnto", tipoMnto, "Estado", 0, "Nivel", 0, "FechaInicio", #1/1/2024#, "IDMoneda", "EUR", "CambioA", 1, "CambioB", 1, _
             "IDTipoIva", Iva, "DiaFacturacion", diaFacturacion)
        Return id
    End Function

    ''' <summary>A job of the project: a chapter (TipoLinea 1) or a job (0), under a parent or at the root.</summary>
    Public Function Trabajo(ByVal idObra As Integer, ByVal qPrev As Double, Optional ByVal padre As Integer = 0, _
                            Optional ByVal nivel As Integer = 0, Optional ByVal tipoLinea As Integer = 0, _
                            Optional ByVal noAcumular As Boolean = False, Optional ByVal impPrevTrabajoA As Double = 0) As Integer
        Dim id As Integer = NuevoID()
        Fila(New ObraTrabajo(), "IDTrabajo", id, "IDObra", idObra, "CodTrabajo", CStr(id), "DescTrabajo", "Trabajo " & id, _
             "IDTrabajoPadre", IIf(padre = 0, DBNull.Value, padre), "Nivel", nivel, "Secuencia", 10, "TipoLinea", tipoLinea, "Estado", 0, _
             "QPrev", qPrev, "QUnidad", qPrev, "IDTipoObra", "GEN", "Facturable", True, "TipoFacturacion", 0, "NoAcumular", noAcumular, _
             "ImpPrevTrabajoA", impPrevTrabajoA, "ImpPrevTrabajoVentaA", 0)
        Return id
    End Function

    Public Function Certificacion(ByVal idObra As Integer, ByVal numero As Integer, Optional ByVal tipo As Integer = 1, _
                                  Optional ByVal estado As Integer = 0) As Integer
        Dim id As Integer = NuevoID()
        Fila(New ObraCertificacion(), "IDCertificacion", id, "IDObra", idObra, "NCertificacion", numero, "DescCertificacion", "Cert " & numero, _
             "FechaCreacion", Today, "Estado", estado, "TipoCertificacion", tipo, "CopiaGenerada", False)
        Return id
    End Function

    Public Function LineaCertificacion(ByVal idCert As Integer, ByVal idObra As Integer, ByVal idTrabajo As Integer, ByVal qPrev As Double, _
                                       ByVal qpi As Double, Optional ByVal tipo As Integer = 1) As Integer
        Dim id As Integer = NuevoID()
        Fila(New ObraCertificacionTrabajo(), "IDLineaCertificacionTrabajo", id, "IDCertificacion", idCert, "IDObra", idObra, _
             "IDTrabajo", idTrabajo, "IDTipoCertificacion", tipo, "QPrev", qPrev, "QPI", qpi, "Total", qpi)
        Return id
    End Function

    Public Function FilaTrabajo(ByVal idTrabajo As Integer) As DataRow
        Return New ObraTrabajo().SelOnPrimaryKey(idTrabajo).Rows(0)
    End Function

    Public Function FilaObra(ByVal idObra As Integer) As DataRow
        Return New ObraCabecera().SelOnPrimaryKey(idObra).Rows(0)
    End Function

    ''' <summary>
    ''' Runs test code inside one call of the session, as a task the screens run on the server does
    ''' (DataEngine.ExecuteTask): the tasks it calls reach the data layer and share one ServiceProvider.
    ''' </summary>
    Public Function EnLlamada(Of T)(ByVal f As Func(Of ServiceProvider, T)) As T
        Return CType(New DataEngine().ExecuteTask(GetType(Llamada), "Ejecutar", New Func(Of ServiceProvider, Object)(Function(s) f(s))), T)
    End Function

    Public Sub EnLlamada(ByVal a As Action(Of ServiceProvider))
        EnLlamada(Of Boolean)(Function(s)
                                  a(s)
                                  Return True
                              End Function)
    End Sub

    ''' <summary>Runs one task inside a call of the session (see EnLlamada).</summary>
    Public Function Tarea(Of TIn, TOut)(ByVal t As BusinessProcesses.Task(Of TIn, TOut), ByVal data As TIn) As TOut
        Return EnLlamada(Function(s) ProcessServer.ExecuteTask(Of TIn, TOut)(t, data, s))
    End Function

    Public Sub Tarea(Of TIn)(ByVal t As BusinessProcesses.Task(Of TIn), ByVal data As TIn)
        EnLlamada(Sub(s) ProcessServer.ExecuteTask(Of TIn)(t, data, s))
    End Sub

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

''' <summary>The task EnLlamada runs: the test code it is given.</summary>
Public Class Llamada
    <TaskAttribute()> Public Shared Function Ejecutar(ByVal f As Func(Of ServiceProvider, Object), ByVal services As ServiceProvider) As Object
        Return f(services)
    End Function
End Class
