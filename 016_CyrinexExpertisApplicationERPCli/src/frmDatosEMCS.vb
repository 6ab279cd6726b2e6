' Edits one DataRow's EMCS fields in a dialog. Assigning Row fills the text boxes, check boxes and
' combo lists from the row. OK copies the control values back into that same row object and closes
' with OK. Cancel closes without writing anything.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class frmDatosEMCS

    Private mDataRow As DataRow

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Property Row() As DataRow
        Set(ByVal value As DataRow)
            ' The field is stored before LoadData runs because LoadData reads the row back through
            ' the Row property.
            mDataRow = value
            LoadData()
        End Set
        Get
            Return mDataRow
        End Get
    End Property


    Private Sub LoadData()
        ' Appending String.Empty turns a DBNull column into an empty string instead of throwing.
        txtSynolor.Text = Row("IDCAE") & String.Empty
        txtDuracionTrans.Text = Row("DuracionTransporte") & String.Empty
        ' AndAlso stops before CBool when the column is DBNull, so a null flag shows unchecked.
        chkDestinatario.Checked = Not IsDBNull(Row("EMCSDestinatario")) AndAlso CBool(Row("EMCSDestinatario"))
        chkLugarEntrega.Checked = Not IsDBNull(Row("EMCSLugarEntrega")) AndAlso CBool(Row("EMCSLugarEntrega"))

        Me.cbxTipoDestino.DataSource = New EnumData("BdgCodigoTipoDestino")
        ' Three combos read the same tbEMCSCodigos table, split by TipoCodigo 4, 6 and 9. They are
        ' bound before their values are set below.
        Me.cbxTipoDestinoInter.DataSource = (New BE.DataEngine).Filter("tbEMCSCodigos", New FilterItem("TipoCodigo", 4), Nothing, Nothing, False, False)
        Me.CmbAutCompDestino.DataSource = (New BE.DataEngine).Filter("tbEMCSCodigos", New FilterItem("TipoCodigo", 6), Nothing, Nothing, False, False)
        Me.cbxCodigoAduanaIntra.DataSource = (New BE.DataEngine).Filter("tbEMCSCodigos", New FilterItem("TipoCodigo", 9), Nothing, Nothing, False, False)

        ' A column is copied into its combo only when Length reports content.
        If Length(Row("TipoDestinoInterno")) > 0 Then
            Me.cbxTipoDestinoInter.Value = Row("TipoDestinoInterno")
        End If

        If Length(Row("CodigoTipoDestino")) > 0 Then
            Me.cbxTipoDestino.Value = Row("CodigoTipoDestino")
        End If

        If Length(Row("EMCSAutoridadAgroalimentaria")) > 0 Then
            Me.CmbAutCompDestino.Value = Row("EMCSAutoridadAgroalimentaria")
        End If

        If Length(Row("EMCSAduanaExportacion")) > 0 Then
            Me.cbxCodigoAduanaIntra.Value = Row("EMCSAduanaExportacion")
        End If

    End Sub

    Private Sub AcceptChanges()
        Row("IDCAE") = txtSynolor.Text
        Row("DuracionTransporte") = Me.txtDuracionTrans.Text
        ' Check boxes always write a Boolean, so a null flag becomes False after OK.
        Row("EMCSDestinatario") = Me.chkDestinatario.Checked
        Row("EMCSLugarEntrega") = Me.chkLugarEntrega.Checked
        Row("TipoDestinoInterno") = Me.cbxTipoDestinoInter.Value
        Row("CodigoTipoDestino") = Me.cbxTipoDestino.Value
        Row("EMCSAutoridadAgroalimentaria") = Me.CmbAutCompDestino.Value
        Row("EMCSAduanaExportacion") = Me.cbxCodigoAduanaIntra.Value

    End Sub

    Private Sub fwiIDArticulos_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs)
        ' Limits the advanced search to records whose Embalaje is true.
        e.Filter.Add(New BooleanFilterItem("Embalaje", FilterOperator.Equal, True))
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        AcceptChanges()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub CancelButt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButt.Click
        ' AcceptChanges is skipped, so the row keeps its values.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
