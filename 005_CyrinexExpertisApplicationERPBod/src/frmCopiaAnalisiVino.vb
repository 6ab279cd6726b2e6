''' <summary>
''' The copy of a wine's analysis (BdgVinoAnalisis' "Duplicar Análisis Vino"): the wine the copy is made to,
''' at first the analysed one, another chosen through frmSelectVino, and the copy's date.
''' </summary>
Public Class frmCopiaAnalisiVino
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Friend WithEvents txtVino As System.Windows.Forms.TextBox
    Friend WithEvents cmdVino As System.Windows.Forms.Button
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button

    Public IdVino As Guid
    Public IDDeposito As String
    Public DescDeposito As String
    Public IDArticulo As String
    Public DescArticulo As String
    Public Lote As String
    Public FechaVino As Date

    Public Property Fecha() As Date
        Get
            Return dtpFecha.Value.Date
        End Get
        Set(ByVal value As Date)
            dtpFecha.Value = value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        txtVino = New System.Windows.Forms.TextBox With {.Name = "txtVino", .ReadOnly = True, .Location = New Point(12, 12), .Size = New Size(330, 21)}
        cmdVino = New System.Windows.Forms.Button With {.Name = "cmdVino", .Text = "...", .Location = New Point(348, 11), .Size = New Size(30, 23)}
        dtpFecha = New System.Windows.Forms.DateTimePicker With {.Name = "dtpFecha", .Format = DateTimePickerFormat.Short, .Location = New Point(12, 44), .Size = New Size(120, 21)}
        cmdAceptar = New System.Windows.Forms.Button With {.Name = "cmdAceptar", .Text = "Aceptar", .DialogResult = DialogResult.OK, .Location = New Point(222, 80)}
        cmdCancelar = New System.Windows.Forms.Button With {.Name = "cmdCancelar", .Text = "Cancelar", .DialogResult = DialogResult.Cancel, .Location = New Point(303, 80)}
        Me.Controls.AddRange(New Control() {txtVino, cmdVino, dtpFecha, cmdAceptar, cmdCancelar})
        Me.AcceptButton = cmdAceptar
        Me.CancelButton = cmdCancelar
        Me.ClientSize = New Size(390, 115)
        Me.Name = "frmCopiaAnalisiVino"
        Me.Text = "Duplicar Análisis Vino"
        Me.StartPosition = FormStartPosition.CenterParent
    End Sub

    Private Sub MostrarVino()
        txtVino.Text = String.Format("{0} {1} - {2} {3} - {4} ({5:d})", IDDeposito, DescDeposito, IDArticulo, DescArticulo, Lote, FechaVino)
    End Sub

    Private Sub frmCopiaAnalisiVino_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MostrarVino()
    End Sub

    Private Sub cmdVino_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdVino.Click
        Dim frm As New frmSelectVino
        frm.Fecha = Fecha
        If frm.ShowDialog() = DialogResult.OK Then
            IdVino = frm.Vino
            IDDeposito = frm.Deposito
            DescDeposito = frm.DescDeposito
            IDArticulo = frm.Articulo
            DescArticulo = frm.DescArticulo
            Lote = frm.Lote
            FechaVino = frm.FechaVino
            MostrarVino()
        End If
    End Sub

End Class
