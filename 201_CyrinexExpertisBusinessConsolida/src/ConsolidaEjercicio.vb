' Keeps one consolidation record per year, linking an exercise to a currency, and reads
' consolidation data across the user's databases. The record runs through the BusinessHelper base
' for entity tbConsolidaEjercicio. The base validation runs first, then a required-field check,
' then a year-uniqueness check for new rows. BuscarEjercicios maps a year to its origin and
' destination exercises. GetUltimoMesCerradoEjercicio switches the shared current connection from
' one database to the next, merges the rows of each, and puts the caller's original connection
' back afterwards.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Business.Financiero

Public Class ConsolidaEjercicio
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region "Miembros"

    ''' <summary>
    ''' The table name given to the base constructor, and the entity that Filter queries in this
    ''' class.
    ''' </summary>
    Private Const cnEntidad As String = "tbConsolidaEjercicio"

#End Region

#Region "Constructores"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region "Sobreescritura"

    ''' <summary>
    ''' The base tasks are kept and run first; the two checks below are added after them, so the
    ''' duplicate-year check runs only after the required-field check.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        ' Redefinir aquí las tareas a anexar a los procesos
        ' de validación estándar del objeto y las tareas a 
        ' eliminar, en el caso de que existan.
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarRegistroExistente)
    End Sub

#End Region

#Region "Validaciones"

    ''' <summary>
    ''' Checks exercise, currency and year in that order, and calls GenerateError for any field
    ''' whose Length is 0.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDEjercicio")) = 0 Then
            ApplicationService.GenerateError("El ejercicio es un dato obligatorio.")
        End If
        If Length(data("IDMoneda")) = 0 Then
            ApplicationService.GenerateError("La moneda es un dato obligatorio.")
        End If
        If Length(data("Año")) = 0 Then
            ApplicationService.GenerateError("El año es un dato obligatorio.")
        End If

    End Sub

    <Task()> Public Shared Sub ValidarRegistroExistente(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Only rows being inserted are checked, so an edited row keeps its year without this
        ' lookup.
        If data.RowState = DataRowState.Added Then

            Dim dtCtas As DataTable
            Dim f As New Filter
            f.Add(New StringFilterItem("Año", data("Año")))
            ' Any stored row with the same year blocks the insert, so there is at most one row per
            ' year; adding 2024 when a 2024 row exists raises the error.
            dtCtas = New ConsolidaEjercicio().Filter(f)
            If dtCtas.Rows.Count > 0 Then
                ApplicationService.GenerateError("Ya existe un año para la base datos.")
            End If
        End If


    End Sub

#End Region


#Region "Buscar Ejercicios"
    ''' <summary>
    ''' When no row matches the year, it returns a DatosAño with default fields (Año 0, both IDs
    ''' Nothing), so a caller cannot tell "not found" from the year alone.
    ''' </summary>
    <Task()> Public Shared Function BuscarEjercicios(ByVal data As Integer, ByVal services As ServiceProvider) As DatosAño

        Dim f As New Filter
        f.Add(New StringFilterItem("Año", data))
        Dim dt As DataTable = New ConsolidaEjercicio().Filter(f)
        Dim oRow As New DatosAño
        If dt.Rows.Count > 0 Then
            oRow.Año = data
            ' Concatenating String.Empty turns a null origin exercise into an empty string.
            oRow.IDEjercioOrigen = dt.Rows(0).Item("IDEjercicioOrigen") & String.Empty
            oRow.IDEjercioDestino = dt.Rows(0).Item("IDEjercicio")

        End If

        Return oRow

    End Function

#End Region

#Region "Ultimo mes cerrado para cada ejercicio de cada client"
    ''' <summary>
    ''' The input for GetUltimoMesCerradoEjercicio: a database ID (Guid.Empty means all of them) and
    ''' an optional extra filter applied in every database.
    ''' </summary>
    <Serializable()> _
    Public Class DataGetUltimoMesCerradoEjercicio
        Public IDBaseDatos As Guid
        Public filtro As Filter
        Public Sub New(ByVal IDBaseDatos As Guid, ByVal filtro As Filter)
            Me.IDBaseDatos = IDBaseDatos
            Me.filtro = filtro
        End Sub
    End Class

    ''' <summary>
    ''' Returns one table holding the rows of view vNegUltimoPeriodoCerrado from each selected
    ''' database, each row tagged with its source database ID and description.
    ''' </summary>
    <Task()> Public Shared Function GetUltimoMesCerradoEjercicio(ByVal data As DataGetUltimoMesCerradoEjercicio, ByVal services As ServiceProvider) As DataTable
        Dim resultado As DataTable
        Dim oComunes As New Lornezo.Business.General.Comunes
        Dim dtBD As DataTable = oComunes.GetUserDataBase

        ' Saved so the connection can be put back after the loop changes it.
        Dim IDCnx As Guid = Engine.DAL.AdminData.GetConnectionInfo.IDDataBase
        Dim lista As List(Of DataRow)
        ' A non-empty ID narrows the user's database list to that one database; Guid.Empty takes
        ' every database in the list.
        If data.IDBaseDatos.Equals(Guid.Empty) = False Then
            lista = (From db As DataRow In dtBD Where db("IDBaseDatos") = data.IDBaseDatos Select db).ToList
        Else
            lista = (From db As DataRow In dtBD Select db).ToList
        End If


        If Not lista Is Nothing AndAlso lista.Count <> 0 Then
            Dim be As New DataEngine
            Dim BusinessEjer As New EjercicioContable
            For Each db As DataRow In lista
                Try
                    DAL.AdminData.SetCurrentConnection(db("IDBaseDatos"))
                    Dim filter As New Engine.Filter
                    ' A null or empty filter leaves the query unfiltered, so every row of the view
                    ' comes back.
                    If Not data.filtro Is Nothing AndAlso data.filtro.Count > 0 Then filter.Add(data.filtro)
                    Dim dtMeses As DataTable = be.Filter("vNegUltimoPeriodoCerrado", filter)
                    ' The schema is taken from the first database that answers, and the two source
                    ' columns are added once; later databases must return the same view columns
                    ' for the copy below to work.
                    If resultado Is Nothing Then
                        resultado = dtMeses.Clone
                        resultado.Columns.Add("IDBaseDatos", GetType(Guid))
                        resultado.Columns.Add("DescBaseDatos", GetType(String))
                    End If

                    If dtMeses.Rows.Count > 0 Then
                        For Each row As DataRow In dtMeses.Rows
                            Dim newrow As DataRow = resultado.NewRow
                            newrow("IDBaseDatos") = DAL.AdminData.GetConnectionInfo.IDDataBase
                            ' Uses the list's description and falls back to the connection's
                            ' database name when that description is null.
                            newrow("DescBaseDatos") = Nz(db("DescBaseDatos"), DAL.AdminData.GetConnectionInfo.DataBase)
                            For Each col As DataColumn In dtMeses.Columns
                                newrow(col.ColumnName) = row(col.ColumnName)
                            Next
                            resultado.Rows.Add(newrow)
                        Next
                    End If
                Catch ex As Exception
                Finally
                    ' An exception in one database is caught and ignored, so the loop goes on to
                    ' the next. This Finally puts the original connection back whenever the
                    ' database just visited was not it.
                    If db("IDBaseDatos") <> IDCnx Then Engine.DAL.AdminData.SetCurrentConnection(IDCnx)
                End Try
            Next
            ' A second restore after the loop covers any case where the current connection still
            ' differs from the saved one.
            If DAL.AdminData.GetConnectionInfo.IDDataBase <> IDCnx Then
                DAL.AdminData.SetCurrentConnection(IDCnx)
            End If
            ' This stays Nothing if every database failed before its schema could be cloned.
            Return resultado
        Else
            Return Nothing
        End If
    End Function
#End Region

End Class
