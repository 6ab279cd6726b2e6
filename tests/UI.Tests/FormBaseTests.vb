' 095's FormBase on its own, shown under Xvfb: a record left with changes when its window closes.
<TestFixture()> Public Class FormBaseTests

    <Test()> Public Sub CerrarGuardandoUnRegistroQueNoSeGuardaDejaLaVentanaAbierta()
        Dim form As New FormBase()
        ' The screen refuses the save (its check of the record fails).
        AddHandler form.RecordUpdating, Sub(s, e) e.Cancel = True
        form.Show()
        form.RecordsState = RecordsState.Modified
        Try
            ' The user closes the window and answers Yes to closing and to saving.
            Dim textos As List(Of String) = Pantallas.Responder(Sub() form.Close(), DialogResult.Yes)
            Assert.AreEqual(2, textos.Count, String.Join(" | ", textos))
            Assert.IsFalse(form.IsDisposed, "the window closed and its unsaved changes were lost")
            Assert.IsTrue(form.Visible)
            Assert.AreEqual(RecordsState.Modified, form.RecordsState)
        Finally
            form.RecordsState = RecordsState.Saved
            form.Close()
            form.Dispose()
            Application.DoEvents()
        End Try
    End Sub

End Class
