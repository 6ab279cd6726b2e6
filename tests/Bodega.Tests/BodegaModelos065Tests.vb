' 065 BodegaModelos: a line of the wines' register of entries and exits (009's declarations screen,
' grid GridModeloRegEntradasSalidasVino) takes its article's colour with its description
' (db/app/seed/70_065_BodegaModelos.sql).
<TestFixture()> Public Class BodegaModelos065Tests

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    <Test()> Public Sub LaLineaDelLibroTomaElColorDelVino()
        Dim bo As New Cyrinex.Expertis.Business.BodegaModelos.BdgDeclaracionLineaRegEntradasSalidasVino
        Dim linea As New BusinessData
        For Each campo As String In {"IDArticulo", "IDUdInterna", "IDColorVino", "DescColorVino", "IDAnada", "DescAnada"}
            linea(campo) = DBNull.Value
        Next
        linea = bo.ApplyBusinessRule("IDArticulo", "V065-TINTO", linea, New BusinessData)
        Assert.AreEqual("B005TIN", linea("IDColorVino"))
        Assert.AreEqual("Tinto", linea("DescColorVino"))
    End Sub

End Class
