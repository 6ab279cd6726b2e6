' Serializable carrier of IDEjercicio, IDCContable and an optional Fecha; ExtractoCuenta filters
' its account statement by the first two.
Option Compare Text
Option Strict On
Option Explicit On
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
<Serializable()> Public Class DataEjercicioPlan
    Public IDEjercicio As String
    Public IDCContable As String
    Public Fecha As Nullable(Of Date)

    Public Sub New()
    End Sub
    Public Sub New(ByVal IDEjercicio As String, ByVal IDCContable As String, Optional ByVal Fecha As Date = Nothing)
        Me.IDEjercicio = IDEjercicio
        Me.IDCContable = IDCContable
        ' The Date default equals Nothing, so an omitted Fecha leaves the Nullable field null
        ' instead of holding the default date.
        If Fecha <> Nothing Then Me.Fecha = Fecha
    End Sub
End Class
