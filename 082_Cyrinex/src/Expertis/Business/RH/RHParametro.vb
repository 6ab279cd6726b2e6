Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.Security
Imports Cyrinex.Expertis.Engine.Validations

Namespace Expertis.Business.RH
    Public Class RHParametro
        Inherits BusinessHelper

#Region " Código generado por el Asistente para clases de Business "

        ''' <summary>
        ''' The base class works on this table, so SelOnPrimaryKey below reads tbParametro.
        ''' </summary>
        Private Const cnEntidad As String = "tbParametro"

        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub

#End Region

        <Task()> Public Shared Function ProfileActivado(ByVal data As Object, ByVal services As ServiceProvider) As Boolean
            ' Only the first xApplication row is checked; both the profile class and its assembly
            ' must be set to count as active.
            Dim odt As DataTable = New DataEngine().Filter("xApplication", "ProfileClass,ProfileAssembly", "", , False, True)
            If Not odt Is Nothing AndAlso odt.Rows.Count > 0 Then
                ' When either column is empty, or no row comes back, the function ends without a
                ' Return, so VB gives the Boolean default False.
                If Length(odt.Rows(0)("ProfileClass")) > 0 AndAlso Length(odt.Rows(0)("ProfileAssembly")) > 0 Then
                    Return True
                End If
            End If
        End Function

        ' MOALTA MOTIVO DE ALTA POR IT
        <Task()> Public Shared Function GetMotivoAltaIT(ByVal data As Object, ByVal services As ServiceProvider) As String
            Dim oBE As New RHParametro
            ' The parameter code is the whole primary key, so at most one row is expected.
            Dim oParams() As Object = {"MOALTAIT"}
            Dim oDt As DataTable = oBE.SelOnPrimaryKey(oParams)

            If Not oDt Is Nothing AndAlso oDt.Rows.Count > 0 Then
                ' Concatenating with String.Empty turns a DBNull or Nothing Valor into "" instead
                ' of throwing on conversion.
                Return oDt.Rows(0)("Valor") & String.Empty ' Devolver el motivo de alta por defecto calculado
            Else
                'NO DAR ERROR DADO QUE YA CONTROLAMOS SI EL PARAMETRO ES CORRECTO ANTES DE UTILIZARLO
                Return String.Empty
            End If
        End Function
        ' Causa Baja Contrato
        <Task()> Public Shared Function GetCausaBajaContrato(ByVal data As Object, ByVal services As ServiceProvider) As String
            Dim oBE As New RHParametro
            Dim oParams() As Object = {"CBAJACONTR"}
            Dim oDt As DataTable = oBE.SelOnPrimaryKey(oParams)

            If Not oDt Is Nothing AndAlso oDt.Rows.Count > 0 Then
                Return oDt.Rows(0)("Valor") & String.Empty
            Else
                'NO DAR ERROR DADO QUE YA CONTROLAMOS SI EL PARAMETRO ES CORRECTO ANTES DE UTILIZARLO
                Return String.Empty
            End If
        End Function
        <Task()> Public Shared Function GetDiscapacidad(ByVal data As Object, ByVal services As ServiceProvider) As String
            Dim oBE As New RHParametro
            Dim oParams() As Object = {"RHDISCAPAZ"}
            Dim oDt As DataTable = oBE.SelOnPrimaryKey(oParams)

            If Not oDt Is Nothing AndAlso oDt.Rows.Count > 0 Then
                Return oDt.Rows(0)("Valor") & String.Empty
            Else
                'NO DAR ERROR DADO QUE YA CONTROLAMOS SI EL PARAMETRO ES CORRECTO ANTES DE UTILIZARLO
                Return String.Empty
            End If
        End Function

    End Class
End Namespace
