' 017 EditorFormula, the formula editor of FORMULAS: a configurator's table (entity CfgTablaCabecera)
' found by its "Tabla" search is written into the formula with its dimension.
<TestFixture()> Public Class Registro017Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub LaTablaBuscadaEntraEnLaFormula()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Pantallas.Abrir("FORMULAS"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {"C17F1"}))
            Dim editor As Object = Pantallas.Campo(Of Object)(form, "EditorFormula1")
            Pantallas.SinMensajes(Sub() Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(editor, "advTablas").FindValue("C17TPATAS", "IDTabla"))
            StringAssert.Contains("TABLA(""C17TPATAS"",""IDCaracteristica"",""C17ANCHO"","""",""="","""")", Pantallas.Campo(Of System.Windows.Forms.RichTextBox)(editor, "rtbFormula").Text)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
