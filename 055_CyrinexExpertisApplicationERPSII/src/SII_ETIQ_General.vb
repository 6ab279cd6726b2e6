Imports Cyrinex.Expertis.Engine.SII

Public Class SII_ETIQ_General

    Public Shared DELIMITADOR_CAMPOS_IDSII As String = ";"
    ''' <summary>
    ''' The annual period is stored as 12 and written as "0A"; change both together.
    ''' </summary>
    Public Shared PERIODO_ANUAL_VALUE As Integer = 12
    Public Shared PERIODO_ANUAL_STRING As String = "0A"

    ' Para poder meter un pago como cupon, las clave de factura luego llevara una 'R1' o 'R5'
    Public Shared CLAVE_FACTURA_CUPON As String = "F4, R1, R5"
    ''' <summary>
    ''' Each single code also appears in CLAVE_FACTURA_CUPON; keep both in step.
    ''' </summary>
    Public Shared CLAVE_FACTURA_CUPON_R1 As String = "R1"
    Public Shared CLAVE_FACTURA_CUPON_R5 As String = "R5"
    Public Shared CLAVE_FACTURA_CUPON_F4 As String = "F4"

End Class
