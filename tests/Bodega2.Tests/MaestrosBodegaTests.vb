' 005 Bodega: the wine states, transport, picking and shrinkage kinds, bottling formats, containers
' and packagings (Bodega > Maestros and Bodega > Vendimia), each opened from its menu item.
Partial Public Class BodegaMaestrosTests

    <Test()> Public Sub EstadosDelVinoMuestraLosEstadosYGuardaUno()
        Try
            Dim r As DataRow = GuardarFila("BDGESTADOVINO", "IDEstadoVino", "B005CRZ",
                New Dictionary(Of String, Object) From {{"IDEstadoVino", "B005EMB"}, {"DescEstadoVino", "Embotellado"}}, New BdgEstadoVino)
            Assert.AreEqual("Embotellado", r("DescEstadoVino"))
        Finally
            Borrar(New BdgEstadoVino, "B005EMB")
        End Try
    End Sub

    ''' <summary>The transports list their kind by name (carrier, tractor, trailer) and a new one starts with no tare.</summary>
    <Test()> Public Sub TransportesMuestraLosTransportesConSuTipoYGuardaUno()
        Dim form As GridMnto = DirectCast(Pantallas.Abrir("BDGTRANSPORTE"), GridMnto)
        Try
            Dim tipos As Janus.Windows.GridEX.GridEXValueListItemCollection = form.Grid.RootTable.Columns("TipoTransporte").ValueList
            Assert.AreEqual("Remolque", (From i As Janus.Windows.GridEX.GridEXValueListItem In tipos Where CInt(i.Value) = 2 Select i.Text).Single())
            Assert.AreEqual(0, form.Grid.RootTable.Columns("Tara").DefaultValue)
        Finally
            Pantallas.Cerrar()
        End Try
        Try
            Dim r As DataRow = GuardarFila("BDGTRANSPORTE", "IDTransporte", "B005RM1",
                New Dictionary(Of String, Object) From {{"IDTransporte", "B005TC1"}, {"DescTransporte", "Tractor oruga"}, {"TipoTransporte", 1}, {"Tara", 4200}}, New BdgTransporte)
            Assert.AreEqual(4200, CDbl(r("Tara")))
        Finally
            Borrar(New BdgTransporte, "B005TC1")
        End Try
    End Sub

    <Test()> Public Sub TiposDeRecogidaMuestraLosTiposYGuardaUno()
        Try
            Dim r As DataRow = GuardarFila("BDGTIPORECOGIDA", "IDTipoRecogida", "B005MAN",
                New Dictionary(Of String, Object) From {{"IDTipoRecogida", "B005MIX"}, {"DescTipoRecogida", "Mixta"}}, New BdgTipoRecogida)
            Assert.AreEqual("Mixta", r("DescTipoRecogida"))
        Finally
            Borrar(New BdgTipoRecogida, "B005MIX")
        End Try
    End Sub

    <Test()> Public Sub TiposDeMermaMuestraLosTiposYGuardaUno()
        Try
            Dim r As DataRow = GuardarFila("BDGTIPOMERMAVINO", "IDTipoMermaVino", "B005EVA",
                New Dictionary(Of String, Object) From {{"IDTipoMermaVino", "B005LIA"}, {"DescTipoMermaVino", "Lías"}}, New BdgTipoMermaVino)
            Assert.AreEqual("Lías", r("DescTipoMermaVino"))
        Finally
            Borrar(New BdgTipoMermaVino, "B005LIA")
        End Try
    End Sub

    <Test()> Public Sub FormatosMuestraLosFormatosYGuardaUno()
        Try
            Dim r As DataRow = GuardarFila("BDGFORMATO", "IDFormato", "B005BOR",
                New Dictionary(Of String, Object) From {{"IDFormato", "B005MAG"}, {"DescFormato", "Magnum 1,5 l"}}, New BdgFormato)
            Assert.AreEqual("Magnum 1,5 l", r("DescFormato"))
        Finally
            Borrar(New BdgFormato, "B005MAG")
        End Try
    End Sub

    <Test()> Public Sub FormatosDeEnvaseMuestraLosFormatosYGuardaUno()
        Try
            Dim r As DataRow = GuardarFila("BDGFORMATOENVASE", "IDFormatoEnvase", "B005075",
                New Dictionary(Of String, Object) From {{"IDFormatoEnvase", "B005150"}, {"DescFormatoEnvase", "Botella 150 cl"}}, New BdgFormatoEnvase)
            Assert.AreEqual("Botella 150 cl", r("DescFormatoEnvase"))
        Finally
            Borrar(New BdgFormatoEnvase, "B005150")
        End Try
    End Sub

    <Test()> Public Sub FormatosDeEmbalajeMuestraLosFormatosYGuardaUno()
        Try
            Dim r As DataRow = GuardarFila("BDGFORMATOEMBALAJE", "IDFormatoEmbalaje", "B005C6",
                New Dictionary(Of String, Object) From {{"IDFormatoEmbalaje", "B005C12"}, {"DescFormatoEmbalaje", "Caja de 12"}}, New BdgFormatoEmbalaje)
            Assert.AreEqual("Caja de 12", r("DescFormatoEmbalaje"))
        Finally
            Borrar(New BdgFormatoEmbalaje, "B005C12")
        End Try
    End Sub

    <Test()> Public Sub TiposDeEnvaseMuestraLosTiposYGuardaUno()
        Try
            Dim r As DataRow = GuardarFila("BDGTIPOENVASE", "IDTipoEnvase", "B005VID",
                New Dictionary(Of String, Object) From {{"IDTipoEnvase", "B005PET"}, {"DescTipoEnvase", "PET"}}, New BdgTipoEnvase)
            Assert.AreEqual("PET", r("DescTipoEnvase"))
        Finally
            Borrar(New BdgTipoEnvase, "B005PET")
        End Try
    End Sub

    <Test()> Public Sub TiposDeEmbalajeMuestraLosTiposYGuardaUno()
        Try
            Dim r As DataRow = GuardarFila("BDGTIPOEMBALAJE", "IDTipoEmbalaje", "B005CAR",
                New Dictionary(Of String, Object) From {{"IDTipoEmbalaje", "B005MAD"}, {"DescTipoEmbalaje", "Madera"}}, New BdgTipoEmbalaje)
            Assert.AreEqual("Madera", r("DescTipoEmbalaje"))
        Finally
            Borrar(New BdgTipoEmbalaje, "B005MAD")
        End Try
    End Sub

    ''' <summary>A container type typed again on the new row is refused with its message and not added.</summary>
    <Test()> Public Sub UnTipoDeEnvaseRepetidoNoSeAnade()
        Dim form As GridMnto = DirectCast(Pantallas.Abrir("BDGTIPOENVASE"), GridMnto)
        Try
            Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Escribir(form.Grid, -1, "IDTipoEnvase", "B005VID"))
            CollectionAssert.AreEqual(New String() {"Ya se ha introducido el tipo de envase B005VID."}, textos)
            Assert.AreEqual(1, New BdgTipoEnvase().SelOnPrimaryKey("B005VID").Rows.Count)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class

' The vintages (Bodega > Maestros > Añadas), on 064's BdgAnada and its seeded vintages.
Partial Public Class BodegaMaestrosTests

    <Test()> Public Sub AnadasMuestraLasAnadasYGuardaUna()
        Try
            Dim r As DataRow = GuardarFila("BDGANADA", "IDAnada", "2024",
                New Dictionary(Of String, Object) From {{"IDAnada", "B005A99"}, {"DescAnada", "Añada de prueba"}}, New BdgAnada)
            Assert.AreEqual("Añada de prueba", r("DescAnada"))
        Finally
            Borrar(New BdgAnada, "B005A99")
        End Try
    End Sub

End Class
