''' <summary>
''' The distributors' delivery notes to credit (PrcAlbaranarEntregasDistrib): the notes, and the counter
''' and date of the credit notes (empty: the notes' default counter, and today).
''' </summary>
<Serializable()> Public Class DataPrcCrearAlbaranVentaAbono
    Public IDAlbaranes() As Integer
    Public IDContador As String
    Public FechaAlbaran As Date = Date.Today

    Public Sub New(ByVal IDAlbaranes() As Integer)
        Me.IDAlbaranes = IDAlbaranes
    End Sub

    ''' <summary>One note (its IDAlbaran as the screens read it from their rows).</summary>
    Public Sub New(ByVal IDAlbaran As Object)
        Me.IDAlbaranes = New Integer() {CInt(IDAlbaran)}
    End Sub
End Class
