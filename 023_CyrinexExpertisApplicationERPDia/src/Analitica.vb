' Shows the frmAnalitica dialog modally for one account code within one exercise, with its grid
' filtered to exactly that pair. It then copies the dialog's mblnTieneAnalitica and mblnCancel
' back to the caller through mblnTieneAnalitica and blnCancel.
Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
    Public Class Analitica
        Public mblnTieneAnalitica As Boolean 'BugID 20120619-0218

        Public Sub bn(ByVal strEjercicio As String, ByVal strCContable As String, ByVal strDescCCont As String, ByRef blnCancel As Boolean)
            Dim Lista As New Cyrinex.Expertis.Application.ERP.DiarioContable.frmAnalitica
            ' Cleared first so the field never carries an earlier call's result.
            mblnTieneAnalitica = False 'BugID 20120619-0218
            Lista.strIDCContable = strCContable
            Lista.strIDEjercicio = strEjercicio
            Lista.strDescCContable = strDescCCont 'BugID 20140718
            Dim oFil As New Engine.Filter
            'Filtrar por el caso concreto
            oFil.Add(New Engine.StringFilterItem("IDEjercicio", Engine.FilterOperator.Equal, strEjercicio))
            oFil.Add(New Engine.StringFilterItem("IDCContable", Engine.FilterOperator.Equal, strCContable))
            Lista.jsGrid.Filter = oFil
            Lista.ShowDialog()
            ' Both flags are read after ShowDialog returns and before Dispose.
            mblnTieneAnalitica = Lista.mblnTieneAnalitica 'BugID 20120619-0218
            blnCancel = Lista.mblnCancel
            Lista.Dispose()
        End Sub
    End Class
End Namespace
