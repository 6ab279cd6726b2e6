''' <summary>
''' Categories of the CRM companies (tbMaestroCategoriaEmpresa). A category marked ObligatorioID
''' holds, for each company, the code of a record of another entity (Entidad: "Cliente",
''' "Proveedor"): the customer or supplier the company is.
''' </summary>
Partial Public Class CategoriaEmpresa
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbMaestroCategoriaEmpresa"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDCategoriaEmpresa")) = 0 Then ApplicationService.GenerateError("El código es un dato obligatorio.")
        If Length(data("DescCategoriaEmpresa")) = 0 Then ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable = New CategoriaEmpresa().SelOnPrimaryKey(data("IDCategoriaEmpresa"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then ApplicationService.GenerateError("El Código introducido ya existe.")
        End If
    End Sub

    ''' <summary>
    ''' The category that holds, for each company, its record of the entity named (the first one
    ''' marked ObligatorioID whose Entidad is that name); an empty string when there is none.
    ''' </summary>
    <Task()> Public Shared Function GetCategoriaEmpresa(ByVal Entidad As String, ByVal services As ServiceProvider) As String
        If Length(Entidad) = 0 Then Return String.Empty
        Dim f As New Filter
        f.Add(New StringFilterItem("Entidad", Entidad))
        f.Add(New BooleanFilterItem("ObligatorioID", True))
        Dim dt As DataTable = New CategoriaEmpresa().Filter(f, "IDCategoriaEmpresa")
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return String.Empty
        Return dt.Rows(0)("IDCategoriaEmpresa") & String.Empty
    End Function

    ''' <summary>The entities of the program (xEntity.Entidad, in name order) a category may hold a record of.</summary>
    <Task()> Public Shared Function GetAllEntitys(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Return AdminData.GetData("xEntity", CType(Nothing, IFilter), "Entidad", "Entidad", False, True)
    End Function

End Class
