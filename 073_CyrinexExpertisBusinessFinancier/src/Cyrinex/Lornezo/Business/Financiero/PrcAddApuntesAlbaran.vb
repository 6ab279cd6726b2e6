' A process pipeline that posts delivery note journal entries. It turns the input into one
' document per entry, validates each entry, and drops the failures. It then runs PrcAddAsientoTx
' once per remaining entry and builds the result. Validation reads DataPrcAddApuntesAlbaran and
' DataResultadoAddApuntes from the service provider, so an enclosing process must register them
' first. When multiple accounting is required, one failure spreads to entries of the same document
' in other years.
Option Compare Text

Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Namespace Global.Cyrinex.Expertis.Business.Financiero
    Public Class PrcAddApuntesAlbaran
        Inherits Process(Of DataPrcAddApuntes, DataResultadoAddApuntes)

        Public Overrides Sub RegisterTasks()
            ' Task order matters: validation edits the ArrayList in place, and the for-each step
            ' posts only what remains.
            MyBase.AddTask(Of DataPrcAddApuntes, ArrayList)(AddressOf ProcesoAddApuntes.TransformarEnDocumentos)

            MyBase.AddTask(Of ArrayList)(AddressOf ValidarAsientosContables)
            MyBase.AddForEachTask(Of PrcAddAsientoTx)(OnExceptionBehaviour.DoNothing)

            MyBase.AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)
        End Sub

        ''' <summary>
        ''' Each validator records its outcome in the result's Estados. Any state other than
        ''' ContabilizadoCorrectamente marks the entry invalid.
        ''' </summary>
        <Task()> Public Shared Sub ValidarAsientosContables(ByVal data As ArrayList, ByVal services As ServiceProvider)
            Dim data2 As DataPrcAddApuntesAlbaran = services.GetService(Of DataPrcAddApuntesAlbaran)()
            Dim oparam As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()

            Dim AsientosInvalidos As New ArrayList

            For Each o As DocumentoAsientoContable In data
                ' Entries already failed as a sibling of an earlier failure are not validated
                ' again.
                If Not AsientosInvalidos.Contains(o) Then
                    ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf ProcesoAddApuntes.ValidacionesAsientosManuales, o, services)

                    ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf ProcesoAddApuntes.ValidarCuentaExisteEnPlan, o, services)

                    ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf ProcesoAddApuntes.ValidarNAsientoExistente, o, services)

                    ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf ProcesoAddApuntes.ValidarAsientoDescuadrado, o, services)

                    ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf ProcesoAddApuntes.ValidarPeriodoCerrado, o, services)

                    ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf ProcesoAddApuntes.ValidarAnaliticaAsiento, o, services)

                    Dim oResult As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
                    ' Estados is created on first use, so the check below always has a container
                    ' to query.
                    If oResult.Estados Is Nothing Then
                        oResult.Estados = New EstadosAsiento
                    End If
                    If Not (oResult.Estados.GetEstado(o.IDEjercicio, o.NAsiento).Estado = ResultadoADDApuntes.ContabilizadoCorrectamente) Then

                        ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf ProcesoAddApuntes.PrepararResultadoErroneo, o, services)

                        AsientosInvalidos.Add(o)

                        ' The document is identified by the IDTipoApunte and IDDocumento of its
                        ' first journal row, so every entry is assumed to have at least one row.
                        ' For example, if document 42's entry in year A fails, its entry in year B
                        ' is marked as an error with the complementary-entry message. Other
                        ' entries in year A are not touched by this loop.
                        If oparam.ContabilidadMultiple AndAlso data2.AsientoMultipleObligatorio Then

                            ' No vamos a contabilizar el resto de Asientos Albaran para ese Documento
                            Dim IDTipoApunte As Integer = CInt(o.dtApuntes.Rows(0).Item("IDTipoApunte"))
                            Dim IDDocumento As Integer = CInt(o.dtApuntes.Rows(0).Item("IDDocumento"))
                            For Each AsientoDes As DocumentoAsientoContable In data
                                If Not AsientosInvalidos.Contains(AsientoDes) AndAlso _
                                    AsientoDes.IDEjercicio <> o.IDEjercicio Then
                                    If AsientoDes.dtApuntes.Rows(0).Item("IDTipoApunte") = IDTipoApunte AndAlso _
                                        AsientoDes.dtApuntes.Rows(0).Item("IDDocumento") = IDDocumento Then

                                        ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf ProcesoAddApuntes.PrepararResultadoErroneo, AsientoDes, services)

                                        AsientosInvalidos.Add(AsientoDes)

                                        oResult.Estados.GetEstado(AsientoDes.IDEjercicio, AsientoDes.NAsiento).Estado = ResultadoADDApuntes.ErrorADDApunte
                                        oResult.Estados.GetEstado(AsientoDes.IDEjercicio, AsientoDes.NAsiento).MensajeError = AdminData.GetMessageText("No se puede actualizar su asiento Complementario.")
                                    End If
                                End If
                            Next
                        End If
                    End If
                End If
            Next

            ' Removal waits until after the loop, because removing items from data while iterating
            ' it with For Each would break the enumeration.
            If AsientosInvalidos.Count > 0 Then
                For Each o As DocumentoAsientoContable In AsientosInvalidos
                    data.Remove(o)
                Next
            End If
        End Sub
    End Class
End Namespace
