Option Strict On
Option Explicit On 

Partial Class frmSelCantidad
    Inherits ControlPrdNET.frmActionBase

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtQBuena As Janus.Windows.GridEX.EditControls.NumericEditBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtQBuena = New Janus.Windows.GridEX.EditControls.NumericEditBox
        Me.pnlCabecera.suspendlayout()
        Me.SuspendLayout()
        '
        'pnlBody
        '
        Me.pnlBody.Size = New System.Drawing.Size(504, 162)
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Size = New System.Drawing.Size(504, 104)
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(329, 40)
        '
        'txtQBuena
        '
        Me.txtQBuena.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQBuena.Location = New System.Drawing.Point(8, 48)
        Me.txtQBuena.Name = "txtQBuena"
        Me.txtQBuena.Size = New System.Drawing.Size(80, 40)
        Me.txtQBuena.TabIndex = 6
        Me.txtQBuena.Text = "0,00"
        Me.txtQBuena.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtQBuena.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'frmSelCantidad
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(504, 266)
        Me.Controls.Add(Me.txtQBuena)
        Me.Name = "frmSelCantidad"
        Me.Text = "Introducción de Cantidad Fabricada / Incidencia"
        Me.Controls.SetChildIndex(Me.pnlCabecera, 0)
        Me.Controls.SetChildIndex(Me.pnlBody, 0)
        Me.Controls.SetChildIndex(Me.txtQBuena, 0)
        Me.pnlCabecera.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
