' Carries simulation accounting data for the TCPlusvalia posting type, with an optional account ID
' and invoice number.
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine

<Serializable()> _
Public Class DataSImulacionContableInfoPlusvalia
    Inherits DataSimulacionContableInfo
    Public IDCContable As String
    Public NFactura As String
    Public Sub New(Optional ByVal IDCContable As String = "", Optional ByVal NFactura As String = "")
        MyBase.New(enumTipoContabilizacion.TCPlusvalia)
        ' An argument whose Length is zero leaves its field at Nothing.
        If Length(IDCContable) > 0 Then
            Me.IDCContable = IDCContable
        End If
        If Length(NFactura) > 0 Then
            Me.NFactura = NFactura
        End If
    End Sub

End Class
