''' <summary>The permissions the shipments ask of Rules.TienePermisos (220), by the rule's IDRule.</summary>
Public Class Comunes
    Public Enum PermisoExpedicion
        ''' <summary>Shipping more than an order line has pending (tbRules row 4, QExpedir).</summary>
        AdelantarExpedicion = Cyrinex.Expertis.Business.Rules.Rules.enumRules.QExpedir
    End Enum
End Class
