' Fetches multi-level rows for an order ID through the stored procedure
' sp_OrdenFabricacionMultiNivel, with the Implosion flag choosing the direction. It also supplies
' a comparer that sorts OFCab records by Nivel, then by Enlace.
Option Compare Text

Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Lornezo.Engine
Imports Cyrinex.Lornezo.Engine.DAL
Imports Cyrinex.Lornezo.Engine.BE
Imports Cyrinex.Lornezo.Engine.DAO
Imports Cyrinex.Lornezo.Engine.BE.BusinessProcesses
Imports System.Data.SqlClient
Namespace Global.Cyrinex.Lornezo.Business.Produccion
Public Class OrdenFabricacionOrigen
    Inherits BusinessHelper
    Const cnEntidad As String = "tbOrdenFabricacionOrigen"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    <Serializable()> _
    Public Class DatosObtOrigenes
        Public IDOrden As Integer
        Public Implosion As Boolean
    End Class

    <Task()> Public Shared Function ObtenerOrigenes(ByVal data As DatosObtOrigenes, ByVal services As ServiceProvider) As DataTable
        ' The Boolean is converted to 1 or 0 so the procedure receives an integer flag.
        Return (AdminData.Execute("sp_OrdenFabricacionMultiNivel", False, data.IDOrden, IIf(data.Implosion, 1, 0)))
    End Function
End Class

Public Class OrdenOrdenFabricacion
    Implements IComparer

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        ' A tie on Nivel falls back to Enlace; for example, Nivel 1 with Enlace 5 sorts before
        ' Nivel 1 with Enlace 7, and Nivel 0 precedes both. An argument that is not an OFCab makes
        ' the cast throw.
        Dim n As Integer = CType(x, OFCab).Nivel.CompareTo(CType(y, OFCab).Nivel)
        If n = 0 Then
            n = CType(x, OFCab).Enlace.CompareTo(CType(y, OFCab).Enlace)
        End If
        Return n
    End Function
End Class
End Namespace
