''' <summary>
''' Format styles of the screens' grids. Most kinds of format colour the rows or cells of a grid by
''' a code of a master (shift types, asset states, contract states, risk evaluations...): one style
''' "FMT" &amp; code per row of the master, with the master's colour (column Color, a Win32 colour)
''' as back colour, which the screens look up in their FormattingRow handlers. The other kinds set
''' how the grid behaves (read-only, no groups, alternate rows, date and time columns).
''' </summary>
Public NotInheritable Class GridFormatStyle

    Private Sub New()
    End Sub

    Public Const PrefijoFormato As String = "FMT"

    Public Enum TipoFormato
        ''' <summary>Shift types (tbTipoTurno): FMT + shift.</summary>
        TipoDia
        ''' <summary>Shift types on a holiday: FMT + shift + "F", and "Festivo" for a holiday with no shift.</summary>
        TipoDiaFestivo
        ''' <summary>Shift types on a vacation day: FMT + shift + "V", and "Vacacion" for a vacation day with no shift.</summary>
        TipoDiaVacacion
        ''' <summary>Asset states (tbMntoEstadoActivo): FMT + IDEstadoActivo.</summary>
        Fondo
        ''' <summary>Activity types (tbMaestroTipoActividad): FMT + IDTipoActividad.</summary>
        TipoActividad
        ''' <summary>Incident classifications (tbCRMIncidenciaClasificacion): FMT + IDClasificacion.</summary>
        EmpresaIncidencia
        ''' <summary>Sales states (tbCRMEstadoVenta): FMT + IDEstadoVenta.</summary>
        EstadoProduccion
        ''' <summary>Risk evaluations (tbRHRiesgoEvaluacion): FMT + IdEvaluacion.</summary>
        Color
        Evaluacion
        Puntos
        RH_PropuestasEvaluacion
        VisualizarObservaciones
        ''' <summary>Contract states (tbRHEstadoContrato): FMT + IdEstado.</summary>
        OperarioContrato
        FormatoContratos
        ''' <summary>Sick-leave types (tbRHTipoIT): FMT + IDTipoIT.</summary>
        AusenciasIT
        Contrato
        FormatoIT
        ''' <summary>Sick-leave part types (enum enumRHTipoParte): FMT + value.</summary>
        FormatoImpIT
        ''' <summary>Trades (tbMaestroOficio): FMT + IDOficio, on alternate rows.</summary>
        FilasPares
        ''' <summary>Date columns show date and time.</summary>
        DateTime
        ''' <summary>The grid is read-only.</summary>
        [ReadOnly]
        ''' <summary>No colours; the grid can be edited.</summary>
        SinColorYEditable
        ''' <summary>No colours; the grid is read-only.</summary>
        SinColorYNoEditable
        ''' <summary>The grid cannot be grouped.</summary>
        SinGrupos
        ''' <summary>Questions whose answer has not been validated show in red.</summary>
        ErroresAduanas
    End Enum

    ''' <summary>
    ''' The master that colours a kind of format: its view and its code column (Nothing when the
    ''' kind is no master's).
    ''' </summary>
    Private Shared Sub Maestro(ByVal Tipo As TipoFormato, ByRef Vista As String, ByRef Clave As String)
        Vista = Nothing : Clave = Nothing
        Select Case Tipo
            Case TipoFormato.TipoDia, TipoFormato.TipoDiaFestivo, TipoFormato.TipoDiaVacacion
                Vista = "tbTipoTurno" : Clave = "IDTipoTurno"
            Case TipoFormato.Fondo
                Vista = "tbMntoEstadoActivo" : Clave = "IDEstadoActivo"
            Case TipoFormato.TipoActividad
                Vista = "tbMaestroTipoActividad" : Clave = "IDTipoActividad"
            Case TipoFormato.EmpresaIncidencia
                Vista = "tbCRMIncidenciaClasificacion" : Clave = "IDClasificacion"
            Case TipoFormato.EstadoProduccion
                Vista = "tbCRMEstadoVenta" : Clave = "IDEstadoVenta"
            Case TipoFormato.Color, TipoFormato.Evaluacion, TipoFormato.Puntos, TipoFormato.RH_PropuestasEvaluacion, TipoFormato.VisualizarObservaciones
                Vista = "tbRHRiesgoEvaluacion" : Clave = "IdEvaluacion"
            Case TipoFormato.OperarioContrato, TipoFormato.FormatoContratos
                Vista = "tbRHEstadoContrato" : Clave = "IdEstado"
            Case TipoFormato.AusenciasIT, TipoFormato.Contrato, TipoFormato.FormatoIT
                Vista = "tbRHTipoIT" : Clave = "IDTipoIT"
            Case TipoFormato.FilasPares
                Vista = "tbMaestroOficio" : Clave = "IDOficio"
        End Select
    End Sub

    ''' <summary>
    ''' Creates the formats of a kind on a grid (see TipoFormato). With Limpiar the grid's earlier
    ''' "FMT" styles and format conditions go first, so only this kind's remain.
    ''' </summary>
    Public Shared Sub CrearFormatos(ByVal Grid As Janus.Windows.GridEX.GridEX, ByVal Tipo As TipoFormato, Optional ByVal Limpiar As Boolean = True)
        If Grid Is Nothing Then Exit Sub
        If Limpiar Then
            For i As Integer = Grid.FormatStyles.Count - 1 To 0 Step -1
                Dim s As Janus.Windows.GridEX.GridEXFormatStyle = Grid.FormatStyles(i)
                If Not s.Key Is Nothing AndAlso s.Key.StartsWith(PrefijoFormato) Then Grid.FormatStyles.Remove(s)
            Next
            Grid.RootTable.FormatConditions.Clear()
        End If

        Dim Vista As String = Nothing, Clave As String = Nothing
        Maestro(Tipo, Vista, Clave)
        If Not Vista Is Nothing Then
            ActualizarFormatos(Grid, New Engine.BE.DataEngine().Filter(Vista, New Engine.Filter), Tipo)
        End If

        Select Case Tipo
            Case TipoFormato.TipoDiaFestivo
                Estilo(Grid, "Festivo", Drawing.Color.MistyRose).ForeColor = Drawing.Color.DarkRed
            Case TipoFormato.TipoDiaVacacion
                Estilo(Grid, "Vacacion", Drawing.Color.Honeydew).ForeColor = Drawing.Color.DarkGreen
            Case TipoFormato.FormatoImpIT
                Dim dv As DataView = Engine.UI.EnumData.EnumView("enumRHTipoParte")
                If Not dv Is Nothing Then
                    For i As Integer = 0 To dv.Count - 1
                        Estilo(Grid, PrefijoFormato & dv(i)(Engine.UI.EnumData.ValueFieldKey), ColorPaleta(i))
                    Next
                End If
            Case TipoFormato.FilasPares
                Grid.AlternatingColors = True
            Case TipoFormato.DateTime
                For Each col As Janus.Windows.GridEX.GridEXColumn In Grid.RootTable.Columns
                    If col.EditType = Janus.Windows.GridEX.EditType.CalendarCombo OrElse col.EditType = Janus.Windows.GridEX.EditType.CalendarDropDown _
                       OrElse col.Key.StartsWith("Fecha", StringComparison.OrdinalIgnoreCase) Then
                        col.FormatString = "dd/MM/yyyy HH:mm"
                    End If
                Next
            Case TipoFormato.ReadOnly, TipoFormato.SinColorYNoEditable
                Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
                Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
                Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
            Case TipoFormato.SinColorYEditable
                Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
            Case TipoFormato.SinGrupos
                Grid.GroupByBoxVisible = False
                Grid.RootTable.AllowGroup = Janus.Windows.GridEX.InheritableBoolean.False
                Grid.RootTable.Groups.Clear()
            Case TipoFormato.ErroresAduanas
                If Grid.RootTable.Columns.Contains("RespuestaValidada") Then
                    Dim fc As New Janus.Windows.GridEX.GridEXFormatCondition(Grid.RootTable.Columns("RespuestaValidada"), Janus.Windows.GridEX.ConditionOperator.Equal, False)
                    fc.Key = PrefijoFormato & "NoValidada"
                    fc.FormatStyle.ForeColor = Drawing.Color.Red
                    Grid.RootTable.FormatConditions.Add(fc)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the styles of a kind from a table of its master (code column and Color): each row
    ''' gives "FMT" &amp; code with its colour (holiday and vacation kinds add "F" or "V" to the code);
    ''' a row with no colour takes one of a fixed palette.
    ''' </summary>
    Public Shared Sub ActualizarFormatos(ByVal Grid As Janus.Windows.GridEX.GridEX, ByVal dt As DataTable, ByVal Tipo As TipoFormato)
        If Grid Is Nothing OrElse dt Is Nothing OrElse dt.Columns.Count = 0 Then Exit Sub

        Dim Vista As String = Nothing, Clave As String = Nothing
        Maestro(Tipo, Vista, Clave)
        If Clave Is Nothing OrElse Not dt.Columns.Contains(Clave) Then Clave = dt.Columns(0).ColumnName
        Dim Sufijo As String = String.Empty
        If Tipo = TipoFormato.TipoDiaFestivo Then Sufijo = "F"
        If Tipo = TipoFormato.TipoDiaVacacion Then Sufijo = "V"

        Dim i As Integer = 0
        For Each dr As DataRow In dt.Rows
            If dr.RowState = DataRowState.Deleted OrElse Engine.Length(dr(Clave)) = 0 Then Continue For
            Dim c As Drawing.Color = ColorPaleta(i)
            If dt.Columns.Contains("Color") AndAlso Engine.Length(dr("Color")) > 0 Then
                c = Drawing.ColorTranslator.FromWin32(CInt(dr("Color")))
            End If
            Dim s As Janus.Windows.GridEX.GridEXFormatStyle = Estilo(Grid, PrefijoFormato & dr(Clave) & Sufijo, c)
            If Tipo = TipoFormato.TipoDiaFestivo Then
                s.ForeColor = Drawing.Color.DarkRed : s.FontBold = Janus.Windows.GridEX.TriState.True
            ElseIf Tipo = TipoFormato.TipoDiaVacacion Then
                s.ForeColor = Drawing.Color.DarkGreen : s.FontBold = Janus.Windows.GridEX.TriState.True
            End If
            i += 1
        Next
    End Sub

    ''' <summary>
    ''' Sets the colour of the style of one code ("FMT" &amp; Clave), creating the style when the
    ''' grid has none; with Refrescar the grid is repainted.
    ''' </summary>
    Public Shared Sub ActualizarFormato(ByVal Grid As Janus.Windows.GridEX.GridEX, ByVal Clave As String, ByVal Color As Drawing.Color, Optional ByVal Refrescar As Boolean = False)
        If Grid Is Nothing OrElse Engine.Length(Clave) = 0 Then Exit Sub
        Estilo(Grid, PrefijoFormato & Clave, Color)
        If Refrescar Then Grid.Refresh()
    End Sub

    ''' <summary>
    ''' Removes the style of one code ("FMT" &amp; Clave) from a grid.
    ''' </summary>
    Public Shared Sub EliminarFormato(ByVal Grid As Janus.Windows.GridEX.GridEX, ByVal Clave As String)
        If Grid Is Nothing OrElse Engine.Length(Clave) = 0 Then Exit Sub
        Grid.FormatStyles.Remove(PrefijoFormato & Clave)
    End Sub

    Private Shared mColoresOficio As Dictionary(Of String, Drawing.Color)

    ''' <summary>
    ''' Gives a row the style of its trade (Clave = IDOficio): the grid's "FMT" style of the trade,
    ''' made on first use from the trade's colour in tbMaestroOficio (read once); a trade with no
    ''' colour leaves the row as it is.
    ''' </summary>
    Public Shared Sub AplicarFormato(ByVal Fila As Janus.Windows.GridEX.GridEXRow, ByVal Clave As String)
        If Fila Is Nothing OrElse Fila.RowType <> Janus.Windows.GridEX.RowType.Record OrElse Engine.Length(Clave) = 0 Then Exit Sub
        Dim Grid As Janus.Windows.GridEX.GridEX = Fila.GridEX
        Dim s As Janus.Windows.GridEX.GridEXFormatStyle = Grid.FormatStyles(PrefijoFormato & Clave)
        If s Is Nothing Then
            If mColoresOficio Is Nothing Then
                Dim Colores As New Dictionary(Of String, Drawing.Color)(StringComparer.OrdinalIgnoreCase)
                Dim dt As DataTable = New Engine.BE.DataEngine().Filter("tbMaestroOficio", New Engine.Filter)
                If dt.Columns.Contains("Color") Then
                    For Each dr As DataRow In dt.Rows
                        If Engine.Length(dr("IDOficio")) > 0 AndAlso Engine.Length(dr("Color")) > 0 Then
                            Colores(CStr(dr("IDOficio"))) = Drawing.ColorTranslator.FromWin32(CInt(dr("Color")))
                        End If
                    Next
                End If
                mColoresOficio = Colores
            End If
            Dim c As Drawing.Color
            If Not mColoresOficio.TryGetValue(Clave, c) Then Exit Sub
            s = Estilo(Grid, PrefijoFormato & Clave, c)
        End If
        Fila.RowStyle = s
    End Sub

    ''' <summary>The grid's style of a key with a back colour, created when missing.</summary>
    Private Shared Function Estilo(ByVal Grid As Janus.Windows.GridEX.GridEX, ByVal Key As String, ByVal BackColor As Drawing.Color) As Janus.Windows.GridEX.GridEXFormatStyle
        Dim s As Janus.Windows.GridEX.GridEXFormatStyle = Grid.FormatStyles(Key)
        If s Is Nothing Then s = Grid.FormatStyles.Add(New Janus.Windows.GridEX.GridEXFormatStyle(Key))
        s.BackColor = BackColor
        Return s
    End Function

    Private Shared ReadOnly Paleta() As Drawing.Color = {Drawing.Color.LightSkyBlue, Drawing.Color.LightGreen, Drawing.Color.Khaki, _
                                                          Drawing.Color.LightSalmon, Drawing.Color.Plum, Drawing.Color.PaleTurquoise, _
                                                          Drawing.Color.Wheat, Drawing.Color.LightPink, Drawing.Color.PaleGreen, Drawing.Color.LightSteelBlue}

    Private Shared Function ColorPaleta(ByVal i As Integer) As Drawing.Color
        Return Paleta(i Mod Paleta.Length)
    End Function

End Class
