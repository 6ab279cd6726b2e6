<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDevolucionPrecintas
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDesdePrecinta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtHastaPrecinta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CldFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.SuspendLayout()
        '
        'lblDesde
        '
        Me.lblDesde.Location = New System.Drawing.Point(42, 29)
        Me.lblDesde.Name = "lblDesde"
        Me.lblDesde.Size = New System.Drawing.Size(98, 13)
        Me.lblDesde.TabIndex = 0
        Me.lblDesde.Text = "Desde Precinta:"
        '
        'txtDesdePrecinta
        '
        Me.txtDesdePrecinta.DisabledBackColor = System.Drawing.Color.White
        Me.txtDesdePrecinta.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.None
        Me.txtDesdePrecinta.Location = New System.Drawing.Point(210, 25)
        Me.txtDesdePrecinta.Name = "txtDesdePrecinta"
        Me.txtDesdePrecinta.Size = New System.Drawing.Size(75, 21)
        Me.txtDesdePrecinta.TabIndex = 1
        Me.txtDesdePrecinta.ValueType = Janus.Windows.GridEX.NumericEditValueType.Int64
        '
        'txtHastaPrecinta
        '
        Me.txtHastaPrecinta.DisabledBackColor = System.Drawing.Color.White
        Me.txtHastaPrecinta.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.None
        Me.txtHastaPrecinta.Location = New System.Drawing.Point(210, 63)
        Me.txtHastaPrecinta.Name = "txtHastaPrecinta"
        Me.txtHastaPrecinta.Size = New System.Drawing.Size(75, 21)
        Me.txtHastaPrecinta.TabIndex = 3
        Me.txtHastaPrecinta.ValueType = Janus.Windows.GridEX.NumericEditValueType.Int64
        '
        'lblHasta
        '
        Me.lblHasta.Location = New System.Drawing.Point(42, 67)
        Me.lblHasta.Name = "lblHasta"
        Me.lblHasta.Size = New System.Drawing.Size(94, 13)
        Me.lblHasta.TabIndex = 2
        Me.lblHasta.Text = "Hasta Precinta:"
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(83, 155)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(75, 23)
        Me.btnAceptar.TabIndex = 4
        Me.btnAceptar.Text = "Aceptar"
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(206, 155)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelar.TabIndex = 5
        Me.btnCancelar.Text = "Cancelar"
        '
        'CldFecha
        '
        Me.CldFecha.DisabledBackColor = System.Drawing.Color.White
        Me.CldFecha.Location = New System.Drawing.Point(173, 102)
        Me.CldFecha.Name = "CldFecha"
        Me.CldFecha.Size = New System.Drawing.Size(112, 21)
        Me.CldFecha.TabIndex = 7
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(42, 106)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(122, 13)
        Me.lblFecha.TabIndex = 6
        Me.lblFecha.Text = "Seleccione la fecha:"
        '
        'frmDevolucionPrecintas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(336, 213)
        Me.Controls.Add(Me.CldFecha)
        Me.Controls.Add(Me.lblFecha)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.txtHastaPrecinta)
        Me.Controls.Add(Me.lblHasta)
        Me.Controls.Add(Me.txtDesdePrecinta)
        Me.Controls.Add(Me.lblDesde)
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDevolucionPrecintas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Devolución Rango Precintas"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDesdePrecinta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtHastaPrecinta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CldFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
End Class
