' Collects the settings for modifying one tarifa in a modal dialog. The caller sets Tarifa and
' DescTarifaNew before showing the form, and Load copies them into the text boxes. The user can
' narrow the change by type, family and subfamily through cascading combos, and can enter a price
' increment and up to three discounts. When the user confirms, CmdAceptar_Click writes everything
' into TarInfo and sets DialogResult to OK, and the caller then reads the result through
' TarifaInfo. Changing a parent combo refilters its child's DataView and clears the dependent
' selections.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI.ExpertisApp
Imports Cyrinex.Expertis.Engine

Public Class FrmModificaTarifa
    ''' <summary>
    ''' Only read in Load, so a value set through Tarifa after the form has loaded never reaches
    ''' TxtTarifa.
    ''' </summary>
    Protected Friend StrIDTarifa As String
    Protected Friend StrDescTarifaNew As String
    ''' <summary>
    ''' Created once per form instance; CmdAceptar_Click fills it, and TarifaInfo hands back this
    ''' same object.
    ''' </summary>
    Protected Friend TarInfo As New Cyrinex.Expertis.Business.Negocio.DatosActualizacionTarifa

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public WriteOnly Property Tarifa() As String
        Set(ByVal Value As String)
            StrIDTarifa = Value
        End Set
    End Property

    Public WriteOnly Property DescTarifaNew() As String
        Set(ByVal Value As String)
            StrDescTarifaNew = Value
        End Set
    End Property

    Public ReadOnly Property TarifaInfo() As Cyrinex.Expertis.Business.Negocio.DatosActualizacionTarifa
        Get
            Return (TarInfo)
        End Get
    End Property

    ''' <summary>
    ''' Only warns and moves focus back to CmbTipo; it does not stop the family combo from being
    ''' used.
    ''' </summary>
    Private Sub ValidarFamilia()
        If Length(CmbTipo.Value) = 0 Then
            GenerateMessage("No se puede seleccionar una familia sin haber elegido previamente un tipo.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CmbTipo.Focus()
        End If
    End Sub

    Private Sub ValidarSubfamilia()
        If Length(CmbTipo.Value) = 0 AndAlso Length(CmbFamilia.Value) = 0 Then
            GenerateMessage("No se puede seleccionar una subfamilia sin haber elegido previamente un tipo y familia.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CmbTipo.Focus()
        ElseIf CmbFamilia.SelectedIndex < 0 Then
            GenerateMessage("No se puede seleccionar una subfamilia sin haber elegido previamente una familia.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CmbFamilia.Focus()
        End If
    End Sub

    Public Overridable Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If GenerateMessage("Se va a proceder a la modificación de la tarifa seleccionada. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The required fields are checked in order, tarifa first and then description; on a
            ' failure only a warning is shown, DialogResult stays unset and the form remains open.
            If Len(TxtTarifa.Text) > 0 Then
                If Len(TxtDescripcionNew.Text) > 0 Then
                    TarInfo.IDTarifaOrigen = TxtTarifa.Text
                    TarInfo.DescTarifaNew = CStr(Nz(TxtDescripcionNew.Text, String.Empty))
                    TarInfo.IDTipo = CStr(Nz(CmbTipo.Value, String.Empty))
                    TarInfo.IDFamilia = CStr(Nz(CmbFamilia.Value, String.Empty))
                    TarInfo.IDSubFamilia = CStr(Nz(CmbSubFamilia.Value, String.Empty))
                    TarInfo.IncPrecio = CDbl(Nz(NtbPrecio.Value, 0))
                    ' Discount fields left empty yield -1, because Load clears them to DBNull,
                    ' while an empty increment yields 0.
                    TarInfo.Dto1 = CDbl(Nz(NtbDto1.Value, -1))
                    TarInfo.Dto2 = CDbl(Nz(NtbDto2.Value, -1))
                    TarInfo.Dto3 = CDbl(Nz(NtbDto3.Value, -1))
                    ' Activo is only ever assigned True here; when the box is unchecked, it keeps
                    ' whatever value TarInfo already held.
                    If ChkActivo.Checked Then
                        TarInfo.Activo = True
                    End If
                    DialogResult = Windows.Forms.DialogResult.OK
                Else
                    GenerateMessage("La nueva Descripción es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                GenerateMessage("La Nueva Tarifa es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    Private Sub FrmModificaTarifa_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtTarifa.Text = StrIDTarifa
        TxtDescripcionNew.Text = StrDescTarifaNew
        ' Starting the discounts as DBNull lets an untouched field be told apart from a typed 0
        ' when the user accepts.
        NtbDto1.Value = DBNull.Value
        NtbDto2.Value = DBNull.Value
        NtbDto3.Value = DBNull.Value
    End Sub

    Private Sub CmbTipo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CmbTipo.Validating
        ' Text that matches no list item cancels the focus change, so the user stays in the combo
        ' until it is corrected or cleared.
        If Length(CmbTipo.Value) > 0 AndAlso CmbTipo.SelectedIndex = -1 Then
            GenerateMessage("El tipo artículo no existe.", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
            e.Cancel = True
        End If
    End Sub

    Private Sub CmbFamilia_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CmbFamilia.Validating
        If Length(CmbFamilia.Value) > 0 AndAlso CmbFamilia.SelectedIndex = -1 Then
            GenerateMessage("La familia no existe.", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
            e.Cancel = True
        End If
    End Sub

    Private Sub CmbSubFamilia_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CmbSubFamilia.Validating
        If Length(CmbSubFamilia.Value) > 0 AndAlso CmbSubFamilia.SelectedIndex = -1 Then
            GenerateMessage("La subfamilia no existe.", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
            e.Cancel = True
        End If
    End Sub

    Private Sub CmbTipo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTipo.ValueChanged
        Dim f As New Filter

        ' Index 0 is treated like no selection: choosing the first row applies NoRowsFilterItem,
        ' so the family list shows no rows.
        If CmbTipo.SelectedIndex >= 1 Then
            f.Add("IDTipo", FilterOperator.Equal, CmbTipo.Value, FilterType.String)
        Else
            f.Add(New NoRowsFilterItem)
        End If

        ' Assumes the family combo is bound to a DataView; the filter is composed into an ADO
        ' RowFilter expression.
        CType(CmbFamilia.DataSource, DataView).RowFilter = f.Compose(New AdoFilterComposer)

        ' Clearing these after refiltering stops a family or subfamily from another type from
        ' surviving the change.
        CmbFamilia.Value = Nothing
        CmbSubFamilia.Value = Nothing
    End Sub

    Private Sub CmbFamilia_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbFamilia.Enter
        Me.ValidarFamilia()
    End Sub

    Private Sub CmbFamilia_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CmbFamilia.ValueChanged
        Dim f As New Filter

        ' The subfamily list is filtered by both keys only when a type beyond index 0 and an
        ' existing family are selected; otherwise it is emptied.
        If CmbTipo.SelectedIndex >= 1 AndAlso CmbFamilia.SelectedIndex <> -1 Then
            f.Add("IDTipo", FilterOperator.Equal, CmbTipo.Value, FilterType.String)
            f.Add("IDFamilia", FilterOperator.Equal, CmbFamilia.Value, FilterType.String)
        Else
            f.Add(New NoRowsFilterItem)
        End If

        CType(CmbSubFamilia.DataSource, DataView).RowFilter = f.Compose(New AdoFilterComposer)

        CmbSubFamilia.Value = Nothing
    End Sub

    Private Sub CmbSubFamilia_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSubFamilia.Enter
        Me.ValidarSubfamilia()
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        ' Cancelling leaves TarInfo untouched, so the caller should read TarifaInfo only after an
        ' OK result.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
