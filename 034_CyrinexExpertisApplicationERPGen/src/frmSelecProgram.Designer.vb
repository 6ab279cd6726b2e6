<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelecProgram
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "Windows Form Designer generated code"

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Required method for Designer support - do not modify 
    ''' the contents of this method with the code editor.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridProgram_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelecProgram))
        Me.FraMain = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridProgram = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtTextoBusqueda = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTextoBusqueda = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraMain.SuspendLayout()
        CType(Me.GridProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.suspendlayout()
        Me.SuspendLayout()
        '
        'FraMain
        '
        Me.FraMain.Controls.Add(Me.GridProgram)
        Me.FraMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraMain.Location = New System.Drawing.Point(0, 40)
        Me.FraMain.Name = "FraMain"
        Me.FraMain.Size = New System.Drawing.Size(544, 317)
        Me.FraMain.TabIndex = 1
        Me.FraMain.TabStop = False
        '
        'GridProgram
        '
        Me.GridProgram.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridProgram.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridProgram_DesignTimeLayout.LayoutString = resources.GetString("GridProgram_DesignTimeLayout.LayoutString")
        Me.GridProgram.DesignTimeLayout = GridProgram_DesignTimeLayout
        Me.GridProgram.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridProgram.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridProgram.EntityName = Nothing
        Me.GridProgram.Location = New System.Drawing.Point(3, 17)
        Me.GridProgram.Name = "GridProgram"
        Me.GridProgram.PrimaryDataFields = Nothing
        Me.GridProgram.SecondaryDataFields = Nothing
        Me.GridProgram.Size = New System.Drawing.Size(538, 297)
        Me.GridProgram.TabIndex = 0
        Me.GridProgram.ViewName = Nothing
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtTextoBusqueda)
        Me.Panel1.Controls.Add(Me.lblTextoBusqueda)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(544, 40)
        Me.Panel1.TabIndex = 2
        '
        'txtTextoBusqueda
        '
        Me.txtTextoBusqueda.DisabledBackColor = System.Drawing.Color.White
        Me.txtTextoBusqueda.Location = New System.Drawing.Point(81, 11)
        Me.txtTextoBusqueda.Name = "txtTextoBusqueda"
        Me.txtTextoBusqueda.Size = New System.Drawing.Size(451, 21)
        Me.txtTextoBusqueda.TabIndex = 1
        '
        'lblTextoBusqueda
        '
        Me.lblTextoBusqueda.Location = New System.Drawing.Point(12, 15)
        Me.lblTextoBusqueda.Name = "lblTextoBusqueda"
        Me.lblTextoBusqueda.Size = New System.Drawing.Size(63, 13)
        Me.lblTextoBusqueda.TabIndex = 0
        Me.lblTextoBusqueda.Text = "Búsqueda"
        '
        'frmSelecProgram
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 357)
        Me.Controls.Add(Me.FraMain)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmSelecProgram"
        Me.Text = "Seleccionar Programa"
        Me.FraMain.ResumeLayout(False)
        CType(Me.GridProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FraMain As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GridProgram As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtTextoBusqueda As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTextoBusqueda As Cyrinex.Expertis.Engine.UI.Label

#End Region

End Class
