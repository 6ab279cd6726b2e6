' 073 Financiero, as the journal's screens reach it: the extract of the accounts (LEXTRAC, printed from the
' journal CIDIARIO through its dialog frmExtracto: sp_RptExtractoDiarioContable), and the automatic
' reconciliation (MNTOCONBAN) of the seeded charge of a collection returned out of a remittance and of a
' remittance's credit (db/app/seed/56_073_CSB43Devoluciones.sql: vCSB43CobrosDevolucionesRemesas, vCSB43CobrosRemesas).
<TestFixture()> Public Class Registro073Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    ' The bank account's extract of the year DIA24 from 2024-01-15: its opening balance, then entry 1's 1000 debit on top of it.
    <Test()> Public Sub ElExtractoDaElSaldoAnteriorYElDeCadaApunte()
        Dim ht As New Hashtable
        ht("Ejercicio") = "DIA24"
        Dim form As FormBase = Nothing
        Pantallas.SinMensajes(Sub() form = ExpertisApp.OpenForm("CIDIARIO", Nothing, ht, Nothing))
        ' The print command's LEXTRAC, its dialog given the dates and accepted as a user would.
        Dim print As Janus.Windows.UI.CommandBars.UICommand = Pantallas.Campo(Of Janus.Windows.UI.CommandBars.UICommand)(form, "Print")
        Dim cmd = print.Commands.Cast(Of Janus.Windows.UI.CommandBars.UICommand)().First(Function(c) TypeOf c.Tag Is ReportInfo AndAlso DirectCast(c.Tag, ReportInfo).Alias = "LEXTRAC")
        Dim hecho As Boolean
        Ayudas.Responder(Sub() cmd.PerformClick(), Function(t) DialogResult.OK,
                         Sub(f)
                             Dim ext = TryCast(f, Cyrinex.Expertis.Application.ERP.DiarioContable.frmExtracto)
                             If ext Is Nothing OrElse hecho Then Return
                             hecho = True
                             ext.fwiFechaDesde.Value = #1/15/2024#
                             ext.fwiFechaHasta.Value = #1/31/2024#
                             ext.BeginInvoke(New System.Action(Sub() ext.cmbImprimir.PerformClick()))
                         End Sub)
        Dim filas() As DataRow = Ayudas.Informe().Select("IDCContable = '572000001'", "ID")
        Assert.AreEqual("Saldo anterior", filas(0)("DescApunte"))
        Dim venta As DataRow = filas.First(Function(r) r("NAsiento").Equals(1))
        Assert.AreEqual(1000, venta("Debe"))
        Assert.AreEqual(CDbl(filas(0)("Saldo")) + 1000, venta("Saldo"))
    End Sub

    ' The pending charge 230003 (75.50) is the return of the collection 230001 of remittance 230001.
    <Test()> Public Sub LaConciliacionAutomaticaLigaLaDevolucionASuCobroYSuRemesa()
        Dim m As DataRow = Conciliar(230003)
        Assert.AreEqual({230001, 230001, True}, {m("IDCobro"), m("IDRemesa"), m("Procesado")})
    End Sub

    ' The pending credit 230004 (200.25) is the sum of remittance 230002's collections (vCSB43CobrosRemesas).
    <Test()> Public Sub LaConciliacionAutomaticaLigaElAbonoASuRemesa()
        Dim m As DataRow = Conciliar(230004)
        Assert.AreEqual({230002, True}, {m("IDRemesa"), m("Procesado")})
    End Sub

    ' MNTOCONBAN on the seeded statement, the movement checked, "Conciliación Automática"; the movement as saved, then put back.
    Private Function Conciliar(ByVal id As Integer) As DataRow
        Dim bo As New CSB43Movimientos
        Try
            ConciliacionBancariaTests.ConciliarAutomaticamente(id)
            Return bo.SelOnPrimaryKey(id).Rows(0)
        Finally
            Dim dt As DataTable = bo.SelOnPrimaryKey(id)
            dt.Rows(0)("Procesado") = False
            dt.Rows(0)("IDCobro") = DBNull.Value
            dt.Rows(0)("IDRemesa") = DBNull.Value
            bo.Update(dt)
        End Try
    End Function

End Class
