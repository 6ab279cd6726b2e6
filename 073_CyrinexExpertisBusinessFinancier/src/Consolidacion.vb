' Maintains the list of companies and accounting exercises that are combined into a consolidated
' exercise, checks that those sources are compatible, and starts the stored procedures that bring
' in or eliminate their journal entries. Most methods are tasks run through
' ProcessServer.ExecuteTask and share one AdminData session, whose connection they move to each
' source company's database and then return to the starting one, usually committing the open
' transaction before a switch. Grid rows carry an Actualizar flag, and only flagged rows are
' validated and processed. ValidarDatosConsolidacion comes before the Proceso methods: it may add
' the current company's own row, lets the other checks run only when the user can reach every
' company, and returns a DataResultValidacionConsolidacion that every validator fetches from
' services and fills. Option Compare Text makes the plain string comparisons here
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class Consolidacion
    Inherits BusinessHelper

#Region "Nombre de la entidad"

    ''' <summary>
    ''' The INSERT and DELETE statements in ConsolidacionInsert and ConsolidacionDelete write this
    ''' same table name literally, so renaming the entity means changing those strings too.
    ''' </summary>
    Private Const cnEntidad As String = "tbMaestroConsolidacion"

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Binds this business helper to the consolidation master entity named above.
    ''' </summary>
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region


#Region "Data"

    ''' <summary>
    ''' Input for GetEjerciciosBaseDatos: the database to connect to and the description copied into
    ''' every result row.
    ''' </summary>
    <Serializable()> _
    Public Class DataGetEjerciciosBaseDatos
        Public IDDataBase As Guid
        Public DescDataBase As String

        Public Sub New(ByVal IDDataBase As Guid, ByVal DescDataBase As String)
            Me.IDDataBase = IDDataBase
            Me.DescDataBase = DescDataBase
        End Sub
    End Class

    ''' <summary>
    ''' One consolidation master row as passed to ConsolidacionInsert and ConsolidacionDelete; its
    ''' fields are Friend, so code outside this assembly can fill them only through the
    ''' constructors.
    ''' </summary>
    <Serializable()> _
    Public Class DataConsolidacion
        Friend IDEjercicio As String
        Friend IDEmpresaConsolidacion As Guid
        Friend DescEmpresaConsolidacion As String
        Friend DataBaseName As String
        Friend IDEjercicioConsolidacion As String
        Friend Esquema As String
        Friend Porcentaje As Double

        ''' <summary>
        ''' Key-only form used for deletes; an empty Guid together with an empty
        ''' IDEjercicioConsolidacion makes ConsolidacionDelete remove every row of IDEjercicio.
        ''' </summary>
        Public Sub New(ByVal IDEjercicio As String, ByVal IDEmpresaConsolidacion As Guid, ByVal IDEjercicioConsolidacion As String)
            Me.IDEjercicio = IDEjercicio
            Me.IDEmpresaConsolidacion = IDEmpresaConsolidacion
            Me.IDEjercicioConsolidacion = IDEjercicioConsolidacion
        End Sub
        ''' <summary>
        ''' Full form used for inserts; Porcentaje defaults to 100, the same default
        ''' ConsolidacionInsertar applies when the grid cell is null.
        ''' </summary>
        Public Sub New(ByVal IDEjercicio As String, ByVal IDEmpresaConsolidacion As Guid, _
        ByVal DescEmpresaConsolidacion As String, ByVal DataBaseName As String, _
        ByVal IDEjercicioConsolidacion As String, ByVal Esquema As String, Optional ByVal Porcentaje As Double = 100)
            Me.IDEjercicio = IDEjercicio
            Me.IDEmpresaConsolidacion = IDEmpresaConsolidacion
            Me.DescEmpresaConsolidacion = DescEmpresaConsolidacion
            Me.DataBaseName = DataBaseName
            Me.IDEjercicioConsolidacion = IDEjercicioConsolidacion
            Me.Porcentaje = Porcentaje
            Me.Esquema = Esquema
        End Sub

    End Class

    ''' <summary>
    ''' Carries the consolidation and elimination exercises and the grid table through validation
    ''' and the journal processes; the two Boolean fields select the mode, and IDEjercicioProceso is
    ''' set by ValidarDatosConsolidacion before ValidacionEjercicios reads it.
    ''' </summary>
    <Serializable()> _
    Public Class DataProcesoConsolidacion
        Public IDEjercicioProceso As String
        Public IDEjercicioConsolidacion As String
        Public IDEjercicioEliminacion As String
        Public MaestroConsolidacion As DataTable
        Public ProcesoEliminacion As Boolean
        Public ProcesoConsolidacion As Boolean

        ''' <summary>
        ''' Both mode flags stay False here, so callers set them afterwards; the table is kept as a
        ''' reference, and ValidarDatosConsolidacion may add a row to the caller's own table.
        ''' </summary>
        Public Sub New(ByVal IDEjercicioConsolidacion As String, ByVal IDEjercicioEliminacion As String, _
       ByVal Consolidacion As DataTable)
            Me.IDEjercicioConsolidacion = IDEjercicioConsolidacion
            Me.IDEjercicioEliminacion = IDEjercicioEliminacion
            MaestroConsolidacion = Consolidacion
        End Sub
    End Class

    ''' <summary>
    ''' Holds the error tables filled by the validators; each stays Nothing until its validator
    ''' runs, and Nothing counts as no errors.
    ''' </summary>
    <Serializable()> _
    Public Class DataResultValidacionConsolidacion
        Public ValAccesoUsuarioEmpresas As DataTable
        Public ValEjercicios As DataTable
        Public ValPlanContable As DataTable
        Public ValCentrosCoste As DataTable
        Public ValCentrosGestion As DataTable

        ''' <summary>
        ''' True only when none of the five tables has a row; a single missing cost centre in
        ''' ValCentrosCoste is enough to make it False.
        ''' </summary>
        Public ReadOnly Property OK() As Boolean
            Get
                Dim Checker As Boolean = True
                If ValAccesoUsuarioEmpresas IsNot Nothing AndAlso ValAccesoUsuarioEmpresas.Rows.Count > 0 Then Checker = False
                If ValEjercicios IsNot Nothing AndAlso ValEjercicios.Rows.Count > 0 Then Checker = False
                If ValPlanContable IsNot Nothing AndAlso ValPlanContable.Rows.Count > 0 Then Checker = False
                If ValCentrosCoste IsNot Nothing AndAlso ValCentrosCoste.Rows.Count > 0 Then Checker = False
                If ValCentrosGestion IsNot Nothing AndAlso ValCentrosGestion.Rows.Count > 0 Then Checker = False
                Return Checker
            End Get
        End Property
        ''' <summary>
        ''' True when access or exercise errors exist; gaps in the plan, cost centres or management
        ''' centres alone leave it False, so blocking problems can be told apart from the rest.
        ''' </summary>
        Public ReadOnly Property IncompatibilidadesIneludibles() As Boolean
            Get
                Dim Checker As Boolean = False
                If ValAccesoUsuarioEmpresas IsNot Nothing AndAlso ValAccesoUsuarioEmpresas.Rows.Count > 0 Then Checker = True
                If ValEjercicios IsNot Nothing AndAlso ValEjercicios.Rows.Count > 0 Then Checker = True
                Return Checker
            End Get
        End Property

        Public Sub New()
        End Sub
    End Class

#End Region

#Region "Consulta de Datos"
    ''' <summary>
    ''' Returns the user's reachable databases and the saved consolidation rows with their
    ''' currencies in one call; both tasks switch connections and bring the session back to the
    ''' starting database before returning.
    ''' </summary>
    <Task()> Public Shared Function GetUserInfoConsolidacion(ByVal IDEjercicio As String, ByVal services As ServiceProvider) As DataGetUserInfoConsolidacion
        Dim aData As New DataGetUserInfoConsolidacion
        aData.UserDataBases = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf GetUserDataBasesConsolidacion, Nothing, services)
        aData.UserMonedas = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf GetUserConsolidacionCurrency, IDEjercicio, services)
        Return aData
    End Function

    ''' <summary>
    ''' Builds one row per database the user can reach, named by GetDataBaseName and with the schema
    ''' read while connected to it; a database that throws is rolled back and left out, so the table
    ''' may have fewer rows than Comunes.GetUserDataBases returned.
    ''' </summary>
    <Task()> Public Shared Function GetUserDataBasesConsolidacion(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim dtConsolidacion As New DataTable

        ' Binary remoting format keeps the table compact when it is serialized back to the caller.
        dtConsolidacion.RemotingFormat = SerializationFormat.Binary
        dtConsolidacion.Columns.Add("IDEmpresaConsolidacion", GetType(Guid))
        dtConsolidacion.Columns.Add("DataBaseName", GetType(String))
        dtConsolidacion.Columns.Add("DescEmpresaConsolidacion", GetType(String))
        dtConsolidacion.Columns.Add("DataBaseNameConsolidacion", GetType(String))
        dtConsolidacion.Columns.Add("Esquema", GetType(String))
        Dim Bases As DataTable = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf Comunes.GetUserDataBases, Nothing, services)
        ' Remembered so that every exit path, the Finally block included, leaves the session on
        ' the database the caller started on.
        Dim IdBaseDatosOrigen As Guid = AdminData.GetConnectionInfo.IDDataBase
        Dim StrServerOrigen As String = (New Comunes).GetServer(IdBaseDatosOrigen)

        Try
            For Each row As DataRow In Bases.Rows
                Try
                    ' Commits the open transaction before each switch and opens a fresh one on the
                    ' target, so the reads below run inside the target's transaction.
                    AdminData.CommitTx(True)
                    AdminData.SetCurrentConnection(row("IDBaseDatos"))
                    AdminData.BeginTx()
                    Dim newrow As DataRow = dtConsolidacion.NewRow
                    newrow("IDEmpresaConsolidacion") = row("IDBaseDatos")
                    newrow("DescEmpresaConsolidacion") = row("DescBaseDatos")
                    ' GetDataBaseName reads the catalog from the session's current connection
                    ' string, so it has to run after SetCurrentConnection for the name to belong
                    ' to this row's database.
                    newrow("DataBaseNameConsolidacion") = ProcessServer.ExecuteTask(Of Guid, String)(AddressOf GetDataBaseName, row("IDBaseDatos"), services)
                    ' Comunes.GetEsquemaBD gets no database argument; it is called while connected
                    ' to the row's database, which is why the schema is read inside the loop.
                    newrow("Esquema") = ProcessServer.ExecuteTask(Of Object, String)(AddressOf Comunes.GetEsquemaBD, Nothing, services)
                    dtConsolidacion.Rows.Add(newrow)
                Catch ex As Exception
                    ' A failing database is rolled back and the session returns to the origin with
                    ' a new transaction; the next iteration commits that and switches again, so
                    ' one bad database does not stop the others.
                    AdminData.RollBackTx()
                    AdminData.SetCurrentConnection(IdBaseDatosOrigen)
                    AdminData.BeginTx()
                End Try
            Next

            AdminData.CommitTx(True)
        Catch ex As Exception
            AdminData.RollBackTx()
        Finally
            ' Runs on success and on failure alike, leaving the caller on its original database
            ' with an open transaction.
            AdminData.SetCurrentConnection(IdBaseDatosOrigen)
            AdminData.BeginTx()
        End Try

        Return dtConsolidacion
    End Function

    ''' <summary>
    ''' Lists every accounting exercise of the database named in data, with both currencies resolved
    ''' to ID and text; the connection changes only when that database differs from the current one.
    ''' </summary>
    <Task()> Public Shared Function GetEjerciciosBaseDatos(ByVal data As DataGetEjerciciosBaseDatos, ByVal services As ServiceProvider) As DataTable
        Dim dtEjercicios As New DataTable
        dtEjercicios.RemotingFormat = SerializationFormat.Binary
        dtEjercicios.Columns.Add("IDEmpresaConsolidacion", GetType(Guid))
        dtEjercicios.Columns.Add("DescEmpresaConsolidacion", GetType(String))
        dtEjercicios.Columns.Add("IDEjercicioConsolidacion", GetType(String))
        dtEjercicios.Columns.Add("DescEjercicioConsolidacion", GetType(String))
        dtEjercicios.Columns.Add("IDMonedaA", GetType(String))
        dtEjercicios.Columns.Add("DescMonedaA", GetType(String))
        dtEjercicios.Columns.Add("IDMonedaB", GetType(String))
        dtEjercicios.Columns.Add("DescMonedaB", GetType(String))


        Dim Cm As New General.Comunes
        Dim IdBaseDatosOrigen As Guid = AdminData.GetConnectionInfo.IDDataBase
        Dim StrServerOrigen As String = Cm.GetServer(IdBaseDatosOrigen)

        If IdBaseDatosOrigen <> data.IDDataBase Then
            ' The open transaction is committed before leaving; when data names the current
            ' database there is no switch and the reads join the transaction already open.
            AdminData.CommitTx(True)
            AdminData.SetCurrentConnection(data.IDDataBase)
        End If

        Try
            Dim ots As New EjercicioContable
            ' The exercises read here come from the database switched to above, not necessarily
            ' the caller's.
            Dim dtEjer As DataTable = ots.Filter()
            For Each row As DataRow In dtEjer.Rows
                Dim newrow As DataRow = dtEjercicios.NewRow
                newrow("IDEmpresaConsolidacion") = data.IDDataBase
                newrow("DescEmpresaConsolidacion") = data.DescDataBase
                newrow("IDEjercicioConsolidacion") = row("IDEjercicio")
                newrow("DescEjercicioConsolidacion") = row("DescEjercicio")
                ' One request object serves both lookups: IDMoneda is overwritten with MonedaB
                ' after the MonedaA lookup has returned.
                Dim dabs As New Moneda.DatosObtenerMoneda
                dabs.IDMoneda = CStr(row("MonedaA"))
                Dim newM1 As MonedaInfo = ProcessServer.ExecuteTask(Of Moneda.DatosObtenerMoneda, MonedaInfo)(AddressOf Moneda.ObtenerMoneda, dabs, services)
                dabs.IDMoneda = CStr(row("MonedaB"))
                Dim newM2 As MonedaInfo = ProcessServer.ExecuteTask(Of Moneda.DatosObtenerMoneda, MonedaInfo)(AddressOf Moneda.ObtenerMoneda, dabs, services)
                newrow("IDMonedaA") = newM1.ID
                newrow("DescMonedaA") = newM1.Texto
                newrow("IDMonedaB") = newM2.ID
                newrow("DescMonedaB") = newM2.Texto
                dtEjercicios.Rows.Add(newrow)
            Next
            AdminData.CommitTx(True)
        Catch ex As Exception
            ' On any failure the rows added so far are still returned, and the open transaction is
            ' rolled back.
            AdminData.RollBackTx()
        Finally
            ' Restores the caller's database even when it was never left.
            AdminData.SetCurrentConnection(IdBaseDatosOrigen)
        End Try
        Return dtEjercicios
    End Function
    ''' <summary>
    ''' Returns the saved consolidation rows of strIDEjercicio, extended with an Actualizar flag and
    ''' the two currencies of each source exercise, read by visiting each source database the user
    ''' can access.
    ''' </summary>
    <Task()> Public Shared Function GetUserConsolidacionCurrency(ByVal strIDEjercicio As String, ByVal services As ServiceProvider) As DataTable
        Dim BaseDatosOriginal As Guid = AdminData.GetConnectionInfo.IDDataBase
        Dim dtBasesDatos As DataTable = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf Comunes.GetUserDataBases, Nothing, services)

        Dim dtFilter As New Filter
        dtFilter.Add(New StringFilterItem("IDEjercicio", strIDEjercicio))
        ' Reads the saved master rows of the exercise; their schema is cloned below so the extra
        ' columns sit beside the stored ones.
        Dim dtConsolidacion As DataTable = (New Consolidacion()).Filter(dtFilter)
        Dim dtResultado As New DataTable

        ' Clone copies only the columns, not the rows, so each row is rebuilt field by field in
        ' the loop.
        dtResultado = dtConsolidacion.Clone
        dtResultado.RemotingFormat = SerializationFormat.Binary
        dtResultado.Columns.Add("Actualizar", GetType(Boolean))
        dtResultado.Columns.Add("IDMonedaA", GetType(String))
        dtResultado.Columns.Add("DescMonedaA", GetType(String))
        dtResultado.Columns.Add("IDMonedaB", GetType(String))
        dtResultado.Columns.Add("DescMonedaB", GetType(String))
        Dim BoEjer As New EjercicioContable
        Dim BoMoneda As New Moneda
        For Each rowConsolidacion As DataRow In dtConsolidacion.Rows
            Dim newrow As DataRow = dtResultado.NewRow
            Dim dwBases As DataView

            newrow("IDEjercicio") = rowConsolidacion("IDEjercicio")
            newrow("IDEmpresaConsolidacion") = rowConsolidacion("IDEmpresaConsolidacion")
            newrow("IDEjercicioConsolidacion") = rowConsolidacion("IDEjercicioConsolidacion")
            newrow("Porcentaje") = rowConsolidacion("Porcentaje")
            newrow("FechaUltimaConsolidacion") = rowConsolidacion("FechaUltimaConsolidacion")
            ' A row starts flagged for update when [Global].Length reports a non-zero length for
            ' its last consolidation date; a row never consolidated starts unflagged.
            newrow("Actualizar") = [Global].Length(rowConsolidacion("FechaUltimaConsolidacion")) > 0
            newrow("DescEmpresaConsolidacion") = rowConsolidacion("DescEmpresaConsolidacion")
            newrow("DataBaseNameConsolidacion") = rowConsolidacion("DataBaseNameConsolidacion")
            newrow("Esquema") = rowConsolidacion("Esquema")
            ' Me pongo en la BBDD a la que apunta el registro del bucle
            ' para obtener los datos del ejercicio contable

            dtFilter.Clear()
            ' The Filter that selected the master rows is cleared and reused to look this company
            ' up among the user's databases.
            dtFilter.Add(New GuidFilterItem("IDBaseDatos", rowConsolidacion("IDEmpresaConsolidacion")))
            dwBases = New DataView(dtBasesDatos, dtFilter.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)

            ' Only databases the user can reach are visited; other rows keep their stored schema
            ' and get no currency columns.
            If Not IsNothing(dwBases) AndAlso dwBases.Count > 0 Then

                AdminData.CommitTx(True)
                AdminData.SetCurrentConnection(rowConsolidacion("IDEmpresaConsolidacion"))
                AdminData.BeginTx()

                ' When the source exercise is missing, the currencies stay empty but the schema is
                ' still refreshed below.
                Dim dt As DataTable = BoEjer.SelOnPrimaryKey(newrow("IDEjercicioConsolidacion"))
                If dt.Rows.Count > 0 Then
                    Dim dtMoneda1, dtMoneda2 As DataTable
                    dtMoneda1 = BoMoneda.SelOnPrimaryKey(dt.Rows(0)("MonedaA"))
                    dtMoneda2 = BoMoneda.SelOnPrimaryKey(dt.Rows(0)("MonedaB"))
                    newrow("IDMonedaA") = dt.Rows(0)("MonedaA")
                    If dtMoneda1.Rows.Count > 0 Then newrow("DescMonedaA") = dtMoneda1.Rows(0)("DescMoneda")

                    newrow("IDMonedaB") = dt.Rows(0)("MonedaB")
                    If dtMoneda2.Rows.Count > 0 Then newrow("DescMonedaB") = dtMoneda2.Rows(0)("DescMoneda")

                End If
                ' Refreshes Esquema from the source database itself, replacing the stored value
                ' copied earlier.
                newrow("Esquema") = ProcessServer.ExecuteTask(Of Object, String)(AddressOf Comunes.GetEsquemaBD, Nothing, services)

            End If
            dtResultado.Rows.Add(newrow)

        Next
        ' The loop moves from one source database to the next without going back, so the starting
        ' database is restored only here, once all rows are built.
        AdminData.CommitTx(True)
        AdminData.SetCurrentConnection(BaseDatosOriginal)
        AdminData.BeginTx()

        Return dtResultado
    End Function
    ''' <summary>
    ''' Returns the trimmed Initial Catalog of a SQL Server connection string, for example 'Data
    ''' Source=.;Initial Catalog=Conta' gives 'Conta'; when [Global].Length reports zero it returns
    ''' Nothing.
    ''' </summary>
    <Task()> Public Shared Function GetDataBaseNameFromConnectionString(ByVal ConnectionString As String, ByVal services As ServiceProvider) As String


        Dim DataStb As SqlClient.SqlConnectionStringBuilder
        Dim strbd As String

        If [Global].Length(ConnectionString) > 0 Then

            DataStb = New SqlClient.SqlConnectionStringBuilder(ConnectionString)

            strbd = DataStb.InitialCatalog
            strbd = Trim(strbd)

            Return strbd
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Builds the name used for a database in cross-database SQL: the catalog of the current
    ''' session connection, prefixed with the bracketed server of IDBaseDatos unless that server is
    ''' '.' or contains '.windows.net'. With server SRV1 and catalog Conta the result is
    ''' '[SRV1].Conta'; with server '.' it is just 'Conta'.
    ''' </summary>
    <Task()> Public Shared Function GetDataBaseName(ByVal IDBaseDatos As Guid, ByVal services As ServiceProvider) As String
        Dim strAzureService As String = ".windows.net"
        Dim Cm As New General.Comunes
        Dim StrServer As String = Cm.GetServer(IDBaseDatos)
        ' The catalog comes from the active session connection, not from IDBaseDatos, so the
        ' caller must already be connected to that database.
        Dim strConex As String = AdminData.GetSessionConnection.Connection.ConnectionString
        Dim strDB As String = ProcessServer.ExecuteTask(Of String, String)(AddressOf GetDataBaseNameFromConnectionString, strConex, services)
        ' InStr returns 0 when the text is absent, so '<= 0' means the server name holds no
        ' '.windows.net'.
        If StrServer <> "." AndAlso InStr(StrServer, strAzureService, CompareMethod.Text) <= 0 Then
            Return "[" & StrServer & "]." & strDB
        Else
            Return strDB
        End If
    End Function

    ''' <summary>
    ''' Wraps a name in square brackets and doubles any closing bracket inside it, so 'a]b' becomes
    ''' '[a]]b]'; a null or empty name comes back unchanged.
    ''' </summary>
    Private Shared Function QuoteIdentifier(ByVal name As String) As String
        If String.IsNullOrEmpty(name) Then Return name
        Return "[" & name.Replace("]", "]]") & "]"
    End Function

    ''' <summary>
    ''' Quotes a database name that may carry the server prefix added by GetDataBaseName:
    ''' '[SRV1].Conta' finds '].' at index 5, quotes 'SRV1' and 'Conta' separately and yields
    ''' '[SRV1].[Conta]', while a plain 'Conta' becomes '[Conta]'.
    ''' </summary>
    Private Shared Function QuoteDataBaseName(ByVal name As String) As String
        If String.IsNullOrEmpty(name) Then Return name
        Dim sep As Integer = name.IndexOf("].", StringComparison.Ordinal)
        ' sep > 0 needs text between the opening bracket and '].'; anything else is quoted as one
        ' identifier.
        If name.StartsWith("[", StringComparison.Ordinal) AndAlso sep > 0 Then
            Return QuoteIdentifier(name.Substring(1, sep - 1)) & "." & QuoteIdentifier(name.Substring(sep + 2))
        End If
        Return QuoteIdentifier(name)
    End Function
#End Region

#Region "Actualizar Datos"
    ''' <summary>
    ''' Inserts one master row for each grid row in the Added state; modified and deleted grid rows
    ''' are not touched here, and the grid table is returned without accepting its changes.
    ''' </summary>
    <Task()> Public Shared Function ConsolidacionInsertar(ByVal dtGridConsolidacion As DataTable, ByVal services As ServiceProvider) As DataTable

        AdminData.BeginTx()

        Dim rows() As DataRow = dtGridConsolidacion.Select(Nothing, Nothing, DataViewRowState.Added)
        For i As Integer = 0 To rows.Length - 1
            Dim o As DataRow = rows(i)
            ' [Global].Nz supplies 'dbo' for a null Esquema and 100 for a null Porcentaje before
            ' the row is built.
            Dim data As New DataConsolidacion(o.Item("IDEjercicio"), o.Item("IDEmpresaConsolidacion"), o.Item("DescEmpresaConsolidacion"), o.Item("DataBaseNameConsolidacion"), o.Item("IDEjercicioConsolidacion"), [Global].Nz(o.Item("Esquema"), "dbo"), [Global].Nz(o.Item("Porcentaje"), 100))
            ProcessServer.ExecuteTask(Of DataConsolidacion)(AddressOf ConsolidacionInsert, data, services)
        Next


        Return dtGridConsolidacion
    End Function
    ''' <summary>
    ''' Writes the row with a literal INSERT; FechaUltimaConsolidacion is always stored as Null, so
    ''' a newly inserted row starts unflagged in GetUserConsolidacionCurrency.
    ''' </summary>
    <Task()> Public Shared Sub ConsolidacionInsert(ByVal data As DataConsolidacion, ByVal services As ServiceProvider)
        ' Str writes the percentage with a '.' decimal separator whatever the session culture,
        ' plus a leading space for non-negative values, so 62.5 becomes ' 62.5' inside the VALUES
        ' list.
        Dim sql As String = "INSERT INTO tbMaestroConsolidacion (IdEjercicio,IdEmpresaConsolidacion,IdEjercicioConsolidacion, " & _
        "DescEmpresaConsolidacion, DataBaseNameConsolidacion, Esquema, Porcentaje,FechaUltimaConsolidacion) VALUES (" & _
         [Global].Quoted(data.IDEjercicio) & _
    "," & [Global].Quoted(data.IDEmpresaConsolidacion.ToString) & _
    "," & [Global].Quoted(data.IDEjercicioConsolidacion) & _
    "," & [Global].Quoted(data.DescEmpresaConsolidacion) & _
    "," & [Global].Quoted(data.DataBaseName) & _
    "," & [Global].Quoted(data.Esquema) & _
    "," & Str(data.Porcentaje) & _
     ",Null)"
        AdminData.Execute(sql)
    End Sub

    ''' <summary>
    ''' Deletes master rows together with the matching consolidated journal entries in one of two
    ''' modes, and returns whether either mode applied.
    ''' </summary>
    <Task()> Public Shared Function ConsolidacionDelete(ByVal data As DataConsolidacion, ByVal services As ServiceProvider) As Boolean
        Dim strSQL As String
        Dim dataDelete As DiarioContable.DataDeleteWhereFilter
        Dim dtFilter As Filter
        Dim operationOK As Boolean = False

        ' Whole-exercise mode: with no company and no source exercise, every master row of
        ' IDEjercicio goes and DiarioContable.DeleteWhereFilter receives no filter.
        If data.IDEmpresaConsolidacion.Equals(System.Guid.Empty) AndAlso [Global].Length(data.IDEjercicioConsolidacion) = 0 Then
            strSQL = "DELETE FROM tbMaestroConsolidacion" & _
               " WHERE IdEjercicio=" & [Global].Quoted(data.IDEjercicio)

            AdminData.Execute(strSQL)

            dataDelete = New DiarioContable.DataDeleteWhereFilter(data.IDEjercicio, Nothing)

            ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, dataDelete, services)

            operationOK = True
        ElseIf Not data.IDEmpresaConsolidacion.Equals(System.Guid.Empty) AndAlso [Global].Length(data.IDEjercicioConsolidacion) > 0 Then
            strSQL = "DELETE FROM tbMaestroConsolidacion" & _
               " WHERE IdEjercicio=" & [Global].Quoted(data.IDEjercicio) & _
               " AND IdEmpresaConsolidacion=" & [Global].Quoted(data.IDEmpresaConsolidacion.ToString) & _
               " AND IdEjercicioConsolidacion=" & [Global].Quoted(data.IDEjercicioConsolidacion)

            AdminData.Execute(strSQL)

            ' The journal delete is limited to entries of this company and source exercise, the
            ' same pair removed from the master table above.
            dtFilter = New Filter()
            dtFilter.Add(New GuidFilterItem("IdEmpresaConsolidacion", data.IDEmpresaConsolidacion))
            dtFilter.Add(New StringFilterItem("IdEjercicioConsolidacion", data.IDEjercicioConsolidacion))
            dataDelete = New DiarioContable.DataDeleteWhereFilter(data.IDEjercicio, dtFilter)

            ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, dataDelete, services)

            operationOK = True
        End If

        Return operationOK
    End Function


#End Region

#Region " Validación y procesos "

    ''' <summary>
    ''' Runs the whole validation and returns the result object from services; when the access check
    ''' fails, no further check runs and only ValAccesoUsuarioEmpresas carries errors.
    ''' </summary>
    <Task()> Public Shared Function ValidarDatosConsolidacion(ByVal data As DataProcesoConsolidacion, ByVal services As ServiceProvider) As DataResultValidacionConsolidacion
        Dim dvValidacion As DataResultValidacionConsolidacion

        If data.ProcesoConsolidacion Then
            ' In consolidation mode with an elimination exercise, the current company's own
            ' elimination exercise is added as a source row, unless the grid already has a row for
            ' that exercise, company and source exercise.
            If [Global].Length(data.IDEjercicioEliminacion) > 0 Then

                Dim DBActual As Guid = AdminData.GetSessionInfo.DataBase.DataBaseID
                Dim strEsquemaDestino As String = ProcessServer.ExecuteTask(Of Object, String)(AddressOf Comunes.GetEsquemaBD, Nothing, services)

                Dim dtfilter As New Filter
                Dim dv As DataView

                dtfilter.Add(New StringFilterItem("IdEjercicio", data.IDEjercicioConsolidacion))
                dtfilter.Add(New StringFilterItem("IDEmpresaConsolidacion", DBActual))
                dtfilter.Add(New StringFilterItem("IDEjercicioConsolidacion", data.IDEjercicioEliminacion))

                dv = New DataView(data.MaestroConsolidacion, dtfilter.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)
                If dv.Count = 0 Then
                    Dim nrow As DataRow
                    nrow = data.MaestroConsolidacion.NewRow()
                    nrow("IdEjercicio") = data.IDEjercicioConsolidacion
                    nrow("IDEmpresaConsolidacion") = DBActual
                    nrow("IDEjercicioConsolidacion") = data.IDEjercicioEliminacion
                    nrow("DataBaseNameConsolidacion") = ProcessServer.ExecuteTask(Of Guid, String)(AddressOf GetDataBaseName, DBActual, services)
                    nrow("DescEmpresaConsolidacion") = AdminData.GetSessionInfo.DataBase.DataBaseDescription
                    ' The added row is weighted 100 and flagged Actualizar, so every validator
                    ' below and both journal processes include it.
                    nrow("Porcentaje") = 100
                    nrow("Actualizar") = True
                    nrow("Esquema") = strEsquemaDestino
                    data.MaestroConsolidacion.Rows.Add(nrow)
                End If

            End If

        End If

        ' The validators called below fetch this same service type and fill its tables, and this
        ' object is what the method returns.
        dvValidacion = services.GetService(Of DataResultValidacionConsolidacion)()

        If ProcessServer.ExecuteTask(Of DataProcesoConsolidacion, Boolean)(AddressOf ValidarAccesoUsuarioEmpresas, data, services) Then
            ' Elimination mode compares the sources with the elimination exercise, consolidation
            ' mode with the consolidation exercise.
            If Not data.ProcesoConsolidacion Then
                data.IDEjercicioProceso = data.IDEjercicioEliminacion
                ProcessServer.ExecuteTask(Of DataProcesoConsolidacion, Boolean)(AddressOf ValidacionEjercicios, data, services)
            Else
                data.IDEjercicioProceso = data.IDEjercicioConsolidacion
                ProcessServer.ExecuteTask(Of DataProcesoConsolidacion, Boolean)(AddressOf ValidacionEjercicios, data, services)

            End If
            ProcessServer.ExecuteTask(Of DataProcesoConsolidacion, Boolean)(AddressOf ValidacionPlanContable, data, services)
            ProcessServer.ExecuteTask(Of DataProcesoConsolidacion, Boolean)(AddressOf ValidacionCentrosCoste, data, services)
            ProcessServer.ExecuteTask(Of DataProcesoConsolidacion, Boolean)(AddressOf ValidacionCentrosGestion, data, services)
        End If
        Return dvValidacion
    End Function

    ''' <summary>
    ''' Reports each flagged row whose company is not among the databases returned by
    ''' Comunes.GetUserDataBases, one message per row, and returns False if any was found.
    ''' </summary>
    <Task()> Public Shared Function ValidarAccesoUsuarioEmpresas(ByVal data As DataProcesoConsolidacion, ByVal services As ServiceProvider) As Boolean
        Dim dvValidacion As DataResultValidacionConsolidacion = services.GetService(Of DataResultValidacionConsolidacion)()

        ' The error table is created on first use with a single Error column, and later calls
        ' append to it.
        If dvValidacion.ValAccesoUsuarioEmpresas Is Nothing Then
            dvValidacion.ValAccesoUsuarioEmpresas = New DataTable
            dvValidacion.ValAccesoUsuarioEmpresas.Columns.Add("Error", GetType(String))
        End If

        Dim checker As Boolean = True
        Dim dt As DataTable = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf Comunes.GetUserDataBases, Nothing, services)
        Dim dtfilter As New Filter
        Dim dtfilterrows As New Filter
        Dim strfilterrows As String

        dtfilterrows.Add(New BooleanFilterItem("Actualizar", True))
        strfilterrows = dtfilterrows.Compose(New AdoFilterComposer)

        Dim rows() As DataRow = data.MaestroConsolidacion.Select(strfilterrows)
        For i As Integer = 0 To rows.Length - 1
            Dim row As DataRow = rows(i)
            Dim dv As DataView
            Dim newrow As DataRow
            dtfilter.Clear()
            dtfilter.Add(New GuidFilterItem("IDBaseDatos", row("IDEmpresaConsolidacion")))
            Dim strFilter As String = dtfilter.Compose(New AdoFilterComposer)
            dv = New DataView(dt, strFilter, Nothing, DataViewRowState.CurrentRows)

            ' A company found in the user's list needs nothing; only the Else branch records a
            ' problem.
            If Not IsNothing(dv) AndAlso dv.Count <> 0 Then

            Else

                checker = False
                newrow = dvValidacion.ValAccesoUsuarioEmpresas.NewRow
                newrow("Error") = AdminData.GetMessageText([Global].ParseFormatString("No tiene permisos en la Empresa {0}.", row("DescEmpresaConsolidacion") & String.Empty))
                dvValidacion.ValAccesoUsuarioEmpresas.Rows.Add(newrow)

            End If

        Next

        Return checker

    End Function

    ''' <summary>
    ''' Compares each flagged source exercise with a reference read from IDEjercicioProceso in the
    ''' current database: start and end dates, auxiliary account digits, period count, both
    ''' currencies and the six DigitosMayor flags, adding one message per mismatch.
    ''' </summary>
    <Task()> Public Shared Function ValidacionEjercicios(ByVal data As DataProcesoConsolidacion, ByVal services As ServiceProvider) As Boolean
        Dim dvValidacion As DataResultValidacionConsolidacion = services.GetService(Of DataResultValidacionConsolidacion)()

        If dvValidacion.ValEjercicios Is Nothing Then
            dvValidacion.ValEjercicios = New DataTable
            dvValidacion.ValEjercicios.Columns.Add("Error", GetType(String))
        End If

        Dim dtfilterrows As New Filter
        Dim strfilterrows As String

        dtfilterrows.Add(New BooleanFilterItem("Actualizar", True))

        Dim boEjer As New EjercicioContable
        Dim boCierres As New Cierre

        Dim dtFechaDesde As Date
        Dim dtFechaHasta As Date
        ' -1, empty strings and Date.MinValue mark a reference value not yet known; when the
        ' reference exercise is missing, the first source row supplies the values instead.
        Dim NumeroPeriodos As Integer = -1
        Dim DigitosCuenta As Integer = -1
        Dim strMonedaA As String = String.Empty
        Dim strMonedaB As String = String.Empty
        Dim ArrayMayores As Boolean() = {False, False, False, False, False, False}
        Dim ValEjercicio As Boolean
        Dim IDEmpresaActual As Guid
        ' Kept so the session returns here after visiting the source databases.
        Dim IDBDOrigen As Guid = AdminData.GetSessionInfo.DataBase.DataBaseID      '---> Validacion de contabilidades entre bases de datos

        ValEjercicio = False

        ' --------------------------------------> DEFINE LA LISTA DE EJERCICIOS DE LA BD ACTUAL

        Dim dtEjer As DataTable = boEjer.SelOnPrimaryKey(data.IDEjercicioProceso)
        If Not IsNothing(dtEjer) AndAlso dtEjer.Rows.Count > 0 Then
            dtFechaDesde = dtEjer.Rows(0)("FechaDesde")
            dtFechaHasta = dtEjer.Rows(0)("FechaHasta")
            DigitosCuenta = dtEjer.Rows(0)("DigitosAuxiliar")

            Dim dtfilter As New Filter
            dtfilter.Add(New StringFilterItem("IDEjercicio", data.IDEjercicioProceso))
            Dim dataCierre As DataTable = boCierres.Filter(dtfilter)
            ' The period count is the number of Cierre rows of the exercise; with none,
            ' NumeroPeriodos stays -1 and the first source that has periods sets it.
            If Not IsNothing(dataCierre) AndAlso dataCierre.Rows.Count > 0 Then NumeroPeriodos = dataCierre.Rows.Count
            strMonedaA = dtEjer.Rows(0)("MonedaA")

            strMonedaB = dtEjer.Rows(0)("MonedaB")
            Dim I As Integer
            For I = 1 To 6
                Dim strfield As String = "DigitosMayor" & I
                ' ArrayMayores starts all False, so each flag simply takes the reference
                ' exercise's value.
                If Not ArrayMayores(I - 1) Then ArrayMayores(I - 1) = dtEjer.Rows(0)(strfield)
            Next

        End If

        Dim newrow As DataRow

        strfilterrows = dtfilterrows.Compose(New AdoFilterComposer)

        Dim rows() As DataRow = data.MaestroConsolidacion.Select(strfilterrows)
        For i As Integer = 0 To rows.Length - 1
            Dim row As DataRow = rows(i)
            ' IDEmpresaActual starts as Guid.Empty, so the first row always switches; consecutive
            ' rows of the same company reuse the connection, and each switch commits first.
            If IDEmpresaActual <> CType(row("IDEmpresaConsolidacion"), Guid) Then
                AdminData.CommitTx(True)
                AdminData.SetCurrentConnection(row("IDEmpresaConsolidacion"))
                IDEmpresaActual = CType(row("IDEmpresaConsolidacion"), Guid)
            End If
            ' Read through the row company's connection, so the exercise is looked up in that
            ' company's database.
            Dim dtEj As DataTable = boEjer.SelOnPrimaryKey(row("IDEjercicioConsolidacion"))
            If Not IsNothing(dtEj) AndAlso dtEj.Rows.Count > 0 Then

                If dtFechaDesde = Date.MinValue Then
                    dtFechaDesde = dtEj.Rows(0)("FechaDesde")
                ElseIf dtFechaDesde <> dtEj.Rows(0)("FechaDesde") Then
                    newrow = dvValidacion.ValEjercicios.NewRow
                    newrow("Error") = AdminData.GetMessageText([Global].ParseFormatString("Existen Ejercicios Contables con distinta fecha de inicio. Empresa: {0}  Ejercicio: {1}", _
                    [Global].Quoted(CStr(row("DescEmpresaConsolidacion"))), [Global].Quoted(CStr(row("IDEjercicioConsolidacion")))))
                    dvValidacion.ValEjercicios.Rows.Add(newrow)
                End If

                If dtFechaHasta = Date.MinValue Then
                    dtFechaHasta = dtEj.Rows(0)("FechaHasta")
                ElseIf dtFechaHasta <> dtEj.Rows(0)("FechaHasta") Then
                    newrow = dvValidacion.ValEjercicios.NewRow
                    newrow("Error") = AdminData.GetMessageText([Global].ParseFormatString("Existen Ejercicios Contables con distinta fecha de fin. Empresa: {0}  Ejercicio: {1}", _
                    [Global].Quoted(CStr(row("DescEmpresaConsolidacion"))), [Global].Quoted(CStr(row("IDEjercicioConsolidacion")))))
                    dvValidacion.ValEjercicios.Rows.Add(newrow)
                End If

                If DigitosCuenta = -1 Then
                    DigitosCuenta = dtEj.Rows(0)("DigitosAuxiliar")
                ElseIf DigitosCuenta <> dtEj.Rows(0)("DigitosAuxiliar") Then
                    newrow = dvValidacion.ValEjercicios.NewRow
                    newrow("Error") = AdminData.GetMessageText([Global].ParseFormatString("Existen Ejercicios Contables con con distinto tamaño de Cuentas Auxiliares. Empresa: {0}  Ejercicio: {1}", _
                     [Global].Quoted(CStr(row("DescEmpresaConsolidacion"))), [Global].Quoted(CStr(row("IDEjercicioConsolidacion")))))
                    dvValidacion.ValEjercicios.Rows.Add(newrow)
                End If

                Dim dtFilterC As New Filter
                dtFilterC.Add(New StringFilterItem("IDEjercicio", row("IDEjercicioConsolidacion")))
                Dim dtCierreCons As DataTable = boCierres.Filter(dtFilterC)
                ' A source with no Cierre rows is reported as having no periods instead of being
                ' compared.
                If Not IsNothing(dtCierreCons) AndAlso dtCierreCons.Rows.Count > 0 Then
                    If NumeroPeriodos = -1 Then
                        NumeroPeriodos = dtCierreCons.Rows.Count
                    ElseIf NumeroPeriodos <> dtCierreCons.Rows.Count Then
                        newrow = dvValidacion.ValEjercicios.NewRow
                        newrow("Error") = AdminData.GetMessageText([Global].ParseFormatString("Existen Ejercicios Contables con con distinto número de Períodos. Empresa: {0}  Ejercicio: {1}", _
                        [Global].Quoted(CStr(row("DescEmpresaConsolidacion"))), [Global].Quoted(CStr(row("IDEjercicioConsolidacion")))))
                        dvValidacion.ValEjercicios.Rows.Add(newrow)
                    End If
                Else
                    newrow = dvValidacion.ValEjercicios.NewRow
                    newrow("Error") = AdminData.GetMessageText([Global].ParseFormatString("El Ejercicio Contable {0} de la empresa {1} no tiene definidos sus períodos.", _
                          [Global].Quoted(CStr(row("IDEjercicioConsolidacion"))), [Global].Quoted(CStr(row("DescEmpresaConsolidacion")))))
                    dvValidacion.ValEjercicios.Rows.Add(newrow)
                End If

                If strMonedaA = String.Empty Then
                    strMonedaA = dtEj.Rows(0)("MonedaA")
                ElseIf strMonedaA <> dtEj.Rows(0)("MonedaA") Then
                    newrow = dvValidacion.ValEjercicios.NewRow
                    newrow("Error") = AdminData.GetMessageText([Global].ParseFormatString("Existen Ejercicios Contables con distinta Moneda A. Empresa: {0}  Ejercicio: {1}", _
                         [Global].Quoted(CStr(row("DescEmpresaConsolidacion"))), [Global].Quoted(CStr(row("IDEjercicioConsolidacion")))))
                    dvValidacion.ValEjercicios.Rows.Add(newrow)
                End If

                If strMonedaB = String.Empty Then
                    strMonedaB = dtEj.Rows(0)("MonedaB")
                ElseIf strMonedaB <> dtEj.Rows(0)("MonedaB") Then
                    newrow = dvValidacion.ValEjercicios.NewRow
                    newrow("Error") = AdminData.GetMessageText([Global].ParseFormatString("Existen Ejercicios Contables con distinta Moneda B. Empresa: {0}  Ejercicio: {1}", _
                         [Global].Quoted(CStr(row("DescEmpresaConsolidacion"))), [Global].Quoted(CStr(row("IDEjercicioConsolidacion")))))
                    dvValidacion.ValEjercicios.Rows.Add(newrow)
                End If

                Dim J As Integer
                ' Each of the six flags is compared on its own, so a single source can add up to
                ' six 'distintos Mayores' messages.
                For J = 1 To 6
                    Dim strfield As String = "DigitosMayor" & J
                    If Not ArrayMayores(J - 1) Then
                        If ArrayMayores(J - 1) <> CBool(dtEj.Rows(0)(strfield)) Then
                            newrow = dvValidacion.ValEjercicios.NewRow
                            newrow("Error") = AdminData.GetMessageText([Global].ParseFormatString("Existen Ejercicios Contables con distintos Mayores. Empresa: {0}  Ejercicio: {1}", _
                                 [Global].Quoted(CStr(row("DescEmpresaConsolidacion"))), [Global].Quoted(CStr(row("IDEjercicioConsolidacion")))))
                            dvValidacion.ValEjercicios.Rows.Add(newrow)
                        End If
                    Else
                        If ArrayMayores(J - 1) <> CBool(dtEj.Rows(0)(strfield)) Then
                            newrow = dvValidacion.ValEjercicios.NewRow
                            newrow("Error") = AdminData.GetMessageText([Global].ParseFormatString("Existen Ejercicios Contables con distintos Mayores. Empresa: {0}  Ejercicio: {1}", _
                                [Global].Quoted(CStr(row("DescEmpresaConsolidacion"))), [Global].Quoted(CStr(row("IDEjercicioConsolidacion")))))
                            dvValidacion.ValEjercicios.Rows.Add(newrow)
                        End If
                    End If
                Next
            End If
        Next

        ' Commits the last source database's transaction and returns to the starting database.
        AdminData.CommitTx(True)
        AdminData.SetCurrentConnection(IDBDOrigen)                                                              '---> Validacion de contabilidades entre bases de datos

        ' Success means ValEjercicios has no row at all, counting any rows it already held when
        ' this method began.
        ValEjercicio = dvValidacion.ValEjercicios.Rows.Count = 0

        Return ValEjercicio

    End Function

    ''' <summary>
    ''' Finds accounts of each source plan that the current database's plan lacks, with one
    ''' cross-database query per flagged row of non-zero Porcentaje, and appends them to
    ''' ValPlanContable.
    ''' </summary>
    <Task()> Public Shared Function ValidacionPlanContable(ByVal data As DataProcesoConsolidacion, ByVal services As ServiceProvider) As Boolean
        Dim dvValidacion As DataResultValidacionConsolidacion = services.GetService(Of DataResultValidacionConsolidacion)()

        Dim dtfilter As Filter
        Dim strfilterrows As String
        Dim dtCont As DataTable
        Dim strsql As String

        ' Computed while the session is on the current database, so this is the target name,
        ' possibly server-prefixed, used inside the subqueries.
        Dim DBOrigen As String = ProcessServer.ExecuteTask(Of Guid, String)(AddressOf GetDataBaseName, AdminData.GetSessionInfo.DataBase.DataBaseID, services)                     ' La BD Origen ha de estar a la "Escucha" lequis->tablas
        Dim strEsquemaOrigen As String
        Dim strEsquemaDestino As String

        dtfilter = New Filter()
        dtfilter.Add(New NumberFilterItem("Porcentaje", FilterOperator.NotEqual, 0))
        dtfilter.Add(New BooleanFilterItem("Actualizar", True))
        strEsquemaDestino = ProcessServer.ExecuteTask(Of Object, String)(AddressOf Comunes.GetEsquemaBD, Nothing, services)
        strfilterrows = dtfilter.Compose(New AdoFilterComposer)

        Dim rows() As DataRow = data.MaestroConsolidacion.Select(strfilterrows)
        For i As Integer = 0 To rows.Length - 1
            Dim row As DataRow = rows(i)
            Dim strIDEjercicioConsolidacion As String = row("IDEjercicioConsolidacion")
            ' Source names are bracket-quoted, so a stored '[SRV1].Conta' with schema dbo builds
            ' '[SRV1].[Conta].[dbo].tbPlanContable'.
            Dim strDataBaseNameConsolidacion As String = QuoteDataBaseName(CStr(row("DataBaseNameConsolidacion")))
            Dim EmpresaEntidadDescripcion As String = row("DescEmpresaConsolidacion")
            strEsquemaOrigen = QuoteIdentifier(CStr([Global].Nz(row("Esquema"), "dbo")))

            ' Compared with the target's consolidation exercise here; the block below repeats the
            ' query against the elimination exercise, so one row can add missing accounts from
            ' both.
            If [Global].Length(data.IDEjercicioConsolidacion) > 0 Then
                strsql = "(SELECT " & [Global].Quoted(EmpresaEntidadDescripcion) & " AS EmpresaCons, IDEjercicio,IDCContable,DescCContable,FechaUltimaConciliacion,Venta, Compra, Gasto, Inversion, IDGrupoAmortiz, Balance, Auxiliar, Analitica, Propietario, IdEmpresaConsolidacion, IDContador, IDAgrupacion "
                strsql &= "FROM  " & strDataBaseNameConsolidacion & "." & strEsquemaOrigen & ".tbPlanContable WHERE IDEjercicio= " & [Global].Quoted(strIDEjercicioConsolidacion) & " AND "
                strsql &= "IDCContable NOT IN (SELECT IDCContable "
                strsql &= "FROM " & DBOrigen & "." & strEsquemaDestino & ".tbPlanContable  "
                strsql &= "WHERE IDEjercicio = " & [Global].Quoted(data.IDEjercicioConsolidacion) & "))"
                dtCont = AdminData.Execute(strsql, ExecuteCommand.FillDataTable)

                If dvValidacion.ValPlanContable Is Nothing Then
                    ' The first result is copied to give ValPlanContable its columns; later
                    ' results are imported into it row by row.
                    dvValidacion.ValPlanContable = dtCont.Copy
                Else
                    For Each newrow As DataRow In dtCont.Rows
                        dvValidacion.ValPlanContable.ImportRow(newrow)
                    Next
                End If

            End If

            If [Global].Length(data.IDEjercicioEliminacion) > 0 Then
                strsql = "(SELECT " & [Global].Quoted(EmpresaEntidadDescripcion) & " AS EmpresaCons, IDEjercicio,IDCContable,DescCContable,FechaUltimaConciliacion,Venta, Compra, Gasto, Inversion, IDGrupoAmortiz, Balance, Auxiliar, Analitica, Propietario, IdEmpresaConsolidacion, IDContador, IDAgrupacion "
                strsql &= "FROM  " & strDataBaseNameConsolidacion & "." & strEsquemaOrigen & ".tbPlanContable WHERE IDEjercicio= " & [Global].Quoted(strIDEjercicioConsolidacion) & " AND "
                strsql &= "IDCContable NOT IN (SELECT IDCContable "
                strsql &= "FROM " & DBOrigen & "." & strEsquemaDestino & ".tbPlanContable  "
                strsql &= "WHERE IDEjercicio = " & [Global].Quoted(data.IDEjercicioEliminacion) & "))"
                dtCont = AdminData.Execute(strsql, ExecuteCommand.FillDataTable)

                If dvValidacion.ValPlanContable Is Nothing Then
                    dvValidacion.ValPlanContable = dtCont.Copy
                Else
                    For Each newrow As DataRow In dtCont.Rows
                        dvValidacion.ValPlanContable.ImportRow(newrow)
                    Next
                End If

            End If
        Next

        Return (dvValidacion.ValPlanContable Is Nothing OrElse dvValidacion.ValPlanContable.Rows.Count = 0)
    End Function

    ''' <summary>
    ''' Lists cost centres used in each source's vProcesoConsolidacionAnalitica for its exercise
    ''' that the target's tbMaestroCentroCosteAnalitica lacks, and accumulates them in
    ''' ValCentrosCoste.
    ''' </summary>
    <Task()> Public Shared Function ValidacionCentrosCoste(ByVal data As DataProcesoConsolidacion, ByVal services As ServiceProvider) As Boolean

        Dim dvValidacion As DataResultValidacionConsolidacion = services.GetService(Of DataResultValidacionConsolidacion)()

        Dim dtfilter As Filter
        Dim strfilterrows As String
        Dim dtCont As DataTable
        Dim strsql As String

        Dim DBOrigen As String = ProcessServer.ExecuteTask(Of Guid, String)(AddressOf GetDataBaseName, AdminData.GetSessionInfo.DataBase.DataBaseID, services)                     ' La BD Origen ha de estar a la "Escucha" lequis->tablas
        Dim strEsquemaOrigen As String
        Dim strEsquemaDestino As String

        dtfilter = New Filter()
        dtfilter.Add(New NumberFilterItem("Porcentaje", FilterOperator.NotEqual, 0))
        dtfilter.Add(New BooleanFilterItem("Actualizar", True))
        strEsquemaDestino = ProcessServer.ExecuteTask(Of Object, String)(AddressOf Comunes.GetEsquemaBD, Nothing, services)
        strfilterrows = dtfilter.Compose(New AdoFilterComposer)


        Dim rows() As DataRow = data.MaestroConsolidacion.Select(strfilterrows)
        For i As Integer = 0 To rows.Length - 1
            Dim row As DataRow = rows(i)
            Dim strIDEjercicioConsolidacion As String = row("IDEjercicioConsolidacion")
            Dim strDataBaseNameConsolidacion As String = QuoteDataBaseName(CStr(row("DataBaseNameConsolidacion")))
            strEsquemaOrigen = QuoteIdentifier(CStr([Global].Nz(row("Esquema"), "dbo")))


            ' The column is selected twice; filling a DataTable gives the second copy a numbered
            ' name such as IDCentroCoste1.
            strsql = " SELECT DISTINCT IDCentroCoste, IDCentroCoste "
            strsql &= "FROM  " & strDataBaseNameConsolidacion & "." & strEsquemaOrigen & ".vProcesoConsolidacionAnalitica "
            strsql &= "WHERE IDEjercicio= " & [Global].Quoted(strIDEjercicioConsolidacion) & " AND "
            strsql &= "IDCentroCoste NOT IN (SELECT IDCentroCoste "
            ' Unlike the plan check, the target side is not limited to an exercise: any cost
            ' centre defined in the target master counts as present.
            strsql &= "FROM " & DBOrigen & "." & strEsquemaDestino & ".tbMaestroCentroCosteAnalitica)"
            dtCont = AdminData.Execute(strsql, ExecuteCommand.FillDataTable)


            If dvValidacion.ValCentrosCoste Is Nothing Then
                dvValidacion.ValCentrosCoste = dtCont.Copy
            Else
                For Each newrow As DataRow In dtCont.Rows
                    dvValidacion.ValCentrosCoste.ImportRow(newrow)
                Next
            End If


        Next

        Return (dvValidacion.ValCentrosCoste Is Nothing OrElse dvValidacion.ValCentrosCoste.Rows.Count = 0)

    End Function

    ''' <summary>
    ''' Same check as ValidacionCentrosCoste for management centres, against the target's
    ''' tbMaestroCentroGestion.
    ''' </summary>
    <Task()> Public Shared Function ValidacionCentrosGestion(ByVal data As DataProcesoConsolidacion, ByVal services As ServiceProvider) As Boolean

        Dim dvValidacion As DataResultValidacionConsolidacion = services.GetService(Of DataResultValidacionConsolidacion)()

        Dim dtfilter As Filter
        Dim strfilterrows As String
        Dim dtCont As DataTable
        Dim strsql As String

        Dim DBOrigen As String = ProcessServer.ExecuteTask(Of Guid, String)(AddressOf GetDataBaseName, AdminData.GetSessionInfo.DataBase.DataBaseID, services)                     ' La BD Origen ha de estar a la "Escucha" lequis->tablas
        Dim strEsquemaOrigen As String
        Dim strEsquemaDestino As String

        dtfilter = New Filter()
        dtfilter.Add(New NumberFilterItem("Porcentaje", FilterOperator.NotEqual, 0))
        dtfilter.Add(New BooleanFilterItem("Actualizar", True))
        strEsquemaDestino = ProcessServer.ExecuteTask(Of Object, String)(AddressOf Comunes.GetEsquemaBD, Nothing, services)
        strfilterrows = dtfilter.Compose(New AdoFilterComposer)


        Dim rows() As DataRow = data.MaestroConsolidacion.Select(strfilterrows)
        For i As Integer = 0 To rows.Length - 1
            Dim row As DataRow = rows(i)
            Dim strIDEjercicioConsolidacion As String = row("IDEjercicioConsolidacion")
            Dim strDataBaseNameConsolidacion As String = QuoteDataBaseName(CStr(row("DataBaseNameConsolidacion")))
            strEsquemaOrigen = QuoteIdentifier(CStr([Global].Nz(row("Esquema"), "dbo")))


            strsql = " SELECT DISTINCT IDCentroGestion, IDCentroGestion "
            strsql &= "FROM  " & strDataBaseNameConsolidacion & "." & strEsquemaOrigen & ".vProcesoConsolidacionAnalitica "
            strsql &= "WHERE IDEjercicio= " & [Global].Quoted(strIDEjercicioConsolidacion) & " AND "
            strsql &= "IDCentroGestion NOT IN (SELECT IDCentroGestion "
            strsql &= "FROM " & DBOrigen & "." & strEsquemaDestino & ".tbMaestroCentroGestion)"
            dtCont = AdminData.Execute(strsql, ExecuteCommand.FillDataTable)


            If dvValidacion.ValCentrosGestion Is Nothing Then
                dvValidacion.ValCentrosGestion = dtCont.Copy
            Else
                For Each newrow As DataRow In dtCont.Rows
                    dvValidacion.ValCentrosGestion.ImportRow(newrow)
                Next
            End If


        Next

        Return (dvValidacion.ValCentrosGestion Is Nothing OrElse dvValidacion.ValCentrosGestion.Rows.Count = 0)

    End Function


    ''' <summary>
    ''' Hands the consolidation to sp_ProcesoConsolidacionDiario: the consolidation exercise, the
    ''' current database ID, name and description, and a composed filter on IDEjercicio plus the
    ''' flagged company and exercise pairs.
    ''' </summary>
    <Task()> Public Shared Sub ProcesoConsolidacionDiario(ByVal data As DataProcesoConsolidacion, ByVal services As ServiceProvider)

        Dim DBOrigen As Guid = AdminData.GetSessionInfo.DataBase.DataBaseID      '---> Validacion de contabilidades entre bases de datos

        Dim DBActual As String = ProcessServer.ExecuteTask(Of Guid, String)(AddressOf GetDataBaseName, AdminData.GetSessionInfo.DataBase.DataBaseID, services)
        Dim DBActualDesc As String = AdminData.GetSessionInfo.DataBase.DataBaseDescription

        Dim dtFilterGeneral As New Filter
        dtFilterGeneral.Add(New StringFilterItem("IDEjercicio", data.IDEjercicioConsolidacion))
        ' The pairs are joined with Or and added as one group under the IDEjercicio condition, so
        ' two flagged rows give IDEjercicio = X AND ((company A AND exercise 1) OR (company B AND
        ' exercise 2)).
        Dim dtFilterWhere As New Filter(FilterUnionOperator.Or)

        For Each Row As DataRow In data.MaestroConsolidacion.Rows
            ' Unlike the validators, Porcentaje is not checked here, so a flagged row at 0 percent
            ' is still passed on.
            If CBool(Row.Item("Actualizar")) = True Then
                Dim flt As New Filter

                flt.Add(New GuidFilterItem("IDEmpresaConsolidacion", Row.Item("IDEmpresaConsolidacion")))
                flt.Add(New StringFilterItem("IDEjercicioConsolidacion", Row.Item("IDEjercicioConsolidacion")))
                dtFilterWhere.Add(flt)
            End If
        Next

        dtFilterGeneral.Add(dtFilterWhere)

        Dim strTabla As String = "sp_ProcesoConsolidacionDiario"
        AdminData.ExecuteNonQuery(strTabla, False, data.IDEjercicioConsolidacion, DBOrigen, DBActual, DBActualDesc, AdminData.ComposeFilter(dtFilterGeneral))

    End Sub
    ''' <summary>
    ''' Hands the elimination to sp_ProcesoEliminacionDiario with the elimination exercise, the
    ''' current database name and a filter built like the consolidation one.
    ''' </summary>
    <Task()> Public Shared Sub ProcesoEliminacionDiario(ByVal data As DataProcesoConsolidacion, ByVal services As ServiceProvider)

        Dim DBActual As String = ProcessServer.ExecuteTask(Of Guid, String)(AddressOf GetDataBaseName, AdminData.GetSessionInfo.DataBase.DataBaseID, services)

        Dim dtFilter As New Filter
        ' The IDEjercicio condition is taken from the first grid row; with an empty grid the
        ' filter holds only the Or group.
        If data.MaestroConsolidacion.Rows.Count > 0 Then
            dtFilter.Add(New StringFilterItem("IDEjercicio", data.MaestroConsolidacion.Rows(0).Item("IDEjercicio")))
        End If

        Dim dtWhere As New Filter(FilterUnionOperator.Or)

        For Each Row As DataRow In data.MaestroConsolidacion.Rows
            If CBool(Row.Item("Actualizar")) = True Then
                Dim flt As New Filter

                flt.Add(New GuidFilterItem("IDEmpresaConsolidacion", Row.Item("IDEmpresaConsolidacion")))
                flt.Add(New StringFilterItem("IDEjercicioConsolidacion", Row.Item("IDEjercicioConsolidacion")))
                dtWhere.Add(flt)
            End If
        Next

        dtFilter.Add(dtWhere)

        Dim strTabla As String = "sp_ProcesoEliminacionDiario"
        AdminData.ExecuteNonQuery(strTabla, False, data.IDEjercicioEliminacion, DBActual, AdminData.ComposeFilter(dtFilter))

    End Sub

    ''' <summary>
    ''' Attaches the two column-change handlers below to the company and source exercise columns.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim oRules As New BusinessRules
        oRules.Add("IDEmpresaConsolidacion", AddressOf CambioEmpresaConsolidacion)

        oRules.Add("IDEjercicioConsolidacion", AddressOf CambioEjercicioConsolidacion)

        Return oRules
    End Function
    ''' <summary>
    ''' Rejects an empty company through ApplicationService.GenerateError.
    ''' </summary>
    <Task()> Public Shared Sub CambioEmpresaConsolidacion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If [Global].Length(data.Value) = 0 Then ApplicationService.GenerateError("La Empresa es un dato obligatorio.")
    End Sub

    ''' <summary>
    ''' After checking that the exercise is given, reads it in the selected company's database and
    ''' copies its two currencies, ID and text, into the current row.
    ''' </summary>
    <Task()> Public Shared Sub CambioEjercicioConsolidacion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If [Global].Length(data.Value) = 0 Then ApplicationService.GenerateError("Es obligatorio introducir el Ejercicio Contable.")
        ' The value is written into the row first so that the reads of data.Current below already
        ' see it.
        data.Current(data.ColumnName) = data.Value

        Dim IDBDOrigen As Guid = AdminData.GetSessionInfo.DataBase.DataBaseID
        Dim IDEmpresaConsolidacion As Guid = CType(data.Current("IDEmpresaConsolidacion"), Guid)
        ' With no company chosen yet, only the required-value check runs.
        If Not IDEmpresaConsolidacion.Equals(System.Guid.Empty) Then
            ' The connection moves only for another company; for the current one the exercise is
            ' read in place.
            If CType(data.Current("IDEmpresaConsolidacion"), Guid) <> IDBDOrigen Then
                AdminData.CommitTx(True)
                AdminData.SetCurrentConnection(data.Current("IDEmpresaConsolidacion"))
            End If

            Dim BoEjer As New EjercicioContable
            Dim dtEjer As DataTable = BoEjer.SelOnPrimaryKey(data.Current("IDEjercicioConsolidacion"))

            ' Currency details come from the MonedaCache service rather than from a query on the
            ' company's database.
            Dim svcMoneda As MonedaCache = services.GetService(Of MonedaCache)()

            Dim Moneda1 As MonedaInfo = svcMoneda.GetMoneda(dtEjer.Rows(0)("MonedaA"))
            Dim Moneda2 As MonedaInfo = svcMoneda.GetMoneda(dtEjer.Rows(0)("MonedaB"))

            data.Current("IDMonedaA") = Moneda1.ID
            data.Current("DescMonedaA") = Moneda1.Texto

            data.Current("IDMonedaB") = Moneda2.ID
            data.Current("DescMonedaB") = Moneda2.Texto

            ' Mirrors the switch above so the session ends on the starting database.
            If CType(data.Current("IDEmpresaConsolidacion"), Guid) <> IDBDOrigen Then
                AdminData.CommitTx(True)
                AdminData.SetCurrentConnection(IDBDOrigen)
            End If
        End If
    End Sub

#End Region

End Class
