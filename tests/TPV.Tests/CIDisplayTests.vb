' 172 CIDisplay: the grid-like control (CIControl) that the capacity load screen fills with rows,
' columns and the values of their cells, and paints.
<TestFixture()> Public Class CIDisplayTests

    <Test()> Public Sub ElControlColocaCadaValorEnSuFilaYColumnaYLosPinta()
        Using f As New System.Windows.Forms.Form With {.Width = 600, .Height = 400}
            Dim ctl As New CID.CIControl With {.Dock = System.Windows.Forms.DockStyle.Fill}
            f.Controls.Add(ctl)
            ctl.AddColumn(New CID.Column("2026/50", "2026 / 50"))
            ctl.AddColumn(New CID.Column("2026/51", "2026 / 51"))
            ctl.AddRow(New CID.Row("CEN1", "Centro de corte", Color.LightGreen, 1))
            ctl.AddRow(New CID.Row("CEN2", "Centro de montaje", Color.Red, 0))

            Dim item As CID.CellItem = ctl.AddItem(37.5, "2026/51", "CEN2", 0)
            Assert.AreSame(ctl.Columns(1), item.Column)
            Assert.AreSame(ctl.Rows(1), item.Row)
            Assert.AreEqual(1, CType(ctl.Rows(1), CID.Header).Index)
            Dim ex As Exception = Assert.Catch(Sub() ctl.AddItem(1, "2027/01", "CEN1", 0))
            StringAssert.Contains("No se encontró la columna", ex.Message)

            f.Show()
            ctl.CanPaint = True
            Using bmp As New Bitmap(600, 400)
                f.DrawToBitmap(bmp, New Rectangle(0, 0, 600, 400))
            End Using
            f.Close()
        End Using
    End Sub

End Class
