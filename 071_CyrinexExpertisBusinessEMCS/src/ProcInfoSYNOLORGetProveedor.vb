''' <summary>
''' What the search of a received DAA's consignor found (services hold one instance per task run):
''' the SYNOLOR (excise number) searched and the supplier and address it belongs to, so that the
''' inbox entry of the DAA is linked to them.
''' </summary>
Public Class ProcInfoSYNOLORGetProveedor
    Public SYNOLOR As String
    Public IDProveedor As String
    Public IDDireccion As Integer
End Class
