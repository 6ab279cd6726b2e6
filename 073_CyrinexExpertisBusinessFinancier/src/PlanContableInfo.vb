' Holds one account row's fields and loads them by querying the vNegPlanContableInfo view on an
' IDEjercicio and IDCContable pair.
Option Compare Text
Public Class PlanContableInfo
    Inherits Cyrinex.Expertis.Business.General.ClassEntityInfo

    Public IDEjercicio As String
    Public IDCContable As String
    Public DescCContable As String
    Public DigitosAuxiliar As Integer
    Public Auxiliar As Boolean
    Public Analitica As Boolean
    Public IDContador As String
    Public IDDivisa As String

    'Constructors
    Public Sub New()

    End Sub
    Public Sub New(ByVal data As DataRow)
        MyBase.New(data)
    End Sub

    ''' <summary>
    ''' PrimaryKey must hold IDEjercicio at index 0 and IDCContable at index 1; fewer elements makes
    ''' the indexing throw.
    ''' </summary>
    Public Overrides Sub Fill(ByVal ParamArray PrimaryKey() As Object)
        Dim dt As DataTable
        Dim f As New Expertis.Engine.Filter
        f.Add(New Expertis.Engine.StringFilterItem("IDEjercicio", PrimaryKey(0)))
        f.Add(New Expertis.Engine.StringFilterItem("IDCContable", PrimaryKey(1)))
        Dim oDataEngine As New Expertis.Engine.BE.DataEngine
        dt = oDataEngine.Filter("vNegPlanContableInfo", f, Nothing, Nothing, False, False)
        ' With no match the fields keep their previous values; with several matches only the first
        ' row is used.
        If dt.Rows.Count > 0 Then
            Me.Fill(dt.Rows(0))
        End If
    End Sub
End Class
