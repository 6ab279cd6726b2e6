Partial Public Class OrdenRutaPauta

    ''' <summary>
    ''' Deletes a process control of a production order's step: its lines (process guideline lines
    ''' that carry this control number) and the test variables recorded on them.
    ''' </summary>
    <Task()> Public Shared Sub EliminarControlDeProceso(ByVal NumControl As Integer, ByVal services As ServiceProvider)
        Dim f As New Filter
        f.Add(New NumberFilterItem("TipoPauta", enumTipoPautaCalidad.ControlPautaProceso))
        f.Add(New NumberFilterItem("NumControl", NumControl))
        Dim oPauta As New OrdenRutaPauta
        Dim dtLineas As DataTable = oPauta.Filter(f)
        If dtLineas.Rows.Count > 0 Then
            Dim lineas As New List(Of Object)
            For Each dr As DataRow In dtLineas.Rows
                lineas.Add(dr("IDLineaPautaOF"))
            Next
            Dim oVar As New OrdenRutaPautaVar
            Dim dtVar As DataTable = oVar.Filter(New InListFilterItem("IDLineaPautaOF", lineas.ToArray(), FilterType.Numeric))
            If dtVar.Rows.Count > 0 Then oVar.Delete(dtVar)
            oPauta.Delete(dtLineas)
        End If
    End Sub

    ''' <summary>
    ''' The number of the next process control: one more than the highest given so far (controls are
    ''' told apart by this number alone, see EliminarControlDeProceso).
    ''' </summary>
    <Task()> Public Shared Function SiguienteNumControl(ByVal data As Object, ByVal services As ServiceProvider) As Integer
        Dim dt As DataTable = New DataEngine().Filter("tbOrdenRutaPauta", New Filter, "MAX(NumControl) AS UltimoControl")
        If dt.Rows.Count > 0 AndAlso Not IsDBNull(dt.Rows(0)("UltimoControl")) Then
            Return CInt(dt.Rows(0)("UltimoControl")) + 1
        End If
        Return 1
    End Function

    ''' <summary>
    ''' Generates a process control of a production order's step: the step's process guideline lines
    ''' (copied from its operation's plan the first time, see ControlDeProceso) are copied again under a
    ''' new control number and the control's date, each check pending. Returns the control's number, or
    ''' 0 when the step has no process guideline lines.
    ''' </summary>
    <Task()> Public Shared Function GenerarControlDeProceso(ByVal data As DataGenerarControlProceso, ByVal services As ServiceProvider) As Integer
        ControlDeProceso(data.IDOrdenRuta, services)
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDOrdenRuta", data.IDOrdenRuta))
        f.Add(New NumberFilterItem("TipoPauta", enumTipoPautaCalidad.Proceso))
        Dim oPauta As New OrdenRutaPauta
        Dim drPautas() As DataRow = oPauta.Filter(f).Select("NumControl IS NULL")
        If drPautas.Length = 0 Then Return 0

        Dim intNumControl As Integer = SiguienteNumControl(Nothing, services)
        Dim dtControl As DataTable = oPauta.AddNew
        For Each drPauta As DataRow In drPautas
            Dim drControl As DataRow = dtControl.NewRow
            For Each dc As DataColumn In dtControl.Columns
                If drPauta.Table.Columns.Contains(dc.ColumnName) Then drControl(dc.ColumnName) = drPauta(dc.ColumnName)
            Next
            drControl("IDLineaPautaOF") = AdminData.GetAutoNumeric
            drControl("TipoPauta") = enumTipoPautaCalidad.ControlPautaProceso
            drControl("NumControl") = intNumControl
            drControl("FechaControl") = data.FechaControl
            drControl("Estado") = 0
            drControl("IDMuestraReal") = DBNull.Value
            dtControl.Rows.Add(drControl)
        Next
        UpdateTable(dtControl)
        Return intNumControl
    End Function

End Class
