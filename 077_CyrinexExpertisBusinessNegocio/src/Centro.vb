''' <summary>
''' The work centres (tbMaestroCentro): where the operations of the routes run, with their hourly
''' rates of execution, preparation and labour (TasaEjecucionA, TasaPreparacionA, TasaManoObraA) and
''' whether the calendar's factor speeds up the preparation too (FactorAfectaPreparacion); their
''' working calendar is tbCalendarioCentro.
''' </summary>
Public Class Centro
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbMaestroCentro"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class

''' <summary>One work centre (tbMaestroCentro) with its rates, as the costs and the production read it.</summary>
<Serializable()> Public Class CentroInfo
    Inherits ClassEntityInfo

    Public IDCentro As String
    Public DescCentro As String
    Public TasaEjecucionA As Double
    Public TasaPreparacionA As Double
    Public TasaManoObraA As Double
    Public FactorAfectaPreparacion As Boolean

    Public Sub New()
    End Sub

    Public Sub New(ByVal data As DataRow)
        MyBase.New(data)
    End Sub

    Public Overrides Sub Fill(ByVal ParamArray PrimaryKey() As Object)
        Dim dt As DataTable = New Centro().SelOnPrimaryKey(PrimaryKey(0))
        If dt.Rows.Count > 0 Then
            Me.Fill(dt.Rows(0))
        Else
            ApplicationService.GenerateError("El Centro | no existe.", Quoted(PrimaryKey(0)))
        End If
    End Sub
End Class
