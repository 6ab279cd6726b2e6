Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class ClsConsultaGrafico

  ''' <summary>
  ''' Returns True only for a confirmed, changed text; otherwise StrSentencia stays as it was and
  ''' the result is False.
  ''' </summary>
  Public Shared Function ProcesarTextoSentencia(ByRef StrSentencia As String) As Boolean
    Dim frm = New FormularioTexto
    frm.Width = 654
    frm.Height = 513

    'TextBox (Campo Descripcion de la entidad)
    frm.TextBox.ScrollBars = ScrollBars.Vertical
    frm.btnCrearObservacion.Visible = False
    frm.pnlEntidad.Visible = False

    'Cargo la Línea de Texto
    If Length(StrSentencia) > 0 Then frm.Texto = StrSentencia

    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
      ' This comparison is ordinal, so a change of letter case counts as a change.
      If Not String.Equals(Nz(StrSentencia, String.Empty), Nz(frm.Texto, String.Empty), System.StringComparison.Ordinal) Then
        StrSentencia = frm.Texto
        frm.Dispose()
        Return True
      End If
    End If
    frm.Dispose()
  End Function

End Class
