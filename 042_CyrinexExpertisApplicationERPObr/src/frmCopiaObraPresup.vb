''' <summary>
''' The choices of a budget's copy (MntoObraPresup, "Copiar Presupuesto"): the counter of the new
''' budget's number (VerContador shows it) or the number itself, and what the copy takes (works,
''' sub-works, materials, labour, centres, expenses, other costs, measurements when VerMediciones,
''' characteristics). Aceptar closes it with OK, Cancelar with Cancel.
''' </summary>
Public Class frmCopiaObraPresup
    Inherits System.Windows.Forms.Form

    Friend WithEvents AdvContador As New Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents txtNDestino As New Cyrinex.Expertis.Engine.UI.TextBox
    Friend lblContador As New System.Windows.Forms.Label
    Friend chkTrabajos As New System.Windows.Forms.CheckBox, chkSubTrabajos As New System.Windows.Forms.CheckBox, chkMateriales As New System.Windows.Forms.CheckBox
    Friend chkMod As New System.Windows.Forms.CheckBox, chkCentros As New System.Windows.Forms.CheckBox, chkGastos As New System.Windows.Forms.CheckBox
    Friend chkVarios As New System.Windows.Forms.CheckBox, chkMediciones As New System.Windows.Forms.CheckBox, chkCaracteristicas As New System.Windows.Forms.CheckBox
    Friend WithEvents cmdAceptar As New System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As New System.Windows.Forms.Button

    Public Sub New()
        Me.Text = "Copiar Presupuesto"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(420, 250)
        lblContador.Text = "Contador" : lblContador.SetBounds(12, 15, 80, 20)
        AdvContador.Name = "AdvContador"
        AdvContador.EntityName = "Contador"
        AdvContador.ViewName = "advEntidadContador"
        AdvContador.SecondaryDataFields = "IDContador"
        AdvContador.SetBounds(96, 12, 120, 23)
        Dim lblN As New System.Windows.Forms.Label
        lblN.Text = "Nº Presupuesto" : lblN.SetBounds(224, 15, 90, 20)
        txtNDestino.Name = "txtNDestino" : txtNDestino.SetBounds(316, 12, 92, 23)
        Me.Controls.AddRange(New Control() {lblContador, AdvContador, lblN, txtNDestino})
        Dim i As Integer = 0
        For Each par As Object() In New Object()() {New Object() {"Trabajos", chkTrabajos}, New Object() {"Subtrabajos", chkSubTrabajos}, New Object() {"Materiales", chkMateriales},
                                                   New Object() {"Mano de obra", chkMod}, New Object() {"Centros", chkCentros}, New Object() {"Gastos", chkGastos},
                                                   New Object() {"Varios", chkVarios}, New Object() {"Mediciones", chkMediciones}, New Object() {"Características", chkCaracteristicas}}
            Dim c As System.Windows.Forms.CheckBox = DirectCast(par(1), System.Windows.Forms.CheckBox)
            c.Text = CStr(par(0)) : c.Checked = True
            c.SetBounds(12 + (i Mod 3) * 136, 50 + (i \ 3) * 26, 130, 22)
            Me.Controls.Add(c)
            i += 1
        Next
        cmdAceptar.SetBounds(232, 212, 84, 26) : cmdAceptar.Text = "Aceptar" : cmdAceptar.DialogResult = DialogResult.OK
        cmdCancelar.SetBounds(324, 212, 84, 26) : cmdCancelar.Text = "Cancelar" : cmdCancelar.DialogResult = DialogResult.Cancel
        Me.AcceptButton = cmdAceptar
        Me.CancelButton = cmdCancelar
        Me.Controls.Add(cmdAceptar) : Me.Controls.Add(cmdCancelar)
    End Sub

    Public Property VerContador() As Boolean
        Get
            Return AdvContador.Visible
        End Get
        Set(ByVal value As Boolean)
            AdvContador.Visible = value
            lblContador.Visible = value
        End Set
    End Property

    Public Property VerMediciones() As Boolean
        Get
            Return chkMediciones.Visible
        End Get
        Set(ByVal value As Boolean)
            chkMediciones.Visible = value
            If Not value Then chkMediciones.Checked = False
        End Set
    End Property

    ''' <summary>The copy's choices as the copy task reads them.</summary>
    Public ReadOnly Property ConfiguracionCopia() As Cyrinex.Expertis.Business.Obra.dataConfigCopia
        Get
            Dim c As New Cyrinex.Expertis.Business.Obra.dataConfigCopia
            c.IDContador = AdvContador.Value & String.Empty
            c.NDestino = txtNDestino.Text
            c.CopiarTrabajos = chkTrabajos.Checked
            c.CopiarSubTrabajos = chkSubTrabajos.Checked
            c.CopiarMateriales = chkMateriales.Checked
            c.CopiarMod = chkMod.Checked
            c.CopiarCentros = chkCentros.Checked
            c.CopiarGastos = chkGastos.Checked
            c.CopiarVarios = chkVarios.Checked
            c.CopiarMediciones = chkMediciones.Checked
            c.CopiarCaracteristicas = chkCaracteristicas.Checked
            Return c
        End Get
    End Property

    Private Sub AdvContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvContador.SetPredefinedFilter
        e.Filter.Add(New StringFilterItem("Entidad", "ObraPresupCabecera"))
    End Sub

End Class
