' Checks an offer row before an order is launched and works out which customer the order uses. The
' constructor runs the check once, and callers then read DatosValidos and the public fields. If
' the row has only a company, the code reuses that company's linked customer. If there is none, it
' takes a new ID from the default counter and sets AltaCliente.
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class LanzarPedidoInfo

    Public IDCliente As String
    Public DescCliente As String
    Public IDEmpresa As String
    Public AltaCliente As Boolean
    Private mDatosValidos As Boolean

    Public ReadOnly Property DatosValidos() As Boolean
        Get
            Return mDatosValidos
        End Get
    End Property

    Public Sub New(ByVal oferta As DataRow)
        ValidarOferta(oferta)
    End Sub

    Private Sub ValidarOferta(ByVal oferta As DataRow)
        ' A Nothing row leaves every field unset and DatosValidos False.
        If Not oferta Is Nothing Then
            ' When both are empty, the code shows a warning and DatosValidos stays False.
            If (Length(oferta!IDCliente) = 0) And (Length(oferta!IDEmpresa) = 0) Then
                ExpertisApp.GenerateMessage("Cliente y Empresa no pueden estar vacíos a la vez.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ElseIf (Length(oferta!IDCliente) = 0) And (Length(oferta!IDEmpresa) > 0) Then
                Dim dt As DataTable
                Dim de As New DataEngine
                dt = de.RetrieveData("vNegClienteEmpresa", "IDCliente,DescCliente", New StringFilterItem("IDEmpresa", oferta!IDEmpresa), Nothing, False)
                ' No linked customer: DescCliente stays unset and the ID is the next
                ' default-counter value for Cliente. When several customers are linked, only the
                ' first row is used.
                If dt.Rows.Count = 0 Then
                    Dim c As New Contador
                    IDCliente = ExpertisApp.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, GetType(Cliente).Name).CounterValue
                    AltaCliente = True
                Else
                    IDCliente = dt.Rows(0)!IDCliente
                    DescCliente = dt.Rows(0)!DescCliente
                End If
                IDEmpresa = oferta!IDEmpresa
                mDatosValidos = True
            Else
                Dim cnegocio As New Cliente
                Dim dt As DataTable = cnegocio.SelOnPrimaryKey(oferta!IDCliente)
                If dt.Rows.Count > 0 Then
                    IDCliente = dt.Rows(0)!IDCliente
                    DescCliente = dt.Rows(0)!DescCliente
                    IDEmpresa = Nz(oferta!IDEmpresa, Nothing)
                    mDatosValidos = True
                End If
            End If

        End If
    End Sub

End Class
