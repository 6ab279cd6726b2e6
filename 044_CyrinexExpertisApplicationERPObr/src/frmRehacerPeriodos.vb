''' <summary>
''' How a work's progress periods are redone (078's AvanceTrabajo.RehacerPeriodos): the gap between their
''' planned progress and the real one certified for the client or for production goes whole to one
''' period, is spread over the periods but the last closed one, or goes to a new period after the last.
''' </summary>
Public Class frmRehacerPeriodos
    Inherits DialogoObra

    Public ReadOnly cmbAccion As New System.Windows.Forms.ComboBox
    Public ReadOnly cmbCalcularRespecto As New System.Windows.Forms.ComboBox
    Public ReadOnly txtPeriodo As New System.Windows.Forms.TextBox
    Public ReadOnly txtUltimoPeriodoCerrado As New System.Windows.Forms.TextBox

    Public Sub New()
        MyBase.New()
        Me.Text = "Rehacer Periodos"
        cmbAccion.DropDownStyle = ComboBoxStyle.DropDownList
        cmbAccion.Items.AddRange(New Object() {"Indicar periodo", "Repartir diferencias", "Crear nuevo periodo"})
        cmbCalcularRespecto.DropDownStyle = ComboBoxStyle.DropDownList
        cmbCalcularRespecto.Items.AddRange(New Object() {"Cliente", "Producción"})
        AddCampo("Acción", "cmbAccion", cmbAccion)
        AddCampo("Diferencia respecto a", "cmbCalcularRespecto", cmbCalcularRespecto)
        AddCampo("Periodo", "txtPeriodo", txtPeriodo)
        AddCampo("Último periodo cerrado", "txtUltimoPeriodoCerrado", txtUltimoPeriodoCerrado)
    End Sub

    ''' <summary>What is redone on the work's periods (the period and the last closed one proposed); Nothing when cancelled.</summary>
    Public Function PedirDatos(ByVal IDTrabajo As Integer, ByVal Periodo As Integer, ByVal UltimoPeriodoCerrado As Integer) As Cyrinex.Expertis.Business.Obra.AvanceTrabajo.dataRehacerPeriodos
        cmbAccion.SelectedIndex = Cyrinex.Expertis.Business.Obra.AvanceTrabajo.dataRehacerPeriodos.enumRehacerPeriodos.IndicarPeriodo
        cmbCalcularRespecto.SelectedIndex = Cyrinex.Expertis.Business.Obra.AvanceTrabajo.dataRehacerPeriodos.enumCalcularDiferencia.PorCliente
        txtPeriodo.Text = CStr(Periodo)
        txtUltimoPeriodoCerrado.Text = CStr(UltimoPeriodoCerrado)
        If Me.ShowDialog() <> DialogResult.OK Then Return Nothing
        Return New Cyrinex.Expertis.Business.Obra.AvanceTrabajo.dataRehacerPeriodos(IDTrabajo, CType(cmbAccion.SelectedIndex, Cyrinex.Expertis.Business.Obra.AvanceTrabajo.dataRehacerPeriodos.enumRehacerPeriodos), _
                                                     CType(cmbCalcularRespecto.SelectedIndex, Cyrinex.Expertis.Business.Obra.AvanceTrabajo.dataRehacerPeriodos.enumCalcularDiferencia), _
                                                     CInt(Numero(txtPeriodo)), CInt(Numero(txtUltimoPeriodoCerrado)))
    End Function

End Class
