Partial Class usrResultadoTestConjuntos
  Inherits System.Windows.Forms.UserControl

  'UserControl reemplaza a Dispose para limpiar la lista de componentes.
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)

    If disposing Then
      For Each tpUnica As TabPage In tabCtl.TabPages
        For Each oControl As Control In tpUnica.Controls
          If TypeOf oControl Is usrResultadoTestReglas Then
            Dim resConj As usrResultadoTestReglas = CType(oControl, usrResultadoTestReglas)
            RemoveHandler resConj.RefrescarResultadoTestEv, AddressOf Me.RefrescarResultadoTestEvento

          End If
        Next
      Next
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Requerido por el Diseñador de Windows Forms
  Private components As System.ComponentModel.IContainer

  Friend WithEvents tabCtl As System.Windows.Forms.TabControl
  Friend WithEvents btnDetalleValidacion As Galvelor.EDN.Controles.Botones.Boton
  Friend WithEvents panelBotones As System.Windows.Forms.Panel
  Friend WithEvents btnEjecutarTest As Galvelor.EDN.Controles.Botones.Boton
  'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
  'Se puede modificar usando el Diseñador de Windows Forms.  
  'No lo modifique con el editor de código.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.tabCtl = New System.Windows.Forms.TabControl()
    Me.btnDetalleValidacion = New Galvelor.EDN.Controles.Botones.Boton()
    Me.btnEjecutarTest = New Galvelor.EDN.Controles.Botones.Boton()
    Me.panelBotones = New System.Windows.Forms.Panel()
    Me.panelBotones.SuspendLayout()
    Me.SuspendLayout()
    '
    'tabCtl
    '
    Me.tabCtl.Dock = System.Windows.Forms.DockStyle.Fill
    Me.tabCtl.Location = New System.Drawing.Point(5, 46)
    Me.tabCtl.Margin = New System.Windows.Forms.Padding(0)
    Me.tabCtl.Name = "tabCtl"
    Me.tabCtl.SelectedIndex = 0
    Me.tabCtl.Size = New System.Drawing.Size(710, 365)
    Me.tabCtl.TabIndex = 0
    Me.tabCtl.TabStop = False
    '
    'btnDetalleValidacion
    '
    Me.btnDetalleValidacion.AutoSize = True
    Me.btnDetalleValidacion.Dock = System.Windows.Forms.DockStyle.Left
    Me.btnDetalleValidacion.Location = New System.Drawing.Point(117, 8)
    Me.btnDetalleValidacion.Name = "btnDetalleValidacion"
    Me.btnDetalleValidacion.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
    Me.btnDetalleValidacion.Size = New System.Drawing.Size(136, 25)
    Me.btnDetalleValidacion.TabIndex = 28
    Me.btnDetalleValidacion.Text = "Detalle de la validación"
    '
    'btnEjecutarTest
    '
    Me.btnEjecutarTest.AutoSize = True
    Me.btnEjecutarTest.Dock = System.Windows.Forms.DockStyle.Left
    Me.btnEjecutarTest.Location = New System.Drawing.Point(0, 8)
    Me.btnEjecutarTest.Name = "btnEjecutarTest"
    Me.btnEjecutarTest.Size = New System.Drawing.Size(117, 25)
    Me.btnEjecutarTest.TabIndex = 29
    Me.btnEjecutarTest.Text = "Ejecutar todo el test"
    '
    'panelBotones
    '
    Me.panelBotones.Controls.Add(Me.btnDetalleValidacion)
    Me.panelBotones.Controls.Add(Me.btnEjecutarTest)
    Me.panelBotones.Dock = System.Windows.Forms.DockStyle.Top
    Me.panelBotones.Location = New System.Drawing.Point(5, 5)
    Me.panelBotones.Name = "panelBotones"
    Me.panelBotones.Padding = New System.Windows.Forms.Padding(0, 8, 0, 0)
    Me.panelBotones.Size = New System.Drawing.Size(710, 41)
    Me.panelBotones.TabIndex = 30
    '
    'usrResultadoTestConjuntos
    '
    Me.Controls.Add(Me.tabCtl)
    Me.Controls.Add(Me.panelBotones)
    Me.Name = "usrResultadoTestConjuntos"
    Me.Padding = New System.Windows.Forms.Padding(5)
    Me.Size = New System.Drawing.Size(720, 416)
    Me.panelBotones.ResumeLayout(False)
    Me.panelBotones.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
End Class
