' Keeps the successor-entity table tbSIIEntidadSucedida, keyed by NIF. The BusinessHelper base
' runs the two validation tasks registered here on each row before saving. GetNombreEntidad lets
' callers look up an entity's name from its NIF. Option Compare Text makes the NIF comparison in
' ValidarClaveDuplicada case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class SIIEntidadSucedida
    Inherits BE.BusinessHelper
    Private Const cnEntidad As String = "tbSIIEntidadSucedida"

    Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        'DATOS OBLIGATORIOS
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        'VALIDACION DE CLAVE DUPLICADA
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        'comprobar que los datos obligatorios estan introducidos
        'NifEntidad, NombreEntidad
        If Length(data("NifEntidad")) = 0 Then
            ApplicationService.GenerateError("El NIF de la Entidad Sucedida es un dato obligatorio")
        End If
        If Length(data("NombreEntidad")) = 0 Then
            ApplicationService.GenerateError("El nombre de la Entidad Sucedida es un dato obligatorio")
        End If
    End Sub

    <Task()> Public Shared Sub ValidarClaveDuplicada(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Looks up the key only for new rows, or for edited rows whose NIF differs from its
        ' original value; an edited row that keeps its NIF would otherwise find itself and be
        ' rejected. Under Option Compare Text, changing "b12345678" to "B12345678" counts as
        ' unchanged, so no lookup is made.
        If data.RowState = DataRowState.Added OrElse (data.RowState = DataRowState.Modified AndAlso data("NifEntidad") <> data("NifEntidad", DataRowVersion.Original)) Then
            Dim dt As DataTable
            dt = New SIIEntidadSucedida().SelOnPrimaryKey(data("NifEntidad"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("El NIF | ya se encuentra registrado en la Base de Datos.", data("NifEntidad"))
            End If
        End If
    End Sub


    ''' <summary>
    ''' Returns String.Empty without querying when the NIF is empty, and also when no row matches.
    ''' Otherwise it returns NombreEntidad of the first matching row, and the filter fetches only
    ''' that column.
    ''' </summary>
    <Task()> Public Shared Function GetNombreEntidad(ByVal NifEntidad As String, ByVal services As ServiceProvider) As String
        Dim Nombre As String = String.Empty
        If Length(NifEntidad) > 0 Then
            Dim dt As DataTable
            dt = New SIIEntidadSucedida().Filter(New StringFilterItem("NifEntidad", NifEntidad), , "NombreEntidad")
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Nombre = dt.Rows(0).Item("NombreEntidad")
            End If
        End If
        Return Nombre
    End Function
End Class
