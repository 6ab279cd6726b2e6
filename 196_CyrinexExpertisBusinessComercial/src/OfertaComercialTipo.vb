' Business entity for commercial offer types, stored in tbOfertaComercialTipo and built on
' BusinessHelper. It adds two validation tasks after the base ones: the code and description must
' be filled, then a new or re-keyed row is rejected when SelOnPrimaryKey already finds its
' IDTipoOfertaComercial. Unlike the state entity, it registers no system-flag, update, delete or
' business-rule tasks.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class OfertaComercialTipo
    Inherits BusinessHelper

    Const cnEntidad As String = "tbOfertaComercialTipo"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Validaciones "

    ''' <summary>
    ''' Lanza las validaciones propias de la entidad
    ''' </summary>
    ''' <param name="validateProcess"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)

    End Sub

#Region " Métodos de validación "

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDTipoOfertaComercial")) = 0 Then ApplicationService.GenerateError("Introduzca el código del tipo de oferta.")
        If Length(data("DescTipoOferta")) = 0 Then ApplicationService.GenerateError("La descripción es obligatoria.")
    End Sub

    <Task()> Public Shared Sub ValidarClaveDuplicada(ByVal data As DataRow, ByVal services As ServiceProvider)

        Dim bOk As Boolean
        ' AndAlso binds tighter than OrElse, so this reads as Added OrElse (Modified AndAlso key
        ' changed). An edit that keeps its key is not checked, so it cannot match its own stored
        ' row.
        bOk = data.RowState = DataRowState.Added _
            OrElse data.RowState = DataRowState.Modified _
                AndAlso data("IDTipoOfertaComercial") <> data("IDTipoOfertaComercial", DataRowVersion.Original)

        If bOk Then
            Dim dt As DataTable
            Dim b As New OfertaComercialTipo
            ' A new instance does the lookup because the method is Shared; any row returned means
            ' the key is taken.
            dt = b.SelOnPrimaryKey(data("IDTipoOfertaComercial"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("Ya existe un registro con esa clave.")
            End If

        End If
    End Sub

#End Region

#End Region


End Class
