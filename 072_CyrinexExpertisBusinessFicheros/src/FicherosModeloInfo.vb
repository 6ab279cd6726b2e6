' Business helper for the entity tbFicherosModeloInfo, whose rows link a model number (IDModelo)
' to the screen aliases (Formulario) that show its information, each row with a set of filter
' flags. On add and on update, AsignarIdentificador gives new rows a Guid key. On validate,
' ValidarDatosObligatorios checks the model and the screen alias. GetProgramasModelo reads the
' rows for one model and copies each into a serializable DataFicherosModeloInfo. GetPrograms
' returns the xProgram table on its own.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL

Public Class FicherosModeloInfo
    Inherits BusinessHelper
    ''' <summary>
    ''' Passed to the base constructor, so every inherited data operation of this helper works on
    ''' this entity.
    ''' </summary>
    Private Const cnEntidad As String = "tbFicherosModeloInfo"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    #Region " Reglas de Actualización "

    ''' <summary>
    ''' Lugar donde insertar las reglas específicas de insercción del BO
    ''' </summary>
    ''' <param name="addnewProcess">Proceso</param>
    ''' <remarks>
    ''' La función debe delegar en la clase BobusinessBase, para que las reglas mantega la coherencia
    ''' </remarks>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        ' The base add rules are registered before the local key task, so both sets apply to new
        ' rows.
        MyBase.RegisterAddnewTasks(addnewProcess)

        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The two checks are independent: an empty IDModelo or an empty Formulario each reaches
        ' GenerateError with its own message.
        If Length(data("IDModelo")) = 0 Then
            ApplicationService.GenerateError("El Número de Modelo es Obligatorio.")
        End If
        If Length(data("Formulario")) = 0 Then
            ApplicationService.GenerateError("Debe indicar el Alias de la/s pantalla/s que mostrarán la información.")
        End If
    End Sub

    ''' <summary>
    ''' Lugar donde insertar las reglas específicas de actualización del BO
    ''' </summary>
    ''' <param name="updateProcess">Proceso</param>
    ''' <remarks>
    ''' La función debe delegar en la clase BobusinessBase, para que las reglas mantega la coherencia
    ''' </remarks>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        ' This is the same task used on add. It only acts on rows still in the Added state, so
        ' updating an existing row never changes its key.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            ' A null key or Guid.Empty is replaced. A non-empty Guid set by the caller is kept, so
            ' running the task on add and again on update leaves the key as first assigned.
            If IsDBNull(data("IDModeloInfo")) OrElse data("IDModeloInfo").Equals(Guid.Empty) Then
                data("IDModeloInfo") = Guid.NewGuid()
            End If
        End If
    End Sub


    #End Region

    #Region " Métodos Públicos "

    <Task()> Public Shared Function GetPrograms(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        ' The data argument is ignored. Every column of every row in xProgram is returned, without
        ' any filter.
        Return AdminData.Execute("SELECT * FROM xProgram", Engine.DAL.ExecuteCommand.DataSet, True)
    End Function

    ''' <summary>
    ''' Dato el número de  modelo devuelve la lista de programas asociados al mismo
    ''' </summary>
    ''' <param name="IDModelo">Número de Modelo (ej: 349)</param>
    ''' <returns>Lista de Programas asociados al modelo indicado</returns>
    <Task()> Public Shared Function GetProgramasModelo(ByVal IDModelo As String, ByVal services As ServiceProvider) As List(Of DataFicherosModeloInfo)
        Dim dtResultado As DataTable
        Dim oRow As DataRow
        Dim oData As DataFicherosModeloInfo
        Dim oResultado As List(Of DataFicherosModeloInfo)

        oResultado = New List(Of DataFicherosModeloInfo)

        ' Only rows whose IDModelo equals the given value are kept. The other two filter arguments
        ' are passed as Nothing.
        dtResultado = New FicherosModeloInfo().Filter(New FilterItem("IDModelo", IDModelo), Nothing, Nothing)

        ' When no rows match, the loop is skipped and an empty list is returned, never Nothing.
        If dtResultado.Rows.Count > 0 Then
            For Each oRow In dtResultado.Rows
                oData = New DataFicherosModeloInfo
                ' The model number comes from the parameter, not from the row.
                oData.IDModelo = IDModelo
                oData.AliasPrograma = oRow("Formulario")
                oData.Descripcion = oRow("Descripcion")

                ' The flag columns are assigned straight to Boolean fields.
                oData.FiltroFechaDesde = oRow("FiltroFechaDesde")
                oData.FiltroFechaHasta = oRow("FiltroFechaHasta")
                oData.FiltroNDeclaracionIVA = oRow("FiltroNDeclaracionIVA")
                oData.FiltroAñoDeclaracionIVA = oRow("FiltroAñoDeclaracionIVA")
                oData.FiltroCEE = oRow("FiltroCEE")
                oData.FiltroExtranjero = oRow("FiltroExtranjero")

                oResultado.Add(oData)
            Next
        End If

        Return oResultado
    End Function

    #End Region

End Class

''' <summary>
''' GetProgramasModelo never sets ID or FiltroDeclarado. FiltroDeclarado therefore keeps the True
''' set by the constructor, while the other flags start as False.
''' </summary>
<System.Serializable()> _
Public Class DataFicherosModeloInfo
    Public ID As String
    Public IDModelo As String
    Public AliasPrograma As String
    Public Descripcion As String
    Public FiltroDeclarado As Boolean
    Public FiltroFechaDesde As Boolean
    Public FiltroFechaHasta As Boolean
    Public FiltroNDeclaracionIVA As Boolean
    Public FiltroAñoDeclaracionIVA As Boolean
    Public FiltroCEE As Boolean
    Public FiltroExtranjero As Boolean

    Public Sub New()
        FiltroDeclarado = True
    End Sub
End Class
