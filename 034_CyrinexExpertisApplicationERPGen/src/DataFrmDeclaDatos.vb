' Serializable holder that bundles a form title, a DataFichDeclaDatos object and a flag, filled
' field by field or all at once by the three-argument constructor.
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.Ficheros

<Serializable()> _
Public Class DataFrmDeclaDatos

    Public FormTitle As String
    Public DataFich As Cyrinex.Expertis.Business.Ficheros.DataFichDeclaDatos
    ''' <summary>
    ''' Stays False when the empty constructor is used and the field is not set afterwards.
    ''' </summary>
    Public ModoVisualizar As Boolean = False
    Public Sub New()

    End Sub

    Public Sub New(ByVal FormTitle As String, ByVal DataFich As Cyrinex.Expertis.Business.Ficheros.DataFichDeclaDatos, _
                   ByVal ModoVisualizar As Boolean)

        Me.FormTitle = FormTitle
        Me.DataFich = DataFich
        Me.ModoVisualizar = ModoVisualizar
    End Sub

End Class
