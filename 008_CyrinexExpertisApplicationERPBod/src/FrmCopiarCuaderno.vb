' A modal dialog that asks which sections of a notebook to copy, along with a counter, a notebook
' number and a date range. The caller sets IDContador, NCuaderno, FechaDesde and FechaHasta before
' showing it, and the Load handler pushes those values into the controls. On accept, the checkbox
' states and control values are copied back into the fields and the dialog returns OK, after which
' the caller reads the read-only flags and string properties. Two parent checkboxes cascade their
' state onto groups of related child checkboxes.
Imports Cyrinex.Expertis.Engine


Public Class FrmCopiarCuaderno

#Region " Declaraciones Privadas "
    ''' <summary>
    ''' The section flags are written only in CmbAceptar_Click, so they keep their default False
    ''' until the user accepts at least once.
    ''' </summary>
    Private _DatosGenerales As Boolean
    Private _InformacionGeneral As Boolean
    Private _Personas As Boolean
    Private _Equipos As Boolean
    Private _Asesores As Boolean
    Private _Fincas As Boolean
    Private _Zonas As Boolean
    Private _TratamientosFitosanitarios As Boolean
    Private _AnalisisFitosanitarios As Boolean
    Private _Parcelas As Boolean
    Private _ParcelasAsesoradas As Boolean
    Private _Semillas As Boolean
    Private _Postcosecha As Boolean
    Private _Locales As Boolean
    Private _Transporte As Boolean
    Private _Ventas As Boolean
    Private _Fertilizacion As Boolean
    ''' <summary>
    ''' These string fields serve as both inputs, pushed into controls on Load, and outputs,
    ''' refreshed on accept, except _IDCuaderno, which the form code here neither loads nor saves.
    ''' </summary>
    Private _IDContador As String
    Private _IDCuaderno As String
    Private _NCuaderno As String
    Private _FechaDesde As String
    Private _FechaHasta As String
#End Region

#Region " Propiedades Públicas "
    ''' <summary>
    ''' The flags are read-only so that only the dialog's accept handler can set them; callers just
    ''' read the user's choices after ShowDialog returns OK.
    ''' </summary>
    Public ReadOnly Property DatosGenerales() As Boolean
        Get
            Return _DatosGenerales
        End Get
    End Property
    Public ReadOnly Property InformacionGeneral() As Boolean
        Get
            Return _InformacionGeneral
        End Get
    End Property
    Public ReadOnly Property Personas() As Boolean
        Get
            Return _Personas
        End Get
    End Property
    Public ReadOnly Property Equipos() As Boolean
        Get
            Return _Equipos
        End Get
    End Property
    Public ReadOnly Property Asesores() As Boolean
        Get
            Return _Asesores
        End Get
    End Property
    Public ReadOnly Property Fincas() As Boolean
        Get
            Return _Fincas
        End Get
    End Property
    Public ReadOnly Property Zonas() As Boolean
        Get
            Return _Zonas
        End Get
    End Property
    Public ReadOnly Property TratamientosFitosanitarios() As Boolean
        Get
            Return _TratamientosFitosanitarios
        End Get
    End Property
    Public ReadOnly Property AnalisisFitosanitarios() As Boolean
        Get
            Return _AnalisisFitosanitarios
        End Get
    End Property
    Public ReadOnly Property Parcelas() As Boolean
        Get
            Return _Parcelas
        End Get
    End Property
    Public ReadOnly Property ParcelasAsesoradas() As Boolean
        Get
            Return _ParcelasAsesoradas
        End Get
    End Property
    Public ReadOnly Property Semillas() As Boolean
        Get
            Return _Semillas
        End Get
    End Property
    Public ReadOnly Property Postcosecha() As Boolean
        Get
            Return _Postcosecha
        End Get
    End Property
    Public ReadOnly Property Locales() As Boolean
        Get
            Return _Locales
        End Get
    End Property
    Public ReadOnly Property Transporte() As Boolean
        Get
            Return _Transporte
        End Get
    End Property
    Public ReadOnly Property Ventas() As Boolean
        Get
            Return _Ventas
        End Get
    End Property
    Public ReadOnly Property Fertilizacion() As Boolean
        Get
            Return _Fertilizacion
        End Get
    End Property
    Public Property IDContador() As String
        Get
            Return _IDContador
        End Get
        Set(ByVal Value As String)
            _IDContador = Value
        End Set
    End Property

    ''' <summary>
    ''' This is a plain stored value that no control of this form reads or writes.
    ''' </summary>
    Public Property IDCuaderno() As String
        Get
            Return _IDCuaderno
        End Get
        Set(ByVal Value As String)
            _IDCuaderno = Value
        End Set
    End Property

    Public Property NCuaderno() As String
        Get
            Return _NCuaderno
        End Get
        Set(ByVal Value As String)
            _NCuaderno = Value
        End Set
    End Property

    ''' <summary>
    ''' Dates stay as text; nothing here parses or validates them, so whatever the text boxes hold
    ''' is passed through verbatim.
    ''' </summary>
    Public Property FechaDesde() As String
        Get
            Return _FechaDesde
        End Get
        Set(ByVal Value As String)
            _FechaDesde = Value
        End Set

    End Property

    Public Property FechaHasta() As String
        Get
            Return _FechaHasta
        End Get
        Set(ByVal Value As String)
            _FechaHasta = Value
        End Set
    End Property

#End Region

#Region " Métodos Privados "
    ''' <summary>
    ''' The accept handler snapshots every checkbox and input control into the backing fields before
    ''' closing, so the properties reflect the form only as it was at the moment of acceptance.
    ''' </summary>
    Private Sub CmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        Me._DatosGenerales = chkDatosGenerales.Checked
        Me._InformacionGeneral = chkInformacionGeneral.Checked
        ' Control names do not match the property names here: Personas comes from chkMOD and
        ' Equipos from chkCentros, so renaming either side needs this mapping kept in step.
        Me._Personas = chkMOD.Checked
        Me._Equipos = chkCentros.Checked
        Me._Asesores = chkAsesores.Checked
        Me._Fincas = chkFincas.Checked
        Me._Zonas = chkZonas.Checked
        Me._TratamientosFitosanitarios = chkFitosanitarios.Checked
        Me._AnalisisFitosanitarios = chkAnalisisFitosanitario.Checked
        Me._Parcelas = chkParcelas.Checked
        Me._ParcelasAsesoradas = chkParcelasAsesoradas.Checked
        Me._Semillas = chkSemilla.Checked
        Me._Postcosecha = chkPostcosecha.Checked
        Me._Locales = chkLocales.Checked
        Me._Transporte = chkTransporte.Checked
        Me._Ventas = chkVentas.Checked
        Me._Fertilizacion = chkFertilizacion.Checked
        Me._IDContador = CStr(Me.fwiAdvContador.Value)
        Me._NCuaderno = Me.fwitxtCuaderno.Text
        Me._FechaDesde = Me.txtFechaDesde.Text
        Me._FechaHasta = Me.txtFechaHasta.Text
        ' Assigning DialogResult on a form shown with ShowDialog hides it and makes ShowDialog
        ' return this value, so no explicit Close is needed.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        ' On cancel the fields are left untouched, so any flags and strings still hold whatever
        ' they held before the dialog was shown.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Load runs once before the form appears, so the caller must set the string properties before
    ''' ShowDialog; later changes are not shown in the controls.
    ''' </summary>
    Private Sub FrmCopiarCuaderno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.fwiAdvContador.Value = Me._IDContador
        Me.fwitxtCuaderno.Text = Me._NCuaderno
        Me.txtFechaDesde.Text = Me._FechaDesde
        Me.txtFechaHasta.Text = Me._FechaHasta
    End Sub

    ''' <summary>
    ''' Every counter search is restricted to entries whose Entidad equals this entity name, added
    ''' as a fixed filter each time the search builds its filter list.
    ''' </summary>
    Private Sub fwiAdvContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles fwiAdvContador.SetPredefinedFilter
        e.Filter.Add(New StringFilterItem("Entidad", FilterOperator.Equal, "BdgCuadernoCampoEstatalCabecera"))
    End Sub

    ''' <summary>
    ''' Checking or unchecking this box forces the Personas, Equipos and Asesores boxes to the same
    ''' state; the user can still toggle those boxes individually afterwards. The handler also fires
    ''' when Checked is changed from code.
    ''' </summary>
    Private Sub chkInformacionGeneral_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInformacionGeneral.CheckedChanged
        If chkInformacionGeneral.Checked Then
            chkMOD.Checked = True
            chkCentros.Checked = True
            chkAsesores.Checked = True
        Else
            chkMOD.Checked = False
            chkCentros.Checked = False
            chkAsesores.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The same cascade applies here to the parcel, advised-parcel, seed, post-harvest, premises
    ''' and transport boxes; the analysis, sales and fertilisation boxes are not affected and stay
    ''' independent.
    ''' </summary>
    Private Sub chkFitosanitarios_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFitosanitarios.CheckedChanged
        If chkFitosanitarios.Checked Then
            chkParcelas.Checked = True
            chkParcelasAsesoradas.Checked = True
            chkSemilla.Checked = True
            chkPostcosecha.Checked = True
            chkLocales.Checked = True
            chkTransporte.Checked = True
        Else
            chkParcelas.Checked = False
            chkParcelasAsesoradas.Checked = False
            chkSemilla.Checked = False
            chkPostcosecha.Checked = False
            chkLocales.Checked = False
            chkTransporte.Checked = False
        End If
    End Sub

#End Region


End Class
