' A dialog that collects a new rate's code, description, optional article type, family and
' subfamily, three optional discounts and an active flag, and hands them back through TarifaInfo.
' The caller can preset the code through TarifaNew before showing the form, and Load copies it
' into the text box. Choosing a type filters the family list, and choosing a family filters the
' subfamily list; each change clears the selections below it. Enter and Validating handlers warn
' about out-of-order or unknown choices. Accept requires a code not yet stored and a description
' before it fills the data object and returns OK.
Option Compare Text

Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio

Public Class FrmNuevaTarifaArt

    ''' <summary>
    ''' Holds the caller's preset code; accept overwrites it with the typed code once that code is
    ''' known to be new.
    ''' </summary>
    Private StrIDTarNew As String
    ''' <summary>
    ''' Created with the form and filled only by a successful accept, so the caller should read it
    ''' only after an OK result.
    ''' </summary>
    Private Tarinfo As New DatosActualizacionTarifa

    Public Property TarifaNew() As String
        Get
            Return StrIDTarNew
        End Get
        Set(ByVal Value As String)
            StrIDTarNew = Value
        End Set
    End Property

    Public ReadOnly Property TarifaInfo() As DatosActualizacionTarifa
        Get
            Return Tarinfo
        End Get
    End Property

    ''' <summary>
    ''' Only warns and moves focus back to the type combo; it does not stop the family combo from
    ''' being used.
    ''' </summary>
    Private Sub ValidarFamilia()
        If Length(CmbTipo.Value) = 0 Then
            ExpertisApp.GenerateMessage("No se puede seleccionar una familia sin haber elegido previamente un tipo.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            CmbTipo.Focus()
        End If
    End Sub

    Private Sub ValidarSubfamilia()
        ' When type and family are both empty only the first message shows; otherwise the second
        ' fires whenever the family combo has no selected item.
        If Length(CmbTipo.Value) = 0 AndAlso Length(CmbFamilia.Value) = 0 Then
            ExpertisApp.GenerateMessage("No se puede seleccionar una subfamilia sin haber elegido previamente un tipo y familia.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            CmbTipo.Focus()
        ElseIf CmbFamilia.SelectedIndex < 0 Then
            ExpertisApp.GenerateMessage("No se puede seleccionar una subfamilia sin haber elegido previamente una familia.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            CmbFamilia.Focus()
        End If
    End Sub

    Private Sub FrmNuevaTarifaArt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TxtTarifaNew.Text = StrIDTarNew
        ' Discounts start as DBNull so that boxes the user never fills become -1 on accept.
        NtbDto1.Value = DBNull.Value
        NtbDto2.Value = DBNull.Value
        NtbDto3.Value = DBNull.Value
    End Sub

    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click

        ' Nothing happens unless the user answers Yes; on every failed check below DialogResult
        ' stays unset, so the form remains open for correction.
        If ExpertisApp.GenerateMessage("Se va a proceder a la generación de una nueva tarifa. Este proceso puede durar varios minutos. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Dim Tarifa As Cyrinex.Expertis.Business.Negocio.Tarifa
            Dim dtTemp As DataTable
            If Len(TxtTarifaNew.Text) > 0 Then
                Tarifa = New Cyrinex.Expertis.Business.Negocio.Tarifa
                ' A lookup by primary key; any returned row means the code already exists.
                dtTemp = Tarifa.SelOnPrimaryKey(TxtTarifaNew.Text)
                If dtTemp.Rows.Count = 0 Then
                    ' Updated before the description check, so TarifaNew shows the typed code even
                    ' when accept then fails for a missing description.
                    StrIDTarNew = TxtTarifaNew.Text
                    If Len(TxtDescripcionNew.Text) > 0 Then
                        Tarinfo.IDTarifaNew = TxtTarifaNew.Text
                        Tarinfo.DescTarifaNew = TxtDescripcionNew.Text
                        ' Nz turns a null combo value into an empty string, so an unchosen type,
                        ' family or subfamily reaches Tarinfo as "".
                        Tarinfo.IDTipo = Nz(CmbTipo.Value, String.Empty)
                        Tarinfo.IDFamilia = Nz(CmbFamilia.Value, String.Empty)
                        Tarinfo.IDSubFamilia = Nz(CmbSubFamilia.Value, String.Empty)
                        ' -1 marks a discount left blank.
                        Tarinfo.Dto1 = Nz(NtbDto1.Value, -1)
                        Tarinfo.Dto2 = Nz(NtbDto2.Value, -1)
                        Tarinfo.Dto3 = Nz(NtbDto3.Value, -1)
                        ' Activo is only ever assigned True here; when the box is unchecked it
                        ' keeps whatever value Tarinfo already holds.
                        If ChkActivo.Checked Then
                            Tarinfo.Activo = True
                        End If
                        ' Setting DialogResult closes the form when it is shown modally.
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    Else
                        ExpertisApp.GenerateMessage("La nueva Descripción es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                Else
                    ExpertisApp.GenerateMessage("La Nueva Tarifa ya existe. Introduzca otra.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                ExpertisApp.GenerateMessage("La Nueva Tarifa es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cancel closes a modal form without filling TarifaInfo.
    ''' </summary>
    Private Sub CmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#Region "Cajas"

    Private Sub CmbTipo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CmbTipo.Validating

        ' Typed text that matches no list item leaves SelectedIndex at -1, and cancelling the
        ' event keeps focus in the combo.
        If Length(CmbTipo.Value) > 0 AndAlso CmbTipo.SelectedIndex = -1 Then
            ExpertisApp.GenerateMessage("El tipo artículo no existe.", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
            e.Cancel = True
        End If

    End Sub


    Private Sub CmbFamilia_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CmbFamilia.Validating

        If Length(CmbFamilia.Value) > 0 AndAlso CmbFamilia.SelectedIndex = -1 Then
            ExpertisApp.GenerateMessage("La familia no existe.", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
            e.Cancel = True
        End If

    End Sub

    Private Sub CmbSubFamilia_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CmbSubFamilia.Validating

        If Length(CmbSubFamilia.Value) > 0 AndAlso CmbSubFamilia.SelectedIndex = -1 Then
            ExpertisApp.GenerateMessage("La subfamilia no existe.", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
            e.Cancel = True
        End If

    End Sub

    Private Sub CmbTipo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTipo.ValueChanged

        Dim flt As New Filter

        ' Index 0, like no selection, gives a NoRowsFilterItem and leaves the family list empty;
        ' index 2 gives a filter of IDTipo equal to that item's value.
        If CmbTipo.SelectedIndex >= 1 Then
            flt.Add("IDTipo", FilterOperator.Equal, Me.CmbTipo.Value, FilterType.String)
        Else
            flt.Add(New NoRowsFilterItem)
        End If

        ' The cast requires the family combo to be bound to a DataView, and the composed filter
        ' replaces any earlier row filter.
        CType(CmbFamilia.DataSource, DataView).RowFilter = flt.Compose(New AdoFilterComposer)

        ' Clears the lower selections so they cannot keep a family or subfamily from the previous
        ' type.
        Me.CmbFamilia.Value = Nothing
        Me.CmbSubFamilia.Value = Nothing

    End Sub

    Private Sub CmbFamilia_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbFamilia.Enter

        ValidarFamilia()

    End Sub

    Private Sub CmbFamilia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbFamilia.ValueChanged

        Dim flt As New Filter
        ' The subfamily list shows rows only when both a real type and a listed family are
        ' selected; otherwise it is emptied.
        If CmbTipo.SelectedIndex >= 1 AndAlso CmbFamilia.SelectedIndex <> -1 Then
            flt.Add("IDTipo", FilterOperator.Equal, Me.CmbTipo.Value, FilterType.String)
            flt.Add("IDFamilia", FilterOperator.Equal, Me.CmbFamilia.Value, FilterType.String)
        Else
            flt.Add(New NoRowsFilterItem)
        End If

        CType(CmbSubFamilia.DataSource, DataView).RowFilter = flt.Compose(New AdoFilterComposer)
        Me.CmbSubFamilia.Value = Nothing

    End Sub

    ''' <summary>
    ''' Runs each time focus arrives, so the warning can repeat until a type and family are chosen.
    ''' </summary>
    Private Sub CmbSubFamilia_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSubFamilia.Enter

        ValidarSubfamilia()

    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
#End Region
End Class
