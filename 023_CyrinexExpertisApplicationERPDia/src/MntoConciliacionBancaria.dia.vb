Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class MntoConciliacionBancaria

    ''' <summary>
    ''' The state of a statement movement as its Status cell shows it (see FormattingRow): processed
    ''' with its journal entry, reconciled automatically with a collection or payment, reconciled
    ''' with a doubtful one, or pending.
    ''' </summary>
    Private Function Status(ByVal row As DataRow) As String
        Dim procesado As Boolean = CBool(Nz(row("Procesado"), False))
        Dim apunte As String = row("IDApunte") & String.Empty
        If Length(apunte) > 0 AndAlso procesado Then
            Return ExpertisApp.Traslate("Procesado y conciliado con el apunte") & " " & apunte
        ElseIf Length(apunte) > 0 Then
            Return ExpertisApp.Traslate("Procesado: contabilizado en el apunte") & " " & apunte
        ElseIf procesado Then
            If Length(row("IDCobro")) > 0 Then
                Return ExpertisApp.Traslate("Conciliado automáticamente con el cobro") & " " & row("IDCobro")
            ElseIf Length(row("IDPago")) > 0 Then
                Return ExpertisApp.Traslate("Conciliado automáticamente con el pago") & " " & row("IDPago")
            ElseIf Length(row("IDCobrosDudosos")) > 0 OrElse Length(row("IDPagosDudosos")) > 0 OrElse Length(row("IDApuntesDudosos")) > 0 Then
                Return ExpertisApp.Traslate("Conciliado con un cobro, pago o apunte dudoso")
            End If
            Return ExpertisApp.Traslate("Conciliado")
        End If
        Return ExpertisApp.Traslate("Pendiente")
    End Function

End Class
End Namespace
