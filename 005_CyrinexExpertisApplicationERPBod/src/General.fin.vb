Option Compare Text
' The vineyard screen's (BdgFinca) history check, as General.vb holds it: General.vb (the deposits'
' group) stays out of the build for now; when it joins, this file goes, as General.vb holds the same
' members.
Partial Module General

    Public Function CambiosPendientes(ByVal dttSource As DataTable) As Boolean
        ' Function que Recibe un DataTable a Evaluar, y se evalua si posee cambios No Grabados...
        Dim cmpChanges As DataTable = dttSource.GetChanges(DataRowState.Added Or DataRowState.Deleted Or DataRowState.Modified)
        Return (Not cmpChanges Is Nothing AndAlso cmpChanges.Rows.Count > 0)
    End Function

#Region "Histórico Fincas"
    Public Class stComprobarCambiosHistorico
        Public RegistroFinca As DataRow
        Public Clones As DataTable
    End Class
    Public Function ComprobarCambiosHistorico(ByVal data As stComprobarCambiosHistorico) As Boolean
        ' Added rows have no Original version and Deleted rows cannot be read in their Current
        ' version, so both are excluded before any field comparison. A modified row is the only
        ' case that can ask for history.
        If data.RegistroFinca.RowState = DataRowState.Added Or data.RegistroFinca.RowState = DataRowState.Deleted Then
            Return False
        End If
        If Not data.RegistroFinca.HasVersion(DataRowVersion.Original) Then
            Return False
        End If
        Dim blnGrabar As Boolean = False
        ' Option Compare Text makes these string comparisons case-insensitive, so a change only in
        ' letter case does not count as a change. Nz maps null to empty (or 0 for the numeric
        ' fields), so null and empty, or null and 0, also compare equal.
        If Nz(data.RegistroFinca("IDVariedad"), String.Empty) <> Nz(data.RegistroFinca("IDVariedad", DataRowVersion.Original), String.Empty) _
        Then blnGrabar = True
        If Nz(data.RegistroFinca("IDMarco"), String.Empty) <> Nz(data.RegistroFinca("IDMarco", DataRowVersion.Original), String.Empty) _
         Then blnGrabar = True
        If Nz(data.RegistroFinca("Superficieviñedo"), 0) <> Nz(data.RegistroFinca("Superficieviñedo", DataRowVersion.Original), 0) _
         Then blnGrabar = True
        If Nz(data.RegistroFinca("NCepas"), 0) <> Nz(data.RegistroFinca("NCepas", DataRowVersion.Original), 0) _
         Then blnGrabar = True
        If Nz(data.RegistroFinca("IDOrientacion"), String.Empty) <> Nz(data.RegistroFinca("IDOrientacion", DataRowVersion.Original), String.Empty) _
         Then blnGrabar = True
        If Nz(data.RegistroFinca("IDPortaInjerto"), String.Empty) <> Nz(data.RegistroFinca("IDPortaInjerto", DataRowVersion.Original), String.Empty) _
         Then blnGrabar = True
        If Nz(data.RegistroFinca("IDTipoViñedo"), String.Empty) <> Nz(data.RegistroFinca("IDTipoViñedo", DataRowVersion.Original), String.Empty) _
         Then blnGrabar = True
        If Nz(data.RegistroFinca("IDRiego"), String.Empty) <> Nz(data.RegistroFinca("IDRiego", DataRowVersion.Original), String.Empty) _
         Then blnGrabar = True
        If Nz(data.RegistroFinca("IDPoda"), String.Empty) <> Nz(data.RegistroFinca("IDPoda", DataRowVersion.Original), String.Empty) _
         Then blnGrabar = True
        ' Any pending change in Clones is enough on its own. Clones must not be Nothing, because
        ' CambiosPendientes calls GetChanges on it directly.
        If CambiosPendientes(data.Clones) Then
            blnGrabar = True

        End If
        If blnGrabar Then
            If ExpertisApp.GenerateMessage("¿Desea guardar un registro histórico para esta modificación?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No _
                Then Return False

            'Se valida que no haya un registro de histórico para la fecha de hoy
            Dim filtroHist As New Filter
            filtroHist.Add(New GuidFilterItem("IDFinca", data.RegistroFinca("IDFinca")))
            filtroHist.Add(New DateFilterItem("FechaMedicion", Date.Today()))

            Dim reg As New Business.Bodega.BdgFincaHistorico()
            Dim dt As DataTable = reg.Filter(filtroHist)

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

                If ExpertisApp.GenerateMessage("Ya existe registro de histórico para la fecha de hoy. ¿Desea sobreescribirlo?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No _
                Then Return False

                ' The existing history for today is deleted here, before the caller writes the new
                ' one. Returning True after this point means the old record is already gone.
                reg.Delete(dt)
            End If
        End If
        Return blnGrabar
    End Function
#End Region

End Module
