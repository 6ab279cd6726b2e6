' Loads a manufacturing order's header into public fields and reports an error when no order
' matches. Fill with a key looks up the row through OrdenFabricacion.SelOnPrimaryKey using only
' the first key value, then passes the row to the DataRow overload of Fill. The output and input
' parametrizations are exposed as read-only properties. ParamTerminado is also a public field that
' callers can write directly, while ParamMaterial is readable only through its property.
Option Compare Text
Option Strict On
Option Explicit On

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL

Public Class OrdenFabricacionInfo
    Inherits ClassEntityInfo

    Public IDOrden As Integer
    Public NOrden As String
    Public IDAlmacen As String
    'v-2017.07.04
    'Parametrización para el cálculo del valor del material terminado generado en OF
    Private ParamMaterial As BusinessEnum.enumofParametrosSalida
    Public ParamTerminado As BusinessEnum.enumofParametrosEntrada
    Public ReadOnly Property ParametrizacionSalidaMP() As BusinessEnum.enumofParametrosSalida
        Get
            Return ParamMaterial
        End Get
    End Property
    Public ReadOnly Property ParametrizacionEntradaPT() As BusinessEnum.enumofParametrosEntrada
        Get
            Return ParamTerminado
        End Get
    End Property

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal data As DataRow)
        MyBase.New(data)
    End Sub

    Public Overrides Sub Fill(ByVal ParamArray PrimaryKey() As Object)
        Dim dt As DataTable = Nothing
        ' A null, empty or blank first key skips the lookup and falls through to the error.
        If Not IsNothing(PrimaryKey) AndAlso PrimaryKey.Length > 0 AndAlso Length(PrimaryKey(0)) > 0 Then
            Dim [of] As New OrdenFabricacion

            Dim valores(0) As Object
            valores(0) = PrimaryKey(0)

            dt = [of].SelOnPrimaryKey(valores)
        End If

        If IsNothing(dt) OrElse dt.Rows.Count = 0 Then
            ' The quoted key fills the message's placeholder, or an empty string when no key was
            ' given.
            ApplicationService.GenerateError("La Orden de Fabricación | no existe.", Quoted(If(IsNothing(PrimaryKey) OrElse PrimaryKey.Length = 0, String.Empty, CStr(PrimaryKey(0)))))
        Else
            Fill(dt.Rows(0))
        End If
    End Sub

End Class
