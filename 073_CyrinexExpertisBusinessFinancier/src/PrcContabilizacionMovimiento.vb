' Builds one journal entry header per CSB43 bank movement and posts each one. The pipeline loads
' initial data, turns the requested movements into AsientoCabDatosBancoMovimiento headers and
' checks there is something to post. It then runs PrcCrearAsientoMovimiento once per header and
' returns the result. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Data
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class PrcContabilizacionMovimiento
    Inherits Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process(Of DataPrcContabilizacionMovimiento, ResultContabilizacion)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcContabilizacionMovimiento)(AddressOf ProcesoContabilizacion.DatosIniciales)
        Me.AddTask(Of DataPrcContabilizacionMovimiento, AsientoCab())(AddressOf PrepararDatosContabilizar)
        Me.AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)
        Me.AddForEachTask(Of PrcCrearAsientoMovimiento)()
        Me.AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)
    End Sub

    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionMovimiento, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As AsientoCab()
        Dim filtro As New Filter
        ' With no IDs, a NoRowsFilterItem is added instead of an IN list. Otherwise, the Integer
        ' IDs are copied to an Object array for InListFilterItem.
        If Not data.IDMovimientos Is Nothing AndAlso data.IDMovimientos.Length > 0 Then
            Dim arMovimientos() As Object = New Object(data.IDMovimientos.Length - 1) {}
            data.IDMovimientos.CopyTo(arMovimientos, 0)
            filtro.Add(New InListFilterItem("IDMovimiento", arMovimientos))
        Else
            filtro.Add(New NoRowsFilterItem)
        End If
        ' Movement data comes from the SimulacionContableMovimientoCSB43 entity, which supplies
        ' the exercise, dates, amount, concepts and bank account for each movement.
        Dim dt As DataTable = New Engine.BE.DataEngine().Filter("SimulacionContableMovimientoCSB43", filtro)
        Dim AsientoArray As AsientoCabDatosBancoMovimiento() = New AsientoCabDatosBancoMovimiento() {}
        Dim fecha As Date
        Dim ejercicio As String
        Dim IDTipoApunte As enumDiarioTipoApunte
        Dim dataOrigen As ElementoContabilizar

        Dim beCSB43ConceptoComun As New CSB43ConceptoComun
        Dim dtConceptoComun As DataTable
        Dim fConceptoComun As Filter

        Dim beCSB43BancoPropioConceptos As New CSB43BancoPropioConceptos
        Dim dtBancoPropioConceptos As DataTable

        Dim CContable As String
        Dim Descripcion As String

        For Each dr As DataRow In dt.Rows
            ejercicio = dr("IDEjercicioOperacion") & String.Empty
            ' A null FechaOperacion becomes Date.MinValue, and concatenating String.Empty turns
            ' the exercise field into a String.
            fecha = Nz(dr("FechaOperacion"), Date.MinValue)
            CContable = String.Empty
            Descripcion = String.Empty
            ' These per-row defaults (manual entry type, empty contra account and description)
            ' stay in place when neither concept table has a match.
            IDTipoApunte = enumDiarioTipoApunte.Manual
            'Obtenemos el CContable de la contrapartida
            fConceptoComun = New Filter
            fConceptoComun.Add(New StringFilterItem("IDConceptoComun", dr("ConceptoComun")))
            dtConceptoComun = beCSB43ConceptoComun.Filter(fConceptoComun)
            If dtConceptoComun.Rows.Count > 0 Then
                IDTipoApunte = dtConceptoComun.Rows(0)("IdTipoApunte")
                CContable = dtConceptoComun.Rows(0)("CContableContrapartida") & String.Empty
                Descripcion = dtConceptoComun.Rows(0)("DescApunteContrapartida") & String.Empty
            End If
            ' The same filter is cleared and reused for the bank-specific lookup. Its match
            ' overrides the common concept's entry type and account, and overrides the description
            ' only when non-empty. For example, a common concept giving account A and text X, plus
            ' a bank row with account B and blank text, yields account B and text X.
            fConceptoComun.Clear()
            fConceptoComun.Add(New StringFilterItem("IDBancoPropio", dr("IDBancoPropio")))
            fConceptoComun.Add(New StringFilterItem("IDConceptoComun", dr("ConceptoComun")))
            fConceptoComun.Add(New StringFilterItem("IDConceptoPropio", dr("ConceptoPropio")))
            dtBancoPropioConceptos = beCSB43BancoPropioConceptos.Filter(fConceptoComun)
            If dtBancoPropioConceptos.Rows.Count > 0 Then
                IDTipoApunte = dtBancoPropioConceptos.Rows(0)("IdTipoApunte")
                CContable = dtBancoPropioConceptos.Rows(0)("CContableContrapartida") & String.Empty
                If Length(dtBancoPropioConceptos.Rows(0)("DescApunteContrapartida")) > 0 Then
                    Descripcion = dtBancoPropioConceptos.Rows(0)("DescApunteContrapartida") & String.Empty
                End If
            End If
            ' The array grows by one slot per movement, so each row produces exactly one header.
            ReDim Preserve AsientoArray(AsientoArray.Length)

            AsientoArray(AsientoArray.Length - 1) = New AsientoCabDatosBancoMovimiento(ejercicio, fecha, IDTipoApunte, False)
            AsientoArray(AsientoArray.Length - 1).IDCContableBanco = dr("CContable")
            ' CodigoSaldo 1 sets DH to H and 2 sets it to D. Any other value leaves DH as the
            ' constructor set it.
            If dr("CodigoSaldo") = 1 Then
                AsientoArray(AsientoArray.Length - 1).DH = "H"
            ElseIf dr("CodigoSaldo") = 2 Then
                AsientoArray(AsientoArray.Length - 1).DH = "D"
            End If
            AsientoArray(AsientoArray.Length - 1).ImporteBanco = Nz(dr("Importe"), 0)
            AsientoArray(AsientoArray.Length - 1).DescApunte = "Extracto Bancario: " & dr("Descripcion") & String.Empty
            AsientoArray(AsientoArray.Length - 1).FechaValor = dr("FechaValor")
            AsientoArray(AsientoArray.Length - 1).ConciliacionAutomatica = data.ConciliacionAutomatica
            AsientoArray(AsientoArray.Length - 1).CCContrapartida = CContable
            AsientoArray(AsientoArray.Length - 1).DescApunteContrapartida = Descripcion
            dataOrigen = New ElementoContabilizar
            ' The movement ID travels as IDDocumento. PrcAddApuntesMovimiento later reads
            ' IDDocumento from the generated apuntes to find the movements to mark.
            dataOrigen.IDDocumento = dr("IDMovimiento")
            dataOrigen.Row = dr
            AsientoArray(AsientoArray.Length - 1).Add(dataOrigen)
        Next
        Return AsientoArray
    End Function

End Class
