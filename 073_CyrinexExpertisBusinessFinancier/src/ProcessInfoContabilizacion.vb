' Carries data between the posting and unposting steps. ProcessInfoContabilizacion keeps an
' optional new situation and an own bank. ResultContabilizacion gathers the apuntes and analytic
' rows of every posted document and tracks which exercises they touch. For purchase invoices, the
' unposting task opens a transaction, loads the elements to undo into
' data.ElementosDescontabilizar, passes the same data to DescontabilizarFacturas, and commits.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class ProcessInfoContabilizacion
    Public NuevaSituacion As Integer?
    Public BancoPropio As String

    Public Sub New()
    End Sub

    ''' <summary>
    ''' -1 is the "no value" marker: passing it leaves NuevaSituacion as Nothing instead of storing
    ''' -1.
    ''' </summary>
    Public Sub New(ByVal NuevaSituacion As Integer)
        If Not NuevaSituacion = -1 Then
            Me.NuevaSituacion = NuevaSituacion
        End If
    End Sub

    ''' <summary>
    ''' NuevaSituacion defaults to -1, so a call with only a bank keeps NuevaSituacion Nothing.
    ''' </summary>
    Public Sub New(ByVal BancoPropio As String, Optional ByVal NuevaSituacion As Integer = -1)
        Me.BancoPropio = BancoPropio
        If Not NuevaSituacion = -1 Then
            Me.NuevaSituacion = NuevaSituacion
        End If
    End Sub
End Class


<System.Serializable()> _
Public Class ResultContabilizacion
    Public Asientos As DataTable
    Public Analitica As DataTable
    ''' <summary>
    ''' Starts as an empty array, so IndexOf and ReDim Preserve work before any exercise has been
    ''' added.
    ''' </summary>
    Public VectorEjercicios() As String = {}

    Friend Sub AddDocumentoAsientoContable(ByVal Doc As DocumentoAsientoContable)
        ' On the first document, each table is created as an empty clone of that document's
        ' schema. Later documents only add rows to it.
        If (Me.Asientos Is Nothing) AndAlso (Not Doc.dtApuntes Is Nothing) Then
            Me.Asientos = Doc.dtApuntes.Clone
        End If
        If (Me.Analitica Is Nothing) AndAlso (Not Doc.dtAnalitica Is Nothing) Then
            Me.Analitica = Doc.dtAnalitica.Clone
        End If
        For Each dr As DataRow In Doc.dtApuntes.Rows
            Me.Asientos.ImportRow(dr)
        Next
        For Each dr As DataRow In Doc.dtAnalitica.Rows
            Me.Analitica.ImportRow(dr)
        Next

        If Length(Doc.AsientoCabecera.IDEjercicio) > 0 Then
            If Array.IndexOf(Me.VectorEjercicios, Doc.AsientoCabecera.IDEjercicio) < 0 Then
                ' An exercise is recorded only if it is not listed yet and at least one
                ' accumulated apunte carries it. For example, with VectorEjercicios empty, ReDim
                ' Preserve to upper bound 0 gives one slot, and that slot receives the
                ' IDEjercicio.
                Dim RwExists As New DataView(Me.Asientos, "IDEjercicio = " & Quoted(Doc.AsientoCabecera.IDEjercicio), "IDEjercicio", DataViewRowState.CurrentRows)
                If RwExists.Count > 0 Then
                    ReDim Preserve Me.VectorEjercicios(Me.VectorEjercicios.Length)
                    Me.VectorEjercicios(Me.VectorEjercicios.Length - 1) = Doc.AsientoCabecera.IDEjercicio
                End If
            End If
        End If
    End Sub

End Class


Partial Public Class ContabilizacionFacturaComp

    <Task()> _
    Public Shared Sub Descontabilizar(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
        ' Both steps share data, so RecuperarElementosDescontabilizar must run first to fill
        ' ElementosDescontabilizar.
        AdminData.BeginTx()
        ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf RecuperarElementosDescontabilizar, data, services)
        ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf DescontabilizarFacturas, data, services)
        AdminData.CommitTx(True)

    End Sub
    <Task()> _
    Public Shared Sub RecuperarElementosDescontabilizar(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
        Dim f As New Filter
        f.Add(New GuidFilterItem("IDProcess", data.IDProcess))
        f.Add(New NumberFilterItem("Estado", FilterOperator.GreaterThan, 0))
        ' Reads from NegDescontabilizarFC only the rows for this IDProcess with Estado above 0,
        ' and returns the listed invoice and exercise columns.
        data.ElementosDescontabilizar = New BE.DataEngine().Filter("NegDescontabilizarFC", f, "IDFactura,IDEjercicio, IDEjercicioTributario,EjercicioCerradoTributario", Nothing, False, False)

    End Sub
End Class
