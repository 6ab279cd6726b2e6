' Option Compare Text makes every string comparison below case-insensitive, including the
' header-versus-breakdown checks. These form helpers do several jobs: they copy the cartilla
' number from the embedded cartillista control, fill the grape cost per kg from the harvest's
' prices according to the variety type, and build the filters for the analysis and farm grids.
' They also set number formats from the decimals parameter, and compare the header's variety, farm
' and cartillista with their breakdown grids to warn on mismatches. On save, UpdateData writes the
' cartillista-harvest row taken from PrvtCV1 after the base save, then requeries the form.
Option Compare Text

Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class BdgEntrada
    Inherits SimpleMnto
#Region " Miembros "

#End Region

#Region " Controles "
#End Region

#Region " Métodos privados "
#Region " Buscar Nº de Cartilla "
    ''' <summary>
    ''' Refreshes PrvtCV1 for the given cartillista and harvest, then copies the number that control
    ''' shows into this form's field; mblnOnUpdate is True only while that copy is made and is
    ''' cleared right after.
    ''' </summary>
    Private Function NCartilla(ByVal strIDCartillista As String, ByVal lngVendimia As Integer) As String
        '' Buscar el nº de Cartilla con IDCartillista=strIDCartillista y Vendimia=lngVendimia
        Me.PrvtCV1.RefreshVendimia(strIDCartillista, lngVendimia, False, False)
        Me.mblnOnUpdate = True
        Me.fwiNCartilla.Text = Me.PrvtCV1.fwiNCartilla.Text
        Me.mblnOnUpdate = False
    End Function

#End Region

#End Region

#Region " Declaraciones "

    ''' <summary>
    ''' Pairs an article ID with its description; GetArtDesc returns it, with both members left
    ''' Nothing when there is no variety.
    ''' </summary>
    Private Structure ArtDesc
        Public IDArticulo As String
        Public DescArticulo As String
    End Structure

#End Region


#Region " Metodos Privados "

#Region " Eventos "
#Region " Grids "
#End Region
#End Region

#Region " Otros "
    ''' <summary>
    ''' The filter is rebuilt from scratch each time: with an analysis ID only that analysis's rows
    ''' show, and with none a no-rows item makes the grid empty instead of unfiltered.
    ''' </summary>
    Private Sub SetAnalisisFilter()
        Me.jsgAnalisis.Filter.Clear()
        If Len(fwiIDAnalisis.Text) > 0 Then
            Me.jsgAnalisis.Filter.Add("IDAnalisis", FilterOperator.Equal, Me.fwiIDAnalisis.Text)
        Else
            Me.jsgAnalisis.Filter.Add(New NoRowsFilterItem)
        End If
    End Sub

    Private Sub ActiveExecuteActions()
        ' The harvest is compared as text against the stored mlngVendimia, so the edit-harvest
        ' command is hidden only when they match (mlngVendimia 5 and text "5"), and shown
        ' otherwise, including when the field is empty.
        If Me.FwiVendimia.Text = CStr(Me.mlngVendimia) Then
            ExecuteActions.Commands(cnEDITARVENDIMIA).Visible = Janus.Windows.UI.InheritableBoolean.False
        Else
            ExecuteActions.Commands(cnEDITARVENDIMIA).Visible = Janus.Windows.UI.InheritableBoolean.True
        End If
    End Sub

    Private Sub TratarCosteKgUva()
        ' The cost is reset first so it stays 0 when there is no variety, no harvest yet (the variety's
        ' binding can be filled before the harvest's) or no row exists for the harvest.
        Me.ntbCosteKgUva.Text = 0
        ' Both a variety and a numeric harvest are required; otherwise the cost keeps the zero set
        ' above.
        If Length(FwiIDVariedad.Value) > 0 AndAlso IsNumeric(Me.FwiVendimia.Text) Then
            ' The variety type is resolved through a task call and decides which of the harvest's
            ' two grape prices applies.
            Dim TipoVariedad As BdgTipoVariedad = ExpertisApp.ExecuteTask(Of String, BdgTipoVariedad)( _
                                                 AddressOf BdgProcesoEntrada.TipoVariedad, _
                                                 CStr(FwiIDVariedad.Value))
            Dim BdgVendimia As New Business.Bodega.BdgVendimia
            Dim oDT As DataTable
            oDT = BdgVendimia.SelOnPrimaryKey(Me.FwiVendimia.Text)
            If Not IsNothing(oDT) AndAlso oDT.Rows.Count > 0 Then
                ' Only the Tinta type takes PrecioUvaT; every other variety type takes PrecioUvaB.
                If TipoVariedad = BdgTipoVariedad.Tinta Then
                    Me.ntbCosteKgUva.Text = oDT.Rows(0).Item("PrecioUvaT")
                Else
                    Me.ntbCosteKgUva.Text = oDT.Rows(0).Item("PrecioUvaB")
                End If
            End If
        End If
    End Sub

    Private Function GetArtDesc() As ArtDesc
        Dim MyArtDesc As New ArtDesc
        ' Without a variety, the empty structure is returned.
        If Length(FwiIDVariedad.Value) > 0 Then
            Dim TipoVariedad As BdgTipoVariedad = ExpertisApp.ExecuteTask(Of String, BdgTipoVariedad)( _
                                                 AddressOf BdgProcesoEntrada.TipoVariedad, _
                                                 CStr(FwiIDVariedad.Value))
            Dim BdgVendimia As New Business.Bodega.BdgVendimia
            ' The grape article comes from the harvest together with the variety type, so changing
            ' either can change the article.
            MyArtDesc.IDArticulo = ExpertisApp.ExecuteTask(Of Business.Bodega.BdgVendimia.StArticuloUva, String)( _
                                   AddressOf Business.Bodega.BdgVendimia.ArticuloUva, _
                                   New Business.Bodega.BdgVendimia.StArticuloUva(Me.FwiVendimia.Text, TipoVariedad))
            Dim Articulo As Articulo
            Dim oDT As DataTable
            Articulo = New Articulo
            oDT = Articulo.SelOnPrimaryKey(MyArtDesc.IDArticulo)
            ' The description is filled only when the article row exists; otherwise DescArticulo
            ' stays Nothing while IDArticulo keeps its value.
            If Not oDT Is Nothing And oDT.Rows.Count <> 0 Then
                MyArtDesc.DescArticulo = oDT.Rows(0).Item("DescArticulo")
            End If
        End If
        Return MyArtDesc
    End Function

    Private Sub BloquearCampo()
        ' When the current row's cost was calculated, the cost box is locked so the calculated
        ' value cannot be typed over; otherwise it stays editable.
        If CurrentRow.Item("CosteKgUvaCalculada") = True Then
            Me.ntbCosteKgUva.Enabled = False
        Else
            Me.ntbCosteKgUva.Enabled = True
        End If
    End Sub

    Private Function SetPredefinedFilterFincas() As Filter
        Dim _filter As New Filter
        ' Only the first checked option among supplier, farm operator and cartillista is used, in
        ' that order, and each adds the harvest plus its own key.
        If Me.chkPorProveedor.Checked Then
            ' If the chosen option lacks the harvest or its key, the filter is returned with no
            ' items at all, unlike the no-rows item used when no option is checked.
            If Length(Me.FwiVendimia.Text) > 0 AndAlso Length(Me.FwiIdProveedor.Text) > 0 Then
                _filter.Add("Vendimia", Me.FwiVendimia.Text)
                _filter.Add("IdProveedor", FilterOperator.Equal, Me.FwiIdProveedor.Value, FilterType.String)
            End If
        ElseIf Me.chkPorExplotador.Checked Then
            If Length(Me.FwiVendimia.Text) > 0 AndAlso Length(Me.advIDExplotadorFincas.Text) > 0 Then
                _filter.Add("Vendimia", Me.FwiVendimia.Text)
                _filter.Add("IDExplotadorFincas", FilterOperator.Equal, Me.advIDExplotadorFincas.Value, FilterType.String)
            End If
        ElseIf Me.chkCartillista.Checked Then
            If Length(Me.FwiVendimia.Text) > 0 AndAlso Length(Me.fwiIDCartillista.Text) > 0 Then
                _filter.Add("Vendimia", Me.FwiVendimia.Text)
                _filter.Add("IDCartillista", fwiIDCartillista.Text)
            End If
        Else
            _filter.Add(New NoRowsFilterItem)
        End If
        Return _filter
    End Function

    'Devuelve si el articulo se puede cancelar, es decir que no tenga analitica
    Private Function CancelArticuloVino(ByVal grd As Grid) As Boolean
        ' With no article ID the function returns its default False; otherwise it is True only
        ' when ValidarArticuloVino returns False.
        If Length(grd.GetValue("IDArticulo")) <> 0 Then
            CancelArticuloVino = ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf BdgVino.ValidarArticuloVino, grd.GetValue("IDArticulo")) = False
        End If
    End Function

    Private Function CheckForInternetConnection(ByVal DirecIP As String) As Boolean
        ' Any exception from the ping, such as an invalid or unresolvable address, is turned into
        ' False, as is an unanswered ping.
        Try
            If My.Computer.Network.Ping(DirecIP) Then
                Return True
            End If
            Return False
        Catch
            Return False
        End Try
    End Function

    Private Sub CheckGridFacturacion()
        ' Add and delete follow the same switch as edit, so the billing grid is entirely read-only
        ' unless manual management is checked.
        Me.GridFacturacion.AllowEdit = IIf(Me.chkGestionmanual.Checked, Janus.Windows.GridEX.InheritableBoolean.True, Janus.Windows.GridEX.InheritableBoolean.False)
        Me.GridFacturacion.AllowAddNew = Me.GridFacturacion.AllowEdit
        Me.GridFacturacion.AllowDelete = Me.GridFacturacion.AllowEdit
        ' New billing rows start with Tipo 0.
        Me.GridFacturacion.Columns("Tipo").DefaultValue = 0
    End Sub


    Private Sub ConfigurarDecimales()
        Dim MStrFormatDeclarado As String
        Dim Parametros As New BdgParametro
        ' MIntDecimales is a field, and the loop below counts it down to zero, so after this
        ' method it no longer holds the parameter value when that value was positive.
        MIntDecimales = Parametros.BdgDecimalesEntradas

        ntbKgPorCaja.DecimalDigits = MIntDecimales
        ntbKgPorPalet.DecimalDigits = MIntDecimales
        ntbPesoCaja.DecimalDigits = MIntDecimales
        ntbPesoPalet.DecimalDigits = MIntDecimales
        ntbPesoTotalCajas.DecimalDigits = MIntDecimales
        ntbPesoTotalEmbalaje.DecimalDigits = MIntDecimales
        ntbPesoTotalPalets.DecimalDigits = MIntDecimales
        Me.FwiBruto.DecimalDigits = MIntDecimales
        Me.fwiBrutoB.DecimalDigits = MIntDecimales
        Me.fwiDeclarado.DecimalDigits = MIntDecimales
        Me.FwiNeto.DecimalDigits = MIntDecimales
        Me.FwiTara.DecimalDigits = MIntDecimales
        Me.ntxtDestrio.DecimalDigits = MIntDecimales
        Me.txtPesoOrigen.DecimalDigits = MIntDecimales
        Me.ntxtPeso.DecimalDigits = MIntDecimales

        ' The weight format gets one optional digit per decimal: 2 decimals gives "#,0.##", while
        ' 0 decimals leaves just "#".
        MStrFormatDeclarado = "#"
        If MIntDecimales > 0 Then
            MStrFormatDeclarado = MStrFormatDeclarado & ",0."
            While MIntDecimales > 0
                MStrFormatDeclarado = MStrFormatDeclarado & "#"
                MIntDecimales = MIntDecimales - 1
            End While
        End If
        jsgCartillista.Columns("Declarado").FormatString = MStrFormatDeclarado
        GridFacturacion.Columns("Declarado").FormatString = MStrFormatDeclarado
        jsgVariedades.Columns("Neto").FormatString = MStrFormatDeclarado
        jsgFincas.Columns("Neto").FormatString = MStrFormatDeclarado

        ' Porcentaje
        MStrFormatDeclarado = System.String.Empty
        ' Percentages always get eight optional decimals, giving ",0.########" regardless of the
        ' weight decimals parameter.
        Dim MIntCnt As Integer
        MIntCnt = 8
        If MIntCnt > 0 Then
            MStrFormatDeclarado = MStrFormatDeclarado & ",0."
            While MIntCnt > 0
                MStrFormatDeclarado = MStrFormatDeclarado & "#"
                MIntCnt = MIntCnt - 1
            End While
        End If
        jsgCartillista.Columns("Porcentaje").FormatString = MStrFormatDeclarado
        jsgFincas.Columns("Porcentaje").FormatString = MStrFormatDeclarado
        jsgVariedades.Columns("Porcentaje").FormatString = MStrFormatDeclarado
        GridFacturacion.Columns("Porcentaje").FormatString = MStrFormatDeclarado
    End Sub

    Private Sub ComprobarDesgloses()
        ' Runs only when mblComprobarDesglose is set; the three results are concatenated, and each
        ' is empty when consistent, so a single warning lists every mismatch found.
        If Me.mblComprobarDesglose Then
            Dim strMensaje As String = ComprobarDesgloseVariedades() & ComprobarDesgloseFincas() & ComprobarDesgloseCartillistas()
            If Length(strMensaje) > 0 Then
                ExpertisApp.GenerateMessage(strMensaje, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a tab-indented list of every breakdown row as "Description (ID)" and flags an error
    ''' if any row's variety differs from the header's. An empty or unbound grid gives an empty
    ''' result.
    ''' </summary>
    Private Function ComprobarDesgloseVariedades() As String
        Dim strIDVariedad As String = "IDVariedad"
        Dim striDescVariedad As String = "DescVariedad"
        Dim dttVariedades As DataTable = CType(Me.jsgVariedades.DataSource, DataTable)
        ' Appending String.Empty makes a null header variety act as empty text in the comparison
        ' and the message.
        Dim strIDVariedadCabecera As String = CurrentRow(strIDVariedad) & String.Empty
        Dim strVariedades As String = String.Empty
        Dim MblnError As Boolean = False
        Dim strResultado As String = String.Empty
        If Not dttVariedades Is Nothing Then
            For Each dtrVariedad As DataRow In dttVariedades.Rows
                If Length(strVariedades) = 0 Then
                    strVariedades = vbTab & dtrVariedad(striDescVariedad) & " (" & dtrVariedad(strIDVariedad) & ")"
                Else
                    strVariedades = strVariedades & vbNewLine & vbTab & dtrVariedad(striDescVariedad) & " (" & dtrVariedad(strIDVariedad) & ")"
                End If
                If dtrVariedad(strIDVariedad) <> strIDVariedadCabecera Then
                    MblnError = True
                End If
            Next
        End If
        If MblnError Then
            ' The leading blank lines separate this block from any other block concatenated before
            ' it in the warning.
            strResultado = vbNewLine & vbNewLine & "No coincide la Variedad de cabecera con el desglose de Variedades: "
            strResultado = strResultado & vbNewLine & " - Variedad de cabecera: " & vbNewLine & vbTab & Me.CurrentRow(striDescVariedad) & " (" & strIDVariedadCabecera & ")"
            strResultado = strResultado & vbNewLine & " - Detalle de Variedades: " & vbNewLine & strVariedades
        End If
        Return strResultado
    End Function

    ''' <summary>
    ''' Same check as for varieties, keyed on CFinca: any breakdown farm code different from the
    ''' header's produces the message.
    ''' </summary>
    Private Function ComprobarDesgloseFincas() As String
        Dim strCFinca As String = "CFinca"
        Dim striDescFinca As String = "DescFinca"
        Dim dttFincas As DataTable = CType(Me.jsgFincas.DataSource, DataTable)
        Dim strCFincaCabecera As String = CurrentRow(strCFinca) & String.Empty
        Dim strFincas As String = String.Empty
        Dim MblnError As Boolean = False
        Dim strResultado As String = String.Empty
        If Not dttFincas Is Nothing Then
            For Each dtrFinca As DataRow In dttFincas.Rows
                If Length(strFincas) = 0 Then
                    strFincas = vbTab & dtrFinca(striDescFinca) & " (" & dtrFinca(strCFinca) & ")"
                Else
                    strFincas = strFincas & vbNewLine & vbTab & dtrFinca(striDescFinca) & " (" & dtrFinca(strCFinca) & ")"
                End If
                If dtrFinca(strCFinca) <> strCFincaCabecera Then
                    MblnError = True
                End If
            Next
        End If
        If MblnError Then
            strResultado = vbNewLine & vbNewLine & "No coincide la Finca de cabecera con el desglose de Fincas: "
            strResultado = strResultado & vbNewLine & " - Finca de cabecera: " & vbNewLine & vbTab & Me.CurrentRow(striDescFinca) & " (" & strCFincaCabecera & ")"
            strResultado = strResultado & vbNewLine & " - Detalle de Fincas: " & vbNewLine & strFincas
        End If
        Return strResultado
    End Function

    Private Function ComprobarDesgloseCartillistas() As String
        Dim strIDCartillista As String = "IDCartillista"
        Dim striDescCartillista As String = "DescCartillista"
        Dim dttCartillistas As DataTable = CType(Me.jsgCartillista.DataSource, DataTable)
        ' A null header cartillista becomes the empty GUID text, so every breakdown row with a
        ' real ID is then reported as a mismatch.
        Dim strIDCartillistaCabecera As String = CStr(Nz(CurrentRow(strIDCartillista), System.Guid.Empty.ToString()))
        Dim strCartillistas As String = String.Empty
        Dim MblnError As Boolean = False
        Dim strResultado As String = String.Empty
        If Not dttCartillistas Is Nothing Then
            For Each dtrCartillista As DataRow In dttCartillistas.Rows
                If Length(strCartillistas) = 0 Then
                    strCartillistas = vbTab & dtrCartillista(striDescCartillista) & " (" & dtrCartillista(strIDCartillista) & ")"
                Else
                    strCartillistas = strCartillistas & vbNewLine & vbTab & dtrCartillista(striDescCartillista) & " (" & dtrCartillista(strIDCartillista) & ")"
                End If
                If dtrCartillista(strIDCartillista) <> strIDCartillistaCabecera Then
                    MblnError = True
                End If
            Next
        End If
        If MblnError Then
            strResultado = vbNewLine & vbNewLine & "No coincide el Cartillista de cabecera con el desglose de Cartillistas: "
            strResultado = strResultado & vbNewLine & " - Cartillista de cabecera: " & vbNewLine & vbTab & Me.CurrentRow(striDescCartillista) & " (" & strIDCartillistaCabecera & ")"
            strResultado = strResultado & vbNewLine & " - Detalle de Cartillistas: " & vbNewLine & strCartillistas
        End If
        Return strResultado
    End Function

    Public Overrides Sub UpdateData(Optional ByVal EndCurrentEdit As Boolean = True)
        ' The base save runs first; the cartillista-harvest write below happens only after it and
        ' does not undo it if it fails.
        MyBase.UpdateData(EndCurrentEdit)
        Dim MBdgCartillistaVendimia As New BdgCartillistaVendimia
        Dim MdttCartillistaVendimia As DataTable
        Dim Mfilter As Filter
        Mfilter = New Filter
        ' The existing row is looked up by cartillista and harvest; when none is found, AddNewForm
        ' supplies a new one to fill.
        Mfilter.Add("IDCartillista", FilterOperator.Equal, fwiIDCartillista.Text)
        Mfilter.Add("Vendimia", FilterOperator.Equal, FwiVendimia.Text)
        MdttCartillistaVendimia = MBdgCartillistaVendimia.Filter(Mfilter, Nothing, Nothing)
        If IsNothing(MdttCartillistaVendimia) OrElse MdttCartillistaVendimia.Rows.Count = 0 Then
            MdttCartillistaVendimia = MBdgCartillistaVendimia.AddNewForm
        End If
        ' Only non-null values from PrvtCV1's first row overwrite the target, so fields left empty
        ' in the control keep their stored values.
        CopyValues(Me.PrvtCV1.mdttCV.Rows(0), MdttCartillistaVendimia.Rows(0))
        ' The harvest is set after the copy so the form's harvest wins over whatever the control's
        ' row held.
        MdttCartillistaVendimia.Rows(0)("Vendimia") = Me.FwiVendimia.Text

        Try
            MBdgCartillistaVendimia.Update(MdttCartillistaVendimia)
        Catch ex As Exception
            ' Any update error is rethrown unchanged to the caller, leaving RecordsState and the
            ' requery below untouched.
            Throw
        End Try

        ' Marking the records as changed and clicking Requery reloads the form so the written data
        ' is shown.
        Me.RecordsState = Expertis.Engine.UI.RecordsState.Changed
        Me.Requery.InvokeOnClick()
    End Sub

    ''' <summary>
    ''' Copies values by column name, skipping nulls and columns the target lacks. For example,
    ''' source A=1, B=null, C=3 into a target with columns A and B sets A to 1, leaves B unchanged
    ''' and ignores C. The same target row is returned.
    ''' </summary>
    Function CopyValues(ByVal dtrSource As DataRow, ByVal dtrTarget As DataRow) As DataRow
        Dim dtcColumn As DataColumn
        For Each dtcColumn In dtrSource.Table.Columns
            If Not dtrSource.IsNull(dtcColumn.ColumnName) Then
                If dtrTarget.Table.Columns.Contains(dtcColumn.ColumnName) Then
                    dtrTarget(dtcColumn.ColumnName) = dtrSource(dtcColumn.ColumnName)
                End If
            End If
        Next
        Return dtrTarget
    End Function
#End Region

#End Region

End Class
