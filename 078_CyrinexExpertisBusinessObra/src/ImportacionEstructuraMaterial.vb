' Imports structure-material rows into either a work or a budget material table, chosen by
' data.Tipo. Each selected source row is copied into the shared data object, turned into a row by
' ADDMateriales and appended to a blank target table. If any row was added, the table is saved,
' then sequences and amounts are recalculated on the matching document.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class ImportacionEstructuraMaterial

    <Task()> Public Shared Sub ImportarEstructuraMateriales(ByVal data As datosImportacionEstructuraMaterial, ByVal services As ServiceProvider)

        Dim bError As Boolean
        Dim oAdd As BusinessHelper
        Dim dtOrig As DataTable

        ' Nothing happens when the import table is missing or empty.
        If Not data.dtImportacion Is Nothing AndAlso data.dtImportacion.Rows.Count > 0 Then

            If data.Tipo = datosImportacionEstructuraMaterial.enumTipoImportacion.Obras Then
                oAdd = New ObraMaterial
            Else
                oAdd = New ObraPresupMaterial
            End If
            ' AddNew supplies an empty table shaped like the target, so all imported rows are
            ' saved by one Update call.
            dtOrig = oAdd.AddNew
            bError = False

            'Comprobamos cuales son los registros que han sido modificados y pueden ser tratados
            Dim f As New Filter
            ' When the source has the CantidadMarca6 column, only rows flagged true there are
            ' imported.
            If data.dtImportacion.Columns.Contains("CantidadMarca6") Then
                f.Add("CantidadMarca6", FilterOperator.Equal, True, FilterType.Boolean)
            End If
            Dim rows() As DataRow = data.dtImportacion.Select(f.Compose(New AdoFilterComposer))
            Dim dr As DataRow, drAdd As DataRow
            Dim oDoc As DocumentoPrevistos

            For Each dr In rows
                ' The shared data object is overwritten per row before ADDMateriales reads it; for
                ' budgets the three work-only fields are not reset.
                data.IDMaterial = CType(dr("IDComponente"), String)
                data.Cantidad = CType(dr("Cantidad"), Double)

                If data.Tipo = datosImportacionEstructuraMaterial.enumTipoImportacion.Obras Then
                    data.Expedible = CType(dr("Expedible"), Boolean)
                    data.Facturable = CType(dr("Facturable"), Boolean)
                    data.TipoFacturacion = CType(dr("TipoFacturacion"), Integer)
                End If

                drAdd = ProcessServer.ExecuteTask(Of datosImportacionEstructuraMaterial, DataRow)(AddressOf ADDMateriales, data, services)
                ' Values are copied through ItemArray because a DataRow can belong to only one
                ' table.
                dtOrig.Rows.Add(drAdd.ItemArray)
                bError = True
            Next

            ' bError turns true once any row is added, so saving and recalculation are skipped
            ' when no row was selected.
            If bError Then
                oAdd.Update(dtOrig)
                If data.Tipo = datosImportacionEstructuraMaterial.enumTipoImportacion.Presupuestos Then
                    oDoc = New DocumentoPresupuesto(data.IDPresup)
                    oDoc.RecalcularSecuenciaMateriales = True
                    ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf ProcesoObraPresup.RecalcularSecuencias, oDoc, services)
                Else
                    oDoc = New DocumentoObra(data.IDObra)
                    oDoc.RecalcularSecuenciaMateriales = True
                    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ProcesoObra.RecalcularSecuencias, oDoc, services)
                End If

                ' Amounts are recalculated after the sequences, on the same document, its
                ' materials table and data.IDTrabajo.
                Dim datosRecalcImporte As GeneralObras.DatosRecalcularImportes = New GeneralObras.DatosRecalcularImportes(oDoc, oDoc.dtMateriales.TableName, data.IDTrabajo)
                ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datosRecalcImporte, services)

            End If
        End If
    End Sub

End Class
