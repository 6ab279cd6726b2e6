''' <summary>
''' Built from a DataSimulacionContableInfoCaja, which the base receives as
''' DataSimulacionContableInfo; IDBancoPropio and IDCentroGestion are copied, and IDDiarioCaja
''' starts as an empty array.
''' </summary>
<Serializable()> _
Public Class DataPrcContabilizacionCaja
    Inherits DataPrcContabilizacion

    Public IDBancoPropio As String
    Public IDCentroGestion As String
    Public IDDiarioCaja() As Object = New Object() {}

    Public Sub New(ByVal data As DataSimulacionContableInfoCaja)
        MyBase.New(CType(data, DataSimulacionContableInfo))
        Me.IDBancoPropio = data.IDBancoPropio
        Me.IDCentroGestion = data.IDCentroGestion
    End Sub

End Class
