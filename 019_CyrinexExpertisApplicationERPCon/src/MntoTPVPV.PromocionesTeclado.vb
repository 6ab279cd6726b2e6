Partial Public Class MntoTPVPV

    ''' <summary>
    ''' Shows the column of the promotion units still pending only while a line of the sale has some
    ''' (as the till's MntoTPV does).
    ''' </summary>
    Protected Overridable Sub ComprobarEstadosPromocion()
        If GrdTPV.RecordCount > 0 AndAlso CType(GrdTPV.DataSource, DataTable).Columns.Contains("QPendientePromocion") Then
            Dim hay As Boolean = (From oRow As DataRow In CType(GrdTPV.DataSource, DataTable).AsEnumerable
                                  Where oRow.RowState <> DataRowState.Deleted AndAlso Nz(oRow!QPendientePromocion, 0) > 0).Any
            GrdTPV.Columns("QPendientePromocion").Visible = hay
        End If
    End Sub

    ''' <summary>
    ''' The keypad: digits, the decimal comma, "*" (quantity times article) and "-" (a return) are
    ''' written at the end of the code box; C deletes its last character, CE empties it; Aceptar enters
    ''' the article typed.
    ''' </summary>
    Protected Overridable Sub Teclado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNum0.Click, BtnNum1.Click, BtnNum2.Click, BtnNum3.Click, BtnNum4.Click, BtnNum5.Click, BtnNum6.Click, BtnNum7.Click, BtnNum8.Click, BtnNum9.Click, BtnComa.Click, BtnPor.Click, BtnSigno.Click, BtnClear.Click, BtnClearE.Click, BtnAceptar.Click
        Select Case CType(sender, System.Windows.Forms.Control).Name
            Case "BtnClear"
                If Me.TxtCodigo.Text.Length > 0 Then Me.TxtCodigo.Text = Strings.Left(Me.TxtCodigo.Text, Me.TxtCodigo.Text.Length - 1)
            Case "BtnClearE"
                Me.TxtCodigo.Text = String.Empty
            Case "BtnAceptar"
                If Me.TxtCodigo.Text.Length > 0 Then
                    ArticuloIntro()
                    InicializarArticuloIntro()
                End If
            Case Else
                Me.TxtCodigo.Text &= CType(sender, System.Windows.Forms.Control).Text
        End Select
        PosicionarArticuloIntro()
    End Sub

End Class
