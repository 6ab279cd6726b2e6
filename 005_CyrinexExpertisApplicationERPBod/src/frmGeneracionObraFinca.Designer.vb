<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGeneracionObraFinca
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.clbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblFwIFincaPadre = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulbDescObra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.SuspendLayout()
        '
        'clbFechaDesde
        '
        Me.clbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaDesde.Location = New System.Drawing.Point(98, 67)
        Me.clbFechaDesde.Name = "clbFechaDesde"
        Me.clbFechaDesde.Size = New System.Drawing.Size(112, 21)
        Me.clbFechaDesde.TabIndex = 2
        '
        'clbFechaHasta
        '
        Me.clbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaHasta.Location = New System.Drawing.Point(323, 67)
        Me.clbFechaHasta.Name = "clbFechaHasta"
        Me.clbFechaHasta.Size = New System.Drawing.Size(112, 21)
        Me.clbFechaHasta.TabIndex = 3
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(12, 71)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblFechaDesde.TabIndex = 4
        Me.lblFechaDesde.Text = "Fecha Desde"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(226, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Fecha Hasta"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(245, 113)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(88, 32)
        Me.BtnCancelar.TabIndex = 7
        Me.BtnCancelar.Text = "Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(141, 113)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(88, 32)
        Me.BtnAceptar.TabIndex = 6
        Me.BtnAceptar.Text = "Aceptar"
        '
        'lblFwIFincaPadre
        '
        Me.lblFwIFincaPadre.Location = New System.Drawing.Point(10, 44)
        Me.lblFwIFincaPadre.Name = "lblFwIFincaPadre"
        Me.lblFwIFincaPadre.Size = New System.Drawing.Size(79, 13)
        Me.lblFwIFincaPadre.TabIndex = 90
        Me.lblFwIFincaPadre.Text = "Obra Modelo"
        '
        'ulbDescObra
        '
        Me.ulbDescObra.Location = New System.Drawing.Point(226, 41)
        Me.ulbDescObra.Name = "ulbDescObra"
        Me.ulbDescObra.Size = New System.Drawing.Size(209, 19)
        Me.ulbDescObra.TabIndex = 91
        '
        'advObra
        '
        Me.advObra.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescObra", Me.ulbDescObra)})
        Me.advObra.DisabledBackColor = System.Drawing.Color.White
        Me.advObra.DisplayField = "NObra"
        Me.advObra.EntityName = "ObraCabecera"
        Me.advObra.Location = New System.Drawing.Point(98, 39)
        Me.advObra.Name = "advObra"
        Me.advObra.PrimaryDataFields = "IDObra"
        Me.advObra.SecondaryDataFields = "IDObra"
        Me.advObra.Size = New System.Drawing.Size(112, 23)
        Me.advObra.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(13, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(332, 13)
        Me.Label1.TabIndex = 92
        Me.Label1.Text = "Seleccione la obra modelo y las fechas correspondientes"
        '
        'frmGeneracionObraFinca
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(473, 157)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblFwIFincaPadre)
        Me.Controls.Add(Me.ulbDescObra)
        Me.Controls.Add(Me.advObra)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblFechaDesde)
        Me.Controls.Add(Me.clbFechaHasta)
        Me.Controls.Add(Me.clbFechaDesde)
        Me.Name = "frmGeneracionObraFinca"
        Me.Text = "Generación de Obra Campaña"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents clbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblFwIFincaPadre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulbDescObra As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advObra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
End Class
