' Validates rows of the tbMaestroRecurso master table. A resource flagged as Material must name
' another resource in AlmacenContenedor as its container. Besides the base tasks, the
' required-code and required-description check and the duplicate-code check, it requires that
' container for materials. It also blocks clearing a resource's Contenedor flag while any resource
' still names it in AlmacenContenedor.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class Recurso
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbMaestroRecurso"

    ' Constructor de la clase
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        'Añadir controles de validación
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarMateriales)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarAlmacenes)
    End Sub


    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDRecurso")) = 0 Then
            ApplicationService.GenerateError("Él código es un dato obligatorio.")
        End If
        If Length(data("DescRecurso")) = 0 Then
            ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
        End If

    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Only new rows are checked for a duplicate code, because a modified row would find its
        ' own stored record.
        If data.RowState = DataRowState.Added Then
            'Comprobamos si ya existe un registro con esa clave primaria
            Dim objBL As New Recurso()
            Dim dt As DataTable = objBL.SelOnPrimaryKey(data("IDRecurso"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Código introducido ya existe.")
            End If
        End If
    End Sub

    <Task()> Public Shared Sub ValidarMateriales(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' A material with an empty AlmacenContenedor is rejected. Rows not flagged as Material
        ' need no container.
        If CBool(data("Material")) AndAlso Length(data("AlmacenContenedor")) = 0 Then
            ApplicationService.GenerateError("Debe indicar un almacén contenedor para el material: |.", data("IDRecurso"))
        End If

    End Sub
    <Task()> Public Shared Sub ValidarAlmacenes(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState = DataRowState.Modified Then
            ' Runs only when Contenedor was True in the original version and is now False.
            ' Example: True to False triggers the lookup, while False to True or an unchanged flag
            ' does not.
            If CBool(Not data("Contenedor")) AndAlso CBool(data("Contenedor", DataRowVersion.Original)) Then
                Dim f As New Filter
                ' Finds the resources whose AlmacenContenedor is this IDRecurso, which are the
                ' materials still held by it.
                f.Add(New StringFilterItem("AlmacenContenedor", data("IDRecurso")))
                Dim dt As DataTable = New Recurso().Filter(f)
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    ApplicationService.GenerateError("No se puede quitar de almacén el recurso: |, tiene materiales asociados.|Por favor, revise los datos.", data("IDRecurso"), vbCrLf)
                End If
            End If
        End If
    End Sub

End Class
