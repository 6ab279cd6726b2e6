' Characteristics that configure items (004 Articulos: MntoCaracteristica with its values and
' variables, frmMntoCaracteristica with those of a family): a characteristic (tbMaestroCaracteristica)
' is a value entered (TipoCaracteristica) or worked out from a formula (IDFormula, Variables), with a
' list of values or a range (TipoValor, tbCaracteristicaValor), possibly within a group
' (tbCaracteristicaAgrupacion) and below another characteristic (IDCaracteristicaPadre).

Public Class Caracteristica
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroCaracteristica"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDCaracteristica")) = 0 Then ApplicationService.GenerateError("La Característica es un dato obligatorio.")
        If Length(data("DescCaracteristica")) = 0 Then ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
    End Sub

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf BorrarValoresYVariables)
    End Sub

    ''' <summary>A characteristic's values and variables go with it.</summary>
    <Task()> Public Shared Sub BorrarValoresYVariables(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim f As New StringFilterItem("IDCaracteristica", data("IDCaracteristica", DataRowVersion.Original))
        Dim valores As New CaracteristicaValor
        valores.Delete(valores.Filter(f))
        Dim variables As New CaracteristicaVariable
        variables.Delete(variables.Filter(f))
    End Sub
End Class

''' <summary>The values of a characteristic (tbCaracteristicaValor: IDCaracteristica, Valor, DescValor).</summary>
Public Class CaracteristicaValor
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbCaracteristicaValor"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

''' <summary>The variables of a formula characteristic (tbCaracteristicaVariable: IDCaracteristica, IDVariable, the characteristic it takes).</summary>
Public Class CaracteristicaVariable
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbCaracteristicaVariable"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

''' <summary>Groups of characteristics (tbCaracteristicaAgrupacion: IdAgrupacion, DescAgrupacion).</summary>
Public Class CaracteristicaAgrupacion
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbCaracteristicaAgrupacion"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

''' <summary>The characteristics of the items of a family (tbMaestroFamiliaCaracteristica: IDTipo, IDFamilia, IDCaracteristica).</summary>
Public Class FamiliaCaracteristica
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroFamiliaCaracteristica"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
