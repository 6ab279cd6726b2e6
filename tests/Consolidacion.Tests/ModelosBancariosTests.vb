' 076 ModelosBancarios: the remittance's bank file (Norma 19, Fichero58) generated from a remittance
' and read back by its fixed positions; a payment remittance's confirming file.
<TestFixture()> Public Class ModelosBancariosTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Fichero() As List(Of String)
        Dim datos As New DataRemesa
        datos.IDBanco = "B58"
        datos.FechaEmision = #3/1/2022#
        datos.Sufijo = "000"
        datos.Remesa = 95801
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of DataRemesa, DataTable)(AddressOf Fichero58.GenerarFichero58, datos)
        Return (From r As DataRow In dt.Rows Select CStr(r("Linea"))).ToList()
    End Function

    <Test()> Public Sub ElFicheroDeLaRemesaTieneSusRegistrosEnOrdenYDe162Posiciones()
        Dim lineas As List(Of String) = Fichero()
        CollectionAssert.AreEqual(New String() {"5170", "5370", "5670", "5676", "5670", "5676", "5870", "5970"}, (From l In lineas Select l.Substring(0, 4)).ToArray())
        For Each l As String In lineas
            Assert.AreEqual(162, l.Length, l)
            ' The presenter: the company's tax id and the remittance's suffix.
            Assert.AreEqual("A00000000000", l.Substring(4, 12))
        Next
        ' The header: the issue date, the company name and the own bank's entity and branch.
        Assert.AreEqual("010322", lineas(0).Substring(16, 6))
        Assert.AreEqual("Empresa", lineas(0).Substring(28, 40).TrimEnd())
        Assert.AreEqual("21000001", lineas(0).Substring(88, 8))
        ' The ordering party: the own bank's 20-digit account.
        Assert.AreEqual("21000001121234567890", lineas(1).Substring(68, 20))
    End Sub

    <Test()> Public Sub CadaCobroSeLeeDeVueltaYLosTotalesSumanLaRemesa()
        Dim lineas As List(Of String) = Fichero()
        Dim cobros = (From l In lineas Where l.StartsWith("5670") Select l).ToList()
        ' Read back: debtor, account, amount in cents (due plus expenses passed on), due date.
        Assert.AreEqual("B12345678", cobros(0).Substring(16, 12).TrimEnd())
        Assert.AreEqual("Cliente Remesas SL", cobros(0).Substring(28, 40).TrimEnd())
        Assert.AreEqual("00491500050000012345", cobros(0).Substring(68, 20))
        Dim importes As List(Of Long) = (From l In cobros Select CLng(l.Substring(88, 10))).ToList()
        CollectionAssert.AreEquivalent(New Long() {13000, 30000}, importes)
        Assert.AreEqual("Nº Factura: FV58-1", (From l In cobros Where CLng(l.Substring(88, 10)) = 13000 Select l.Substring(114, 40).TrimEnd()).Single())
        ' Remittance totals: the sum of its charges, their number and the record counts.
        Dim total As String = lineas.Single(Function(l) l.StartsWith("5870"))
        Assert.AreEqual(importes.Sum(), CLng(total.Substring(88, 10)))
        Assert.AreEqual(2, CInt(total.Substring(104, 10)), "charges")
        Assert.AreEqual(6, CInt(total.Substring(114, 10)), "records of the ordering party (detail lines plus two)")
        Dim general As String = lineas.Single(Function(l) l.StartsWith("5970"))
        Assert.AreEqual("0001", general.Substring(68, 4))
        Assert.AreEqual(importes.Sum(), CLng(general.Substring(88, 10)))
        Assert.AreEqual(lineas.Count, CInt(general.Substring(114, 10)), "all the file's records")
    End Sub

    <Test()> Public Sub UnaCuentaDelDeudorSinVeinteDigitosSeRechaza()
        Using Expertis.TestSupport.TestSession.EnterCall()
            AdminData.Execute("UPDATE tbClienteBanco SET NCuenta = '12345' WHERE IDClienteBanco = 95801", ExecuteCommand.ExecuteNonQuery, False)
        End Using
        Try
            Dim ex As Exception = Assert.Catch(Sub() Fichero())
            StringAssert.Contains("20 digitos", ex.Message)
        Finally
            Using Expertis.TestSupport.TestSession.EnterCall()
                AdminData.Execute("UPDATE tbClienteBanco SET NCuenta = '0000012345' WHERE IDClienteBanco = 95801", ExecuteCommand.ExecuteNonQuery, False)
            End Using
        End Try
    End Sub

    ' The payment remittance 95802's confirming file, in the format BCONF's TipoConfirming names.
    Private Shared Function Confirming(ByVal datos As DataFicheros) As List(Of String)
        Using Expertis.TestSupport.TestSession.EnterCall()
            AdminData.Execute(String.Format("INSERT INTO xNumericCheck (IdProcess, IdEnlace) VALUES ('{0}', 958021), ('{0}', 958022)", datos.IDProcess), ExecuteCommand.ExecuteNonQuery, False)
        End Using
        Dim dt As DataTable
        Try
            dt = ExpertisApp.ExecuteTask(Of DataFicheros, DataTable)(AddressOf FicheroConfirming.GenerarFicheroConfirming, datos)
        Finally
            Using Expertis.TestSupport.TestSession.EnterCall()
                AdminData.Execute(String.Format("DELETE FROM xNumericCheck WHERE IdProcess = '{0}'", datos.IDProcess), ExecuteCommand.ExecuteNonQuery, False)
            End Using
        End Try
        Return (From r As DataRow In dt.Rows Select CStr(r("Linea"))).ToList()
    End Function

    ' Sabadell's format (TipoConfirming 6, a numeric customer code): each payment's record 2 carries its amount in cents and
    ' then its sign, as the trailer its total.
    <Test()> Public Sub ElConfirmingSabadellLlevaElSignoDeCadaImporte()
        Dim datos As New DataFicheros With {.IDProcess = Guid.NewGuid, .IDBancoPropio = "BCONF",
                                            .TipoConfirming = Cyrinex.Expertis.Business.BusinessEnum.enumFichRemesaPago.ConfirmingFraPorVencer}
        Using Expertis.TestSupport.TestSession.EnterCall()
            AdminData.Execute("UPDATE tbMaestroBancoPropio SET TipoConfirming = '6', IDClienteConfirmingProntoPago = '123' WHERE IDBancoPropio = 'BCONF'", ExecuteCommand.ExecuteNonQuery, False)
        End Using
        Dim lineas As List(Of String)
        Try
            lineas = Confirming(datos)
        Finally
            Using Expertis.TestSupport.TestSession.EnterCall()
                AdminData.Execute("UPDATE tbMaestroBancoPropio SET TipoConfirming = '0', IDClienteConfirmingProntoPago = 'CONF000123' WHERE IDBancoPropio = 'BCONF'", ExecuteCommand.ExecuteNonQuery, False)
            End Using
        End Try
        Dim importes = (From l In lineas Where l.StartsWith("2") Select l.Substring(66, 15)).ToList()
        CollectionAssert.AreEquivalent({"00000000121050+", "00000000030000+"}, importes)
        ' The trailer: the remittance's total and its sign.
        Assert.AreEqual("00000000151050+", lineas.Last().Substring(17, 15))
    End Sub

    ' The confirming file of a payment remittance through 076's dispatcher: the own bank BCONF asks
    ' for the standard format (TipoConfirming 0). Records of 249 positions: the header, the ordering
    ' party, records 3 to 6 for each payment and the closing count and total in cents.
    <Test()> Public Sub ElConfirmingSaleEnElFormatoDelBancoPropio()
        Dim datos As New DataFicheros With {.IDProcess = Guid.NewGuid, .IDBancoPropio = "BCONF",
                                            .TipoConfirming = Cyrinex.Expertis.Business.BusinessEnum.enumFichRemesaPago.ConfirmingFraPorVencer}
        Dim lineas As List(Of String) = Confirming(datos)
        Assert.AreEqual("12345634567", String.Concat(From l In lineas Select l(0)))
        For Each l As String In lineas
            Assert.AreEqual(249, l.Length, l)
        Next
        ' The header: the company, the remittance's date, the bank's confirming customer code, the
        ' currency, invoices due (1) and the remittance.
        Assert.AreEqual("Empresa", lineas(0).Substring(1, 50).TrimEnd())
        Assert.AreEqual("20240502", lineas(0).Substring(74, 8))
        Assert.AreEqual("CONF000123", lineas(0).Substring(82, 20).TrimEnd())
        Assert.AreEqual("EUR1", lineas(0).Substring(136, 4))
        Assert.AreEqual("95802", lineas(0).Substring(140, 30).TrimEnd())
        ' Each payment: the beneficiary and its tax id, then the invoice (its symbols dropped), the sign,
        ' the amount in cents and the invoice's and due dates.
        Assert.AreEqual("Suministros Confirming SL", lineas(2).Substring(1, 70).TrimEnd())
        Assert.AreEqual("B87654321", lineas(2).Substring(71, 20).TrimEnd())
        Dim importes = (From l In lineas Where l.StartsWith("6") Select l.Substring(1, 52)).ToList()
        CollectionAssert.AreEquivalent({"FC761               +0000000001210502024041020240610",
                                        "FC762               +0000000000300002024042020240620"}, importes)
        Assert.AreEqual("000000000002000000000151050", lineas.Last().Substring(1, 27))
    End Sub

End Class
