' 005 Bodega: municipalities (Bodega > Vendimia), varieties' clones and barrel structures (Bodega >
' Maestros), each opened from its menu item.
Partial Public Class BodegaMaestrosTests

    ''' <summary>A new municipality takes its yield percentages from the latest harvest.</summary>
    <Test()> Public Sub MunicipiosProponeLosRendimientosDeLaUltimaVendimiaYGuardaUno()
        Dim form As GridMnto = DirectCast(Pantallas.Abrir("BDGMUNICIPIO"), GridMnto)
        Try
            ' The screen reads the latest harvest on its Load, after its first query: a query from
            ' then on (its Requery command) gives the new rows those yields.
            Pantallas.Comando(form, "Requery")
            Dim ultima As DataRow = New Cyrinex.Expertis.Business.Bodega.BdgVendimia().Filter("TOP 1 *", Nothing, "Vendimia DESC").Rows(0)
            Assert.AreEqual(CDbl(ultima("RdtoT")), CDbl(form.Grid.RootTable.Columns("RdtoT").DefaultValue))
            Assert.AreEqual(CDbl(ultima("RdtoB")), CDbl(form.Grid.RootTable.Columns("RdtoB").DefaultValue))
        Finally
            Pantallas.Cerrar()
        End Try
        Try
            Dim r As DataRow = GuardarFila("BDGMUNICIPIO", "IDMunicipio", "B005HAR",
                New Dictionary(Of String, Object) From {{"IDMunicipio", "B005CEN"}, {"DescMunicipio", "Cenicero"}, {"RdtoT", 95}, {"RdtoB", 90}}, New BdgMunicipio)
            Assert.AreEqual("Cenicero", r("DescMunicipio"))
        Finally
            Borrar(New BdgMunicipio, "B005CEN")
        End Try
    End Sub

    <Test()> Public Sub ClonesMuestraLosClonesConSuVariedadYGuardaUno()
        Try
            Dim r As DataRow = GuardarFila("BDGCLONVARIEDAD", "IDClonVariedad", "B005RJ43",
                New Dictionary(Of String, Object) From {{"IDClonVariedad", "B005RJ51"}, {"DescClonVariedad", "Tempranillo RJ-51"}, {"IDVariedad", "B005TEM"}}, New BdgClonVariedad)
            Assert.AreEqual("B005TEM", r("IDVariedad"))
        Finally
            Borrar(New BdgClonVariedad, "B005RJ51")
        End Try
    End Sub

    <Test()> Public Sub EstructurasDeBarricasMuestraLasEstructurasYGuardaUna()
        Try
            Dim r As DataRow = GuardarFila("BDGESTRUCTURABARRICA", "IDEstructura", "B005DUR",
                New Dictionary(Of String, Object) From {{"IDEstructura", "B005PAL"}, {"DescEstructura", "Palé de 2"}, {"Capacidad", 2}}, New BdgEstructuraBarrica)
            Assert.AreEqual(2, CInt(r("Capacidad")))
        Finally
            Borrar(New BdgEstructuraBarrica, "B005PAL")
        End Try
    End Sub

End Class
