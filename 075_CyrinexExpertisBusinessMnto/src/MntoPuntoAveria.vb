' Business entity for the tbMntoPuntoAveria table. It has the usual IDClaseActivo rule and a
' validation task that checks the IDPuntoAveria and DescPuntoAveria fields, plus the key of added
' rows. It also offers a lookup task that takes an asset filter, reads the class of the first
' matching asset, and returns the points of that class together with points whose class is null.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System.Data


Public Class MntoPuntoAveria
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper


#Region "Constantes"
    Private Const cnEntidad As String = "tbMntoPuntoAveria"
#End Region


#Region "Constructores"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region

#Region "Reglas"
    Public Overrides Function [GetBusinessRules]() As Cyrinex.Expertis.Engine.BE.BusinessRules

        Dim rules As New Cyrinex.Expertis.Engine.BE.BusinessRules
        rules.Add("IDClaseActivo", AddressOf Comunes.ComprobarClaseActivo)
        Return rules
    End Function
#End Region

#Region "Validaciones"
    Protected Overloads Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatos)
    End Sub

    <Task()> Public Shared Sub ValidarDatos(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oParam As New Comunes.DataValidateEntity
        oParam.Campos = New String(1) {}
        oParam.Campos(0) = "IDPuntoAveria"
        oParam.Campos(1) = "DescPuntoAveria"
        oParam.Data = data
        ProcessServer.ExecuteTask(Of Comunes.DataValidateEntity)(AddressOf Comunes.ValidarDatosClavePrimaria, oParam, services)
        If data.RowState = DataRowState.Added Then
            oParam.Entidad = New MntoPuntoAveria
            oParam.ValorKeyField = data("IDPuntoAveria")
            ProcessServer.ExecuteTask(Of Comunes.DataValidateEntity)(AddressOf Comunes.ValidarClavePrimaria, oParam, services)
        End If

    End Sub
#End Region

#Region "Métodos públicos"

    ''' <summary>
    ''' Runs as a process task and returns a table of points. It returns Nothing when the asset
    ''' filter matches no row.
    ''' </summary>
    <Task()> Public Shared Function ObtenerPuntosAveriaDelActivo(ByVal FiltroActivo As Filter, ByVal services As ServiceProvider) As DataTable
        Dim dtActivo As DataTable
        dtActivo = New Negocio.Activo().Filter(FiltroActivo, Nothing, Nothing)

        ' The Or union means a point passes when either condition below holds.
        Dim oFClase As New Filter(FilterUnionOperator.Or)

        If Not dtActivo Is Nothing AndAlso dtActivo.Rows.Count > 0 Then
            ' If the first matching asset has no class, no conditions are added, and the empty Or
            ' filter is passed to Filter unchanged. Only the first asset row is used, even when
            ' FiltroActivo matches several.
            If Length(dtActivo.Rows(0)("IDClaseActivo")) > 0 Then
                oFClase.Add("IDClaseActivo", FilterOperator.Equal, dtActivo.Rows(0)("IDClaseActivo"), FilterType.Numeric)
                ' The second condition is a null test on IDClaseActivo, so points with no class
                ' are returned alongside those of the asset's class.
                oFClase.Add(New IsNullFilterItem("IDClaseActivo", True))

            End If
            ' A new instance runs the query against this entity's table. The two Nothing arguments
            ' are passed straight through to Filter.
            Return New MntoPuntoAveria().Filter(oFClase, Nothing, Nothing)
        Else
            Return Nothing
        End If

    End Function

#End Region

End Class
