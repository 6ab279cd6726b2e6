''' <summary>
''' The year and the signature of the units' tax (IRPF) documents (CIFichaVenta, "Generar IRPF"): the
''' year offered is the last one closed; Aceptar closes it with OK, Cancelar with Cancel.
''' </summary>
Public Class frmAnoIRPF

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.cbxAño.Value = Today.Year - 1
    End Sub

End Class
