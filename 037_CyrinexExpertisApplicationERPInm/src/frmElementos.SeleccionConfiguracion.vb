Partial Public Class frmElementos

    ''' <summary>How the invoice lines chosen are grouped into elements (AgruparPor).</summary>
    Public Enum Seleccion
        Nada = 0
        PorCentroGestion = 1
        PorProveedorYCentroGestion = 2
    End Enum

    Private mConfiguracion As ConfiguracionCliente

    ''' <summary>The installation's customised settings (how the disposal year is chosen).</summary>
    Protected ReadOnly Property ConfiguracionCliente() As ConfiguracionCliente
        Get
            If mConfiguracion Is Nothing Then mConfiguracion = New ConfiguracionCliente
            Return mConfiguracion
        End Get
    End Property

End Class
