Option Compare Text

''' <summary>
''' Dialog of MntoTarifa's action "Nueva Tarifa a partir de una existente": the caller sets the
''' source tariff (IDTarifaOld) and the code its counter proposes (IDTarifaNew), shows the dialog
''' and, after OK, reads in TarifaInfo the new code and description, the articles to copy (type,
''' family, subfamily, active ones), the price change and the discounts (-1 when left empty).
''' </summary>
Public Class FrmNuevaTarifa

    Private mIDTarifaOld As String
    Private mIDTarifaNew As String
    Private mTarInfo As New Cyrinex.Expertis.Business.Negocio.DatosActualizacionTarifa

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public WriteOnly Property IDTarifaOld() As String
        Set(ByVal Value As String)
            mIDTarifaOld = Value
        End Set
    End Property

    Public Property IDTarifaNew() As String
        Get
            Return mIDTarifaNew
        End Get
        Set(ByVal Value As String)
            mIDTarifaNew = Value
        End Set
    End Property

    Public ReadOnly Property TarifaInfo() As Cyrinex.Expertis.Business.Negocio.DatosActualizacionTarifa
        Get
            Return mTarInfo
        End Get
    End Property

    Private Sub FrmNuevaTarifa_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtTarifa.Text = mIDTarifaOld
        TxtTarifaNew.Text = mIDTarifaNew
        NtbDto1.Value = DBNull.Value
        NtbDto2.Value = DBNull.Value
        NtbDto3.Value = DBNull.Value
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If ExpertisApp.GenerateMessage("Se va a proceder a la generación de una nueva tarifa. Este proceso puede durar varios minutos. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            If Len(TxtTarifaNew.Text) = 0 Then
                ExpertisApp.GenerateMessage("La Nueva Tarifa es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf New Cyrinex.Expertis.Business.Negocio.Tarifa().SelOnPrimaryKey(TxtTarifaNew.Text).Rows.Count > 0 Then
                ExpertisApp.GenerateMessage("La Nueva Tarifa ya existe. Introduzca otra.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Len(TxtDescripcionNew.Text) = 0 Then
                ExpertisApp.GenerateMessage("La nueva Descripción es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                mIDTarifaNew = TxtTarifaNew.Text
                mTarInfo.IDTarifaNew = TxtTarifaNew.Text
                mTarInfo.DescTarifaNew = TxtDescripcionNew.Text
                mTarInfo.IDTarifaOrigen = mIDTarifaOld
                mTarInfo.IDTipo = CStr(Nz(CmbTipo.Value, String.Empty))
                mTarInfo.IDFamilia = CStr(Nz(CmbFamilia.Value, String.Empty))
                mTarInfo.IDSubFamilia = CStr(Nz(CmbSubFamilia.Value, String.Empty))
                mTarInfo.IncPrecio = CDbl(Nz(NtbPrecio.Value, 0))
                mTarInfo.Dto1 = CDbl(Nz(NtbDto1.Value, -1))
                mTarInfo.Dto2 = CDbl(Nz(NtbDto2.Value, -1))
                mTarInfo.Dto3 = CDbl(Nz(NtbDto3.Value, -1))
                mTarInfo.Activo = ChkActivo.Checked
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>The families of the type chosen (none without a type); family and subfamily start again.</summary>
    Private Sub CmbTipo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTipo.ValueChanged
        Dim f As New Filter
        If CmbTipo.SelectedIndex >= 1 Then
            f.Add("IDTipo", FilterOperator.Equal, CmbTipo.Value, FilterType.String)
        Else
            f.Add(New NoRowsFilterItem)
        End If
        CType(CmbFamilia.DataSource, DataView).RowFilter = f.Compose(New AdoFilterComposer)
        CmbFamilia.Value = Nothing
        CmbSubFamilia.Value = Nothing
    End Sub

    ''' <summary>The subfamilies of the type and family chosen (none without both).</summary>
    Private Sub CmbFamilia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbFamilia.ValueChanged
        Dim f As New Filter
        If CmbTipo.SelectedIndex >= 1 AndAlso CmbFamilia.SelectedIndex <> -1 Then
            f.Add("IDTipo", FilterOperator.Equal, CmbTipo.Value, FilterType.String)
            f.Add("IDFamilia", FilterOperator.Equal, CmbFamilia.Value, FilterType.String)
        Else
            f.Add(New NoRowsFilterItem)
        End If
        CType(CmbSubFamilia.DataSource, DataView).RowFilter = f.Compose(New AdoFilterComposer)
        CmbSubFamilia.Value = Nothing
    End Sub

End Class
