Partial Public Class frmInformeEstructura
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents cmdImprimir As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents fwiAlmacenPrimario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiAlmacenPrimario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiCantidad As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiCantidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.cmdImprimir = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.fwiAlmacenPrimario = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblfwiAlmacenPrimario = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiCantidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblfwiCantidad = New Cyrinex.Expertis.Engine.UI.Label()
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.SuspendLayout()
        '
        'cmdImprimir
        '
        Me.cmdImprimir.Location = New System.Drawing.Point(148, 104)
        Me.cmdImprimir.Name = "cmdImprimir"
        Me.cmdImprimir.Size = New System.Drawing.Size(53, 29)
        Me.cmdImprimir.TabIndex = 3
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(208, 104)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(51, 29)
        Me.cmdCancelar.TabIndex = 4
        '
        'fwiAlmacenPrimario
        '
        Me.fwiAlmacenPrimario.Location = New System.Drawing.Point(138, 52)
        Me.fwiAlmacenPrimario.Name = "fwiAlmacenPrimario"
        Me.fwiAlmacenPrimario.Size = New System.Drawing.Size(78, 22)
        Me.fwiAlmacenPrimario.TabIndex = 1
        '
        'lblfwiAlmacenPrimario
        '
        Me.lblfwiAlmacenPrimario.Location = New System.Drawing.Point(44, 52)
        Me.lblfwiAlmacenPrimario.Name = "lblfwiAlmacenPrimario"
        Me.lblfwiAlmacenPrimario.Size = New System.Drawing.Size(93, 29)
        Me.lblfwiAlmacenPrimario.TabIndex = 5
        Me.lblfwiAlmacenPrimario.Text = "Almacén Primario"
        '
        'fwiCantidad
        '
        Me.fwiCantidad.Location = New System.Drawing.Point(138, 26)
        Me.fwiCantidad.Name = "fwiCantidad"
        Me.fwiCantidad.Size = New System.Drawing.Size(78, 22)
        Me.fwiCantidad.TabIndex = 0
        '
        'lblfwiCantidad
        '
        Me.lblfwiCantidad.Location = New System.Drawing.Point(44, 26)
        Me.lblfwiCantidad.Name = "lblfwiCantidad"
        Me.lblfwiCantidad.Size = New System.Drawing.Size(93, 29)
        Me.lblfwiCantidad.TabIndex = 6
        Me.lblfwiCantidad.Text = "Cantidad"
        '
        'WLFrame1
        '
        Me.WLFrame1.Location = New System.Drawing.Point(6, 7)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(251, 89)
        Me.WLFrame1.TabIndex = 2
        Me.WLFrame1.TabStop = False
        '
        'frmInformeEstructura
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(266, 140)
        Me.Controls.Add(Me.cmdImprimir)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.lblfwiAlmacenPrimario)
        Me.Controls.Add(Me.fwiAlmacenPrimario)
        Me.Controls.Add(Me.lblfwiCantidad)
        Me.Controls.Add(Me.fwiCantidad)
        Me.Controls.Add(Me.WLFrame1)
        Me.Name = "frmInformeEstructura"
        Me.Text = """Informe Estructura"""
        Me.ResumeLayout(False)

    End Sub

End Class
