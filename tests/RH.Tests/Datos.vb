''' <summary>
''' Rows the human resources tests stand on, written through the entities of 082, 069 and 174 (each test
''' makes its own codes, so runs do not meet), and the way the screens call the server: a save through
''' DataEngine.Update (validation, then the update), a task inside one call of the session.
''' </summary>
Public Module Datos

    ''' <summary>The seeded company and section (db/app/seed/50_082_RH.sql) and the one for leavers.</summary>
    Public Const Empresa As String = "E1"
    Public Const Seccion As String = "PRD"
    Public Const EmpresaBajas As String = "BAJAS"
    Public Const SeccionBajas As String = "BAJA"

    Public Function NuevoCodigo(ByVal prefijo As String, Optional ByVal largo As Integer = 8) As String
        Return prefijo & Guid.NewGuid().ToString("N").Substring(0, largo).ToUpper()
    End Function

    ''' <summary>Inserts a row of an entity with the given column values (its update tasks run).</summary>
    Public Sub Insertar(ByVal bo As BusinessHelper, ByVal ParamArray valores() As Object)
        bo.Update(NuevaFila(bo, valores))
    End Sub

    ''' <summary>Saves a new row the way a screen does: validation, then the update.</summary>
    Public Sub Guardar(ByVal bo As BusinessHelper, ByVal ParamArray valores() As Object)
        Grabar(bo, NuevaFila(bo, valores))
    End Sub

    ''' <summary>Saves a table the way a screen does (DataEngine.Update: validation, then the update).</summary>
    Public Sub Grabar(ByVal bo As BusinessHelper, ByVal dt As DataTable)
        Dim engine As New DataEngine
        engine.Update(New UpdateData With {.EntityName = bo.Entity, .Data = dt, .CreateTransaction = True}, Nothing)
    End Sub

    ''' <summary>Changes the given columns of a stored row and saves it the way a screen does.</summary>
    Public Sub Modificar(ByVal bo As BusinessHelper, ByVal clave As Object, ByVal ParamArray valores() As Object)
        Dim dt As DataTable = bo.SelOnPrimaryKey(clave)
        For i As Integer = 0 To valores.Length - 1 Step 2
            dt.Rows(0)(CStr(valores(i))) = valores(i + 1)
        Next
        Grabar(bo, dt)
    End Sub

    ''' <summary>The entity's new-record table with one row of the given column/value pairs.</summary>
    Private Function NuevaFila(ByVal bo As BusinessHelper, ByVal valores() As Object) As DataTable
        Dim dt As DataTable = bo.AddNew()
        Dim dr As DataRow = dt.NewRow()
        Poner(dr, valores)
        dt.Rows.Add(dr)
        Return dt
    End Function

    Private Sub Poner(ByVal dr As DataRow, ByVal valores() As Object)
        For i As Integer = 0 To valores.Length - 1 Step 2
            dr(CStr(valores(i))) = valores(i + 1)
        Next
    End Sub

    ''' <summary>An employee of the seeded company and section, born on the given date.</summary>
    Public Function Trabajador(Optional ByVal sexo As enumSexo = enumSexo.Mujer, Optional ByVal nacimiento As Date = #5/20/1990#) As String
        Dim id As String = NuevoCodigo("T")
        Insertar(New Operario(), "IDOperario", id, "DescOperario", "Trabajador " & id, "IDEmpresa", Empresa, "IDSeccion", Seccion, _
                 "Sexo", sexo, "FechaNacimiento", nacimiento, "IDDiscapacidad", "NO")
        Return id
    End Function

    Public Function FilaTrabajador(ByVal id As String) As DataRow
        Return New Operario().SelOnPrimaryKey(id).Rows(0)
    End Function

    ''' <summary>
    ''' A new contract as the employee file creates it (AddNewForm: its key, the default hire state,
    ''' active), with the usual data and the given column values, saved the way the screen does.
    ''' Returns its IDOpContrato.
    ''' </summary>
    Public Function Contrato(ByVal operario As String, ByVal inicio As Date, ByVal ParamArray valores() As Object) As Integer
        Dim bo As New RHOperarioContrato
        Dim dt As DataTable = bo.AddNewForm()
        Dim dr As DataRow = dt.Rows(0)
        Poner(dr, New Object() {"IDOperario", operario, "IDEmpresa", Empresa, "IDSeccion", Seccion, "IDContratoSS", "100", _
                                "IDOficio", "OPE", "IDCategoria", "OF2", "DescCategoria", "Oficial de segunda", "Salario", 20000, _
                                "FechaInicio", inicio, "FechaIngreso", inicio})
        Poner(dr, valores)
        Dim id As Integer = CInt(dr("IDOpContrato"))
        Grabar(bo, dt)
        Return id
    End Function

    Public Function FilaContrato(ByVal id As Integer) As DataRow
        Return New RHOperarioContrato().SelOnPrimaryKey(id).Rows(0)
    End Function

    Public Function Historial(ByVal contrato As Integer) As DataTable
        Return New RHOperarioHistorial().Filter(New NumberFilterItem("IDOpContrato", contrato), "IDHistorial")
    End Function

    ''' <summary>A sick leave of the employee as the screen saves it: open (AddNewForm), from the given date.</summary>
    Public Function Baja(ByVal operario As String, ByVal inicio As Date, Optional ByVal tipo As String = "ENF") As Integer
        Dim bo As New RHOperarioIT
        Dim dt As DataTable = bo.AddNewForm()
        Dim id As Integer = NuevoID()
        Poner(dt.Rows(0), New Object() {"IDOperarioIT", id, "IDOperario", operario, "IDEmpresa", Empresa, "IDSeccion", Seccion, _
                                        "IDTipoIT", tipo, "FechaInicioIT", inicio, _
                                        "Incidente", New RHTipoIT().SelOnPrimaryKey(tipo).Rows(0)("Incidente")})
        If CBool(dt.Rows(0)("Incidente")) Then dt.Rows(0)("Abierta") = False
        Grabar(bo, dt)
        Return id
    End Function

    Public Function Partes(ByVal baja As Integer) As DataTable
        Return New RHOperarioITDetalle().Filter(New NumberFilterItem("IDOperarioIT", baja), "FechaParte, IDOperarioITDetalle")
    End Function

    Public Function NuevoID() As Integer
        Using TestSession.EnterCall()
            Return AdminData.GetAutoNumeric()
        End Using
    End Function

    ''' <summary>
    ''' Runs test code inside one call of the session, as a task the screens run on the server does
    ''' (DataEngine.ExecuteTask): the tasks it calls reach the data layer and share one ServiceProvider.
    ''' </summary>
    Public Function EnLlamada(Of T)(ByVal f As Func(Of ServiceProvider, T)) As T
        Return CType(New DataEngine().ExecuteTask(GetType(Llamada), "Ejecutar", New Func(Of ServiceProvider, Object)(Function(s) f(s))), T)
    End Function

    ''' <summary>Runs one task inside a call of the session (see EnLlamada).</summary>
    Public Function Tarea(Of TIn, TOut)(ByVal t As BusinessProcesses.Task(Of TIn, TOut), ByVal data As TIn) As TOut
        Return EnLlamada(Function(s) ProcessServer.ExecuteTask(Of TIn, TOut)(t, data, s))
    End Function

    Public Sub Tarea(Of TIn)(ByVal t As BusinessProcesses.Task(Of TIn), ByVal data As TIn)
        EnLlamada(Of Boolean)(Function(s)
                                  ProcessServer.ExecuteTask(Of TIn)(t, data, s)
                                  Return True
                              End Function)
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
