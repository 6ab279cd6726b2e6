Partial Public Class CtrlPaintPanelDeposito
    Inherits PaintPanel

    Protected WithEvents MnuAddDeposito As System.Windows.Forms.MenuItem
    Protected WithEvents MnuOperacionesPrevistas As System.Windows.Forms.MenuItem
    Protected WithEvents MnuOperacionesReales As System.Windows.Forms.MenuItem
    Protected WithEvents MnuConfigOperaciones As System.Windows.Forms.MenuItem
    Protected WithEvents MnuDepositoLocked As System.Windows.Forms.MenuItem
    Protected WithEvents MnuColorArticulo As System.Windows.Forms.MenuItem
    Protected WithEvents mnuGuion1 As System.Windows.Forms.MenuItem
    Protected WithEvents MnuDesgloseCostes As System.Windows.Forms.MenuItem
    Protected WithEvents mnuDesgloseVinos As System.Windows.Forms.MenuItem
    Protected WithEvents MnuCosteVendimia As System.Windows.Forms.MenuItem
    Protected WithEvents MnuVerHistoricoCosteVendimia As MenuItem
    Protected WithEvents MnuVerDeposito As MenuItem
    Protected WithEvents mnuGuion2 As MenuItem
    Protected WithEvents mnuGuion3 As MenuItem
    Protected WithEvents mnuGuion4 As MenuItem
    Protected WithEvents mnuGuion5 As MenuItem
    Protected WithEvents MnuDeleteDeposito As MenuItem
    Protected WithEvents mnuGuion6 As MenuItem
    Protected WithEvents MnuLanzarAnalisis As System.Windows.Forms.MenuItem

    Protected WithEvents MnuDeposito As System.Windows.Forms.ContextMenu
    Protected WithEvents MnuPanel As System.Windows.Forms.ContextMenu
    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MnuAddDeposito = New System.Windows.Forms.MenuItem
        Me.MnuPanel = New System.Windows.Forms.ContextMenu
        Me.MnuDepositoLocked = New System.Windows.Forms.MenuItem
        Me.MnuColorArticulo = New System.Windows.Forms.MenuItem
        Me.mnuGuion1 = New System.Windows.Forms.MenuItem
        Me.MnuDesgloseCostes = New System.Windows.Forms.MenuItem
        Me.mnuDesgloseVinos = New System.Windows.Forms.MenuItem
        Me.MnuCosteVendimia = New System.Windows.Forms.MenuItem
        Me.MnuVerHistoricoCosteVendimia = New System.Windows.Forms.MenuItem
        Me.MnuVerDeposito = New System.Windows.Forms.MenuItem
        Me.mnuGuion2 = New System.Windows.Forms.MenuItem
        Me.mnuGuion3 = New System.Windows.Forms.MenuItem
        Me.mnuGuion4 = New System.Windows.Forms.MenuItem
        Me.mnuGuion5 = New System.Windows.Forms.MenuItem
        Me.MnuDeleteDeposito = New System.Windows.Forms.MenuItem
        Me.mnuGuion6 = New System.Windows.Forms.MenuItem
        Me.MnuOperacionesPrevistas = New System.Windows.Forms.MenuItem
        Me.MnuOperacionesReales = New System.Windows.Forms.MenuItem
        Me.MnuConfigOperaciones = New System.Windows.Forms.MenuItem
        Me.MnuLanzarAnalisis = New System.Windows.Forms.MenuItem
        Me.MnuDeposito = New System.Windows.Forms.ContextMenu
        Me.SuspendLayout()
        '
        'MnuAddDeposito
        '
        Me.MnuAddDeposito.Index = -1
        Me.MnuAddDeposito.Text = "Añadir Depósito"
        '
        'MnuPanel
        '
        Me.MnuPanel.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuAddDeposito})
        Me.ContextMenu = Me.MnuPanel
        '
        'MnuDepositoLocked
        '
        Me.MnuDepositoLocked.Index = -1
        Me.MnuDepositoLocked.Text = "Bloqueado"
        '
        'MnuColorArticulo
        '
        Me.MnuColorArticulo.Index = -1
        Me.MnuColorArticulo.Text = "Color del Artículo"
        '
        'mnuGuion1
        '
        Me.mnuGuion1.Index = -1
        Me.mnuGuion1.Text = "-"
        '
        'MnuDesgloseCostes
        '
        Me.MnuDesgloseCostes.Index = -1
        Me.MnuDesgloseCostes.Text = "Desglose de Costes"
        '
        'mnuDesgloseVinos
        '
        Me.mnuDesgloseVinos.Index = -1
        Me.mnuDesgloseVinos.Text = "Desglose de Orígenes de Vinos"
        '
        'MnuCosteVendimia
        '
        Me.MnuCosteVendimia.Index = -1
        Me.MnuCosteVendimia.Text = "Lanzar Coste Elaboración"
        '
        'MnuVerHistoricoCosteVendimia
        '
        Me.MnuVerHistoricoCosteVendimia.Index = -1
        Me.MnuVerHistoricoCosteVendimia.Text = "Ver Histórico Coste Elaboración"
        '
        'MnuVerDeposito
        '
        Me.MnuVerDeposito.Index = -1
        Me.MnuVerDeposito.Text = "Ver Depósito"
        '
        'mnuGuion2
        '
        Me.mnuGuion2.Index = -1
        Me.mnuGuion2.Text = "-"
        '
        'MnuDeleteDeposito
        '
        Me.MnuDeleteDeposito.Index = -1
        Me.MnuDeleteDeposito.Text = "Quitar Depósito"
        '
        'mnuGuion3
        '
        Me.mnuGuion3.Index = -1
        Me.mnuGuion3.Text = "-"
        '
        'MnuOperacionesPrevistas
        '
        Me.MnuOperacionesPrevistas.Index = -1
        Me.MnuOperacionesPrevistas.Text = cnGENERA_OPERACION_PREV
        '
        'mnuGuion4
        '
        Me.mnuGuion4.Index = -1
        Me.mnuGuion4.Text = "-"
        '
        'MnuOperacionesReales
        '
        Me.MnuOperacionesReales.Index = -1
        Me.MnuOperacionesReales.Text = cnGENERA_OPERACION_REAL
        '
        'mnuGuion5
        '
        Me.mnuGuion5.Index = -1
        Me.mnuGuion5.Text = "-"
        '
        'MnuConfigOperaciones
        '
        Me.MnuConfigOperaciones.Index = -1
        Me.MnuConfigOperaciones.Text = cnCONFIGURADOR_OPERACIONES
        '
        'mnuGuion6
        '
        Me.mnuGuion6.Index = -1
        Me.mnuGuion6.Text = "-"
        '
        'MnuLanzarAnalisis
        '
        Me.MnuLanzarAnalisis.Index = -1
        Me.MnuLanzarAnalisis.Text = "Lanzar Análisis"
        '
        'MnuDeposito
        '
        Me.MnuDeposito.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuDepositoLocked, Me.MnuColorArticulo, Me.mnuGuion1, Me.MnuDesgloseCostes, Me.mnuDesgloseVinos, Me.MnuCosteVendimia, Me.MnuVerHistoricoCosteVendimia, Me.MnuVerDeposito, Me.mnuGuion2, Me.MnuDeleteDeposito, Me.mnuGuion3, Me.MnuOperacionesPrevistas, Me.mnuGuion4, Me.MnuOperacionesReales, Me.mnuGuion5, Me.MnuConfigOperaciones, Me.mnuGuion6, Me.MnuLanzarAnalisis})
        Me.ResumeLayout(False)

    End Sub


End Class
