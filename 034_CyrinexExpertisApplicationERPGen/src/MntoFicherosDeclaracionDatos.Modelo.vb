Partial Public Class MntoFicherosDeclaracionDatos

    Private mLbModCode As New System.Windows.Forms.Label

    ''' <summary>The code of the model whose declaration data the screen shows.</summary>
    Private ReadOnly Property LbModCode() As System.Windows.Forms.Label
        Get
            mLbModCode.Text = MStDataForm.DataFich.IDModelo
            Return mLbModCode
        End Get
    End Property

End Class
