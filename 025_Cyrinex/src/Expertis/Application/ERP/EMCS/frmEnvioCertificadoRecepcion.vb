' Dialog for sending a reception certificate for one DAA, with case-insensitive string comparison
' throughout. The caller runs AbrirFormulario, which decides from the send type and destination
' whether the fiscal authority field applies. It then binds that DAA's lines to the grid and loads
' the code lists before showing the form modally. The Load event then fills the enum list and
' applies that visibility. Choosing a reception result sets whether line data is mandatory, and
' ValidarDatosObligatorios checks the header fields and, if so, the per-line rules.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.EMCS
Namespace Expertis.Application.ERP.EMCS

Public Class frmEnvioCertificadoRecepcion

#Region " Declarations "

    Protected mIDDaa As Guid
    Protected mTipoDaa As TipoDAA
    Protected mTipoEnvioDaa As BdgDAACabecera.enumTipoEnvioDAA
    ''' <summary>
    ''' Minus one means no destination type was supplied; it is only replaced when AbrirFormulario
    ''' receives a real value on the visible-authority branch.
    ''' </summary>
    Protected mCodigoTipoDestino As BdgCodigoTipoDestino = -1
    ''' <summary>
    ''' Set by AbrirFormulario before ShowDialog so that LoadCodigosEMCS and, later, SettingForm
    ''' both read the same decision.
    ''' </summary>
    Protected mblnAutoridadFiscalVisible As Boolean
    ' --> Activar validación de lineas de DAA obligatorias
    Protected mblnLineasObligatorias As Boolean

#End Region

    Public Sub New()
        InitializeComponent()
        ' Wired after InitializeComponent, because the button only exists once the designer code
        ' has run.
        AddHandler cmdAceptar.Click, AddressOf cmdAceptar_Click
    End Sub

#Region " Properties "

    Public Property IDDaa() As Guid
        Get
            Return mIDDaa
        End Get
        Set(ByVal Value As Guid)
            mIDDaa = Value
        End Set
    End Property

    Public Property TipoDaa() As TipoDAA
        Get
            Return mTipoDaa
        End Get
        Set(ByVal Value As TipoDAA)
            mTipoDaa = Value
        End Set
    End Property

    Public Property TipoEnvioDaa() As BdgDAACabecera.enumTipoEnvioDAA
        Get
            Return mTipoEnvioDaa
        End Get
        Set(ByVal Value As BdgDAACabecera.enumTipoEnvioDAA)
            mTipoEnvioDaa = Value
        End Set
    End Property

    Public Property CodigoTipoDestino() As BdgCodigoTipoDestino
        Get
            Return mCodigoTipoDestino
        End Get
        Set(ByVal Value As BdgCodigoTipoDestino)
            mCodigoTipoDestino = Value
        End Set
    End Property

#End Region

#Region " Methods "

    Public Overridable Function AbrirFormulario(ByVal IDDaa As Guid, _
                                                ByVal TipoEnvioDaa As BdgDAACabecera.enumTipoEnvioDAA, _
                                                Optional ByVal CodigoTipoDestino As BdgCodigoTipoDestino = -1) As DialogResult

        Me.IDDaa = IDDaa
        Me.TipoEnvioDaa = TipoEnvioDaa
        clbFechaRecepcionMercancia.Value = Today
        ' Simplificado always shows the authority field; Administrativo shows it only for a fiscal
        ' warehouse or registered consignor destination. For example, Administrativo with the
        ' default -1 destination hides it.
        If TipoEnvioDaa = BdgDAACabecera.enumTipoEnvioDAA.Simplificado OrElse _
            (TipoEnvioDaa = BdgDAACabecera.enumTipoEnvioDAA.Administrativo AndAlso _
                (CodigoTipoDestino = BdgCodigoTipoDestino.Almacén_fiscal OrElse CodigoTipoDestino = BdgCodigoTipoDestino.Expedidor_registrado)) Then

            mblnAutoridadFiscalVisible = True
            ' Only Simplificado can reach here with -1, since the Administrativo condition
            ' requires a specific destination code.
            If CodigoTipoDestino <> -1 Then
                mCodigoTipoDestino = CodigoTipoDestino
            End If
        Else
            mblnAutoridadFiscalVisible = False
        End If
        ' LoadCodigosEMCS reads mblnAutoridadFiscalVisible, so both loads must follow the
        ' visibility decision above.
        LoadLineasCertificar()
        LoadCodigosEMCS()

        ' The Load event fires inside ShowDialog, so LoadEnums and SettingForm run after the grid
        ' and combos have been bound here.
        Return ShowDialog()
    End Function

    Protected Overridable Sub frmEnvioCertificadoRecepcion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Skipped in the designer, where there is no data access or live grid to populate.
        If Not Me.DesignMode Then
            LoadEnums()
            Me.SettingForm()
            Me.GridLineasMercancia.Refresh()
        End If

    End Sub

    Protected Overridable Sub SettingForm()
        If mblnAutoridadFiscalVisible Then
            Me.lblAutoridadFiscal.Visible = True
            Me.cmbAutoridadFiscal.Visible = True
        Else
            Me.lblAutoridadFiscal.Visible = False
            Me.cmbAutoridadFiscal.Visible = False
        End If
    End Sub

    Protected Overridable Sub LoadEnums()
        ' Fills the grid column's value list from the named enum, so the column shows enum
        ' descriptions for the integer values stored in the lines.
        EnumData.PopulateValueList("enumEMCSIndicadorExcesoDefecto", _
                                   Me.GridLineasMercancia.Columns("IndicadorExcesoDefecto"))  ' MultivalueList
    End Sub

    Protected Overridable Sub LoadCodigosEMCS()
        ' Send types outside these two cases bind nothing, leaving the combos and the grid
        ' dropdown empty.
        Select Case TipoEnvioDaa
            Case BdgDAACabecera.enumTipoEnvioDAA.Simplificado, BdgDAACabecera.enumTipoEnvioDAA.EMCSInterno
                Dim fTipos As New Filter(FilterUnionOperator.Or)

                fTipos.Add(New FilterItem("TipoCodigo", 16))
                fTipos.Add(New FilterItem("TipoCodigo", 146))
                fTipos.Add(New FilterItem("TipoCodigo", 19))

                ' One OR-filtered query fetches all three code types; the rows are then split in
                ' memory by TipoCodigo.
                Dim dtCodigos As DataTable = New DataEngine().Filter("tbEMCSCodigos", fTipos, "IDCodigo, DescCodigo, TipoCodigo", Nothing, False, False)
                ' With no rows returned, no data source is assigned at all.
                If Not dtCodigos Is Nothing AndAlso dtCodigos.Rows.Count > 0 Then
                    ' Clone copies only the schema, giving empty tables with matching columns that
                    ' ImportRow can fill.
                    Dim dtResultado As DataTable = dtCodigos.Clone
                    Dim dtInconformidad As DataTable = dtCodigos.Clone
                    Dim dtAutoridadFiscal As DataTable = dtCodigos.Clone
                    'dtInconformidad

                    Dim lInconformidad As List(Of DataRow) = (From dtRow In dtCodigos Where dtRow("TipoCodigo") = 16 Select dtRow).ToList
                    If lInconformidad IsNot Nothing AndAlso lInconformidad.Count > 0 Then
                        For Each dr As DataRow In lInconformidad
                            dtResultado.ImportRow(dr)
                        Next
                    End If

                    Dim lRazonInsatisfaccion As List(Of DataRow) = (From dtRow In dtCodigos Where dtRow("TipoCodigo") = 146 Select dtRow).ToList
                    If lRazonInsatisfaccion IsNot Nothing AndAlso lRazonInsatisfaccion.Count > 0 Then
                        For Each dr As DataRow In lRazonInsatisfaccion
                            dtInconformidad.ImportRow(dr)
                        Next
                    End If

                    Dim lAutoridad As List(Of DataRow) = (From dtRow In dtCodigos Where dtRow("TipoCodigo") = 19 Select dtRow).ToList
                    If lAutoridad IsNot Nothing AndAlso lAutoridad.Count > 0 Then
                        For Each dr As DataRow In lAutoridad
                            dtAutoridadFiscal.ImportRow(dr)
                        Next
                    End If

                    ' In this branch the authority combo is bound even if SettingForm will hide
                    ' it.
                    Me.cmbAutoridadFiscal.DataSource = dtAutoridadFiscal
                    Me.cmbResultadoRecepcion.DataSource = dtResultado
                    ' Code type 146 feeds the dropdown of the grid's RazonInsatisfaccion column,
                    ' not a header combo.
                    CType(Me.GridLineasMercancia.Columns("RazonInsatisfaccion").DropDown, Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(dtInconformidad, Nothing)
                End If

            Case BdgDAACabecera.enumTipoEnvioDAA.Administrativo, BdgDAACabecera.enumTipoEnvioDAA.EMCSIntracomunitario
                Dim fTipos As New Filter(FilterUnionOperator.Or)

                ' Here type 116 replaces 16 as the source of the reception result list.
                fTipos.Add(New FilterItem("TipoCodigo", 116))
                fTipos.Add(New FilterItem("TipoCodigo", 146))
                ' Type 19 is requested only when the field is shown; otherwise the authority combo
                ' gets no data source.
                If mblnAutoridadFiscalVisible Then
                    fTipos.Add(New FilterItem("TipoCodigo", 19))
                End If

                Dim dtCodigos As DataTable = New DataEngine().Filter("tbEMCSCodigos", fTipos, "IDCodigo, DescCodigo, TipoCodigo", Nothing, False, False)
                If Not dtCodigos Is Nothing AndAlso dtCodigos.Rows.Count > 0 Then
                    Dim dtResultado As DataTable = dtCodigos.Clone
                    Dim dtInconformidad As DataTable = dtCodigos.Clone
                    Dim dtAutoridadFiscal As DataTable

                    'dtInconformidad
                    Dim lResultado As List(Of DataRow) = (From dtRow In dtCodigos Where dtRow("TipoCodigo") = 116 Select dtRow).ToList
                    If lResultado IsNot Nothing AndAlso lResultado.Count > 0 Then
                        For Each dr As DataRow In lResultado
                            dtResultado.ImportRow(dr)
                        Next
                    End If

                    Dim lInconformidad As List(Of DataRow) = (From dtRow In dtCodigos Where dtRow("TipoCodigo") = 146 Select dtRow).ToList
                    If lInconformidad IsNot Nothing AndAlso lInconformidad.Count > 0 Then
                        For Each dr As DataRow In lInconformidad
                            dtInconformidad.ImportRow(dr)
                        Next
                    End If

                    If mblnAutoridadFiscalVisible Then
                        dtAutoridadFiscal = dtCodigos.Clone
                        Dim lAutoridad As List(Of DataRow) = (From dtRow In dtCodigos Where dtRow("TipoCodigo") = 19 Select dtRow).ToList
                        If lAutoridad IsNot Nothing AndAlso lAutoridad.Count > 0 Then
                            For Each dr As DataRow In lAutoridad
                                dtAutoridadFiscal.ImportRow(dr)
                            Next
                        End If
                        Me.cmbAutoridadFiscal.DataSource = dtAutoridadFiscal
                    End If

                    Me.cmbResultadoRecepcion.DataSource = dtResultado
                    CType(Me.GridLineasMercancia.Columns("RazonInsatisfaccion").DropDown, Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(dtInconformidad, Nothing)
                End If
        End Select
    End Sub

    Protected Overridable Sub LoadLineasCertificar()
        ' Fetches every line whose IDDAA matches the DAA passed to AbrirFormulario.
        Dim dtLineasEnlazarDAA As DataTable = New BdgDAALinea().Filter(New GuidFilterItem("IDDAA", mIDDaa), Nothing, Nothing)
        ' Adds the column if the line data lacks it, so the enum-bound grid column has a field;
        ' the added values all start null.
        If Not dtLineasEnlazarDAA.Columns.Contains("IndicadorExcesoDefecto") Then
            dtLineasEnlazarDAA.Columns.Add("IndicadorExcesoDefecto", GetType(Integer))
        End If
        Me.GridLineasMercancia.DataSource = dtLineasEnlazarDAA
    End Sub

    Protected Overridable Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' This result is what ShowDialog hands back to the caller of AbrirFormulario.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True only if every check passes. Each failing branch shows a message and falls
    ''' through or exits without a return value, which yields False.
    ''' </summary>
    Protected Overridable Function ValidarDatosObligatorios() As Boolean
        ' Nz maps a null date to Date.MinValue, so an empty date and a minimum date both fail.
        If Nz(clbFechaRecepcionMercancia.Value, Date.MinValue) = Date.MinValue Then
            ExpertisApp.GenerateMessage("Debe indicar la Fecha de Recepción de la Mercancía.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf Length(cmbResultadoRecepcion.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe indicar el Resultado de Recepción de la Mercancía.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf cmbAutoridadFiscal.Visible AndAlso Length(cmbAutoridadFiscal.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe indicar la Autoridad Fiscal.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            ' The line checks apply only when cmbResultadoRecepcion_ValueChanged has marked lines
            ' as mandatory.
            If Me.mblnLineasObligatorias Then
                Dim dtProductos As DataTable = CType(Me.GridLineasMercancia.DataSource, DataTable)

                If Not dtProductos Is Nothing AndAlso dtProductos.Rows.Count > 0 Then
                    ' Every row, whatever the result, must have both a registration number and a
                    ' product heading.
                    Dim lValidacion1 As List(Of DataRow) = (From dtCols In dtProductos Where dtCols.IsNull("NumeroRegistro") OrElse dtCols.IsNull("EpigrafeProducto") Select dtCols).ToList
                    If lValidacion1 IsNot Nothing AndAlso lValidacion1.Count > 0 Then
                        ExpertisApp.GenerateMessage("Los campos Nº Registro y Epigrafe Producto son obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Function
                    End If

                    ' The quantity and reason rules apply only for result codes 2 and 4.
                    If cmbResultadoRecepcion.Value = 2 OrElse cmbResultadoRecepcion.Value = 4 Then
                        ' A row with an excess/shortage indicator set needs a non-null, non-zero
                        ' QExcesoFalta.
                        Dim lValidacion2 As List(Of DataRow) = (From dtCols In dtProductos Where Not dtCols.IsNull("IndicadorExcesoDefecto") AndAlso (dtCols.IsNull("QExcesoFalta") OrElse dtCols("QExcesoFalta") = 0) Select dtCols).ToList
                        If lValidacion2 IsNot Nothing AndAlso lValidacion2.Count > 0 Then
                            ExpertisApp.GenerateMessage("El campo Cantidad Exceso/Falta es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Function
                        End If

                        ' A reason is required on any row with an indicator set or a positive
                        ' rejected quantity; a null QRechazada counts as 0.
                        Dim lValidacion3 As List(Of DataRow) = (From dtCols In dtProductos Where (Not dtCols.IsNull("IndicadorExcesoDefecto") OrElse Nz(dtCols("QRechazada"), 0) > 0) AndAlso dtCols.IsNull("RazonInsatisfaccion") Select dtCols).ToList
                        If lValidacion3 IsNot Nothing AndAlso lValidacion3.Count > 0 Then
                            ExpertisApp.GenerateMessage("El campo Razón de Insatisfacción es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Function
                        End If

                        If cmbResultadoRecepcion.Value = 4 Then
                            Dim lValidacion4 As List(Of DataRow) = (From dtCols In dtProductos Where dtCols.IsNull("QRechazada") OrElse dtCols("QRechazada") = 0 Select dtCols).ToList
                            ' Fails only when no row has a rejected quantity. For example, with
                            ' three rows where one has QRechazada 5, two match, the counts differ,
                            ' and the check passes.
                            If lValidacion4 IsNot Nothing AndAlso lValidacion4.Count > 0 AndAlso lValidacion4.Count = dtProductos.Rows.Count Then
                                ExpertisApp.GenerateMessage("El campo Cantidad Rechazada es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Function
                            End If
                        End If
                    End If

                Else
                    ' Lines are mandatory here but the DAA returned none, or the grid has no bound
                    ' table.
                    ExpertisApp.GenerateMessage("La información de las lineas es obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Function
                End If
            End If

            Return True
        End If
    End Function

    Protected Overridable Sub cmbResultadoRecepcion_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbResultadoRecepcion.ValueChanged
        ' Administrativo and EMCSIntracomunitario always require line data. Simplificado and
        ' EMCSInterno require it only for results 2 or 4, and any other send type keeps the
        ' previous flag.
        Select Case Me.mTipoEnvioDaa
            Case BdgDAACabecera.enumTipoEnvioDAA.Administrativo, BdgDAACabecera.enumTipoEnvioDAA.EMCSIntracomunitario
                Me.mblnLineasObligatorias = True

            Case BdgDAACabecera.enumTipoEnvioDAA.Simplificado, BdgDAACabecera.enumTipoEnvioDAA.EMCSInterno
                Me.mblnLineasObligatorias = (Me.cmbResultadoRecepcion.Value = 2) OrElse (Me.cmbResultadoRecepcion.Value = 4)

        End Select

        ' The grid can be edited only while line data is mandatory, so the user fills in lines
        ' only when validation will check them.
        Me.GridLineasMercancia.Enabled = Me.mblnLineasObligatorias
    End Sub

#End Region

End Class

End Namespace
