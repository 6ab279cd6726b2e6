' Validates links between a route (IDRutaOp) and an Oficio before they are saved. The base tasks
' run first, then three row checks in order: a duplicate-key check for new rows, then a check that
' the referenced Oficio exists, then a check that the referenced Negocio.Ruta exists. Each check
' looks up the row by primary key through a new business object and reports failures with
' ApplicationService.GenerateError.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class RutaOficio
    Inherits BusinessHelper

#Region " Constantes "

    Private Const cnEntidad As String = "tbRutaOficio"

#End Region

#Region " Constructor "

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region " Validación "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        ' Order matters: the duplicate check runs first, and it is also the only check that
        ' demands both keys.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarOficio)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarRuta)
    End Sub

    <Task()> Public Shared Sub ValidarClaveDuplicada(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only new rows are checked, because a modified row would find itself by primary key and
        ' be wrongly reported.
        If data.RowState = DataRowState.Added Then
            ' Both key parts must be present. Otherwise the user is asked for both and no lookup
            ' is made.
            If Length(data("IDRutaOp")) > 0 AndAlso Length(data("IDOficio")) > 0 Then
                Dim cr As RutaOficio = New RutaOficio
                ' The composite key is passed as route first, then Oficio.
                Dim dt As DataTable = cr.SelOnPrimaryKey(data("IDRutaOp"), data("IDOficio"))
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    ApplicationService.GenerateError("Ya existe el Oficio | para la Ruta Actual.", data("IDOficio"))
                End If
            Else
                ApplicationService.GenerateError("Introduzca la ruta y el oficio.")
            End If
        End If
    End Sub

    <Task()> Public Shared Sub ValidarOficio(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oficio As New Oficio
        ' This check runs for every row state, not just new rows.
        Dim dt As DataTable = oficio.SelOnPrimaryKey(data("IDOficio"))

        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            ApplicationService.GenerateError("El Oficio Introducido no Existe.")
        End If
    End Sub

    <Task()> Public Shared Sub ValidarRuta(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim ruta As New Negocio.Ruta
        ' As with the Oficio check, this runs whatever the row state.
        Dim dt As DataTable = ruta.SelOnPrimaryKey(data("IDRutaOp"))

        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            ApplicationService.GenerateError("La Ruta Introducida no existe.")
        End If
    End Sub

#End Region

End Class
