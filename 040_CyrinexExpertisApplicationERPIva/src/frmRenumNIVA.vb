' Renumbers the VAT invoice numbers of purchase invoices for a chosen declaration year and
' declaration number, with string comparisons in this file case-insensitive. On load it fills the
' year and declaration combos with -1 as both arguments, binds the invoice counters of
' FacturaCompraCabecera and hides the info frames. Leaving the year combo reloads both lists for
' that year and shows its first invoice number and highest existing NFacturaIva. Accept validates
' the inputs and hands the work to FacturaCompraCabecera.RenumerarNFacturaIVA.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI.ExpertisApp
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio

Public Class frmRenumNIVA

#Region " Windows Form Designer generated code "
    Private Sub frmRenumNIVA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            ' -1 is the same fallback cboAñoDecl_Leave passes through Nz when a combo has no
            ' value.
            Me.CargarListas(-1, -1)
            Me.CargarContadores()
            Me.MostrarEtiqueta(False)
        End If
    End Sub
#End Region

    Private Sub CargarListas(ByVal AñoDeclaracion As Integer, ByVal NumDeclaracion As Integer)
        Dim Anios As DataTable = Nothing
        Dim NDeclaraciones As DataTable = Nothing
        ' Both tables are expected back through the arguments; one still Nothing leaves its combo
        ' bound to whatever it showed before.
        Call IvaCompraGeneral.ListasDeclaracion(AñoDeclaracion, Anios, NumDeclaracion, NDeclaraciones)
        If Not IsNothing(NDeclaraciones) Then
            NDeclaraciones.DefaultView.Sort = "Número"
            Me.cboNDecl.DataSource = NDeclaraciones.DefaultView
            Me.cboNDecl.DropDownList.RetrieveStructure()
            Me.cboNDecl.ValueMember = "Número"
            Me.cboNDecl.DisplayMember = "Número"
        End If
        If Not IsNothing(Anios) Then
            Anios.DefaultView.Sort = "Año"
            Me.cboAñoDecl.DataSource = Anios.DefaultView
            Me.cboAñoDecl.DropDownList.RetrieveStructure()
            Me.cboAñoDecl.ValueMember = "Año"
            Me.cboAñoDecl.DisplayMember = "Año"
        End If
    End Sub

    Private Sub CargarContadores()
        Dim odtTemp As DataTable
        Dim oflt As New Cyrinex.Expertis.Engine.Filter
        Dim ocount As EntidadContador
        ocount = New EntidadContador
        ' Only counters whose Entidad is FacturaCompraCabecera are offered, and the chosen one is
        ' passed on as the counter for the renumbering.
        oflt.Add(New Cyrinex.Expertis.Engine.StringFilterItem("Entidad", "FacturaCompraCabecera"))
        odtTemp = ocount.Filter(oflt, Nothing, Nothing)
        Me.cboContadorFact.DataSource = odtTemp
    End Sub

    Private Sub MostrarEtiqueta(ByVal blnVisible As Boolean)
        Me.FraEtiqueta.Visible = blnVisible
        Me.FraEtiqueta2.Visible = blnVisible
        Me.Refresh()
        ' The texts are only recomputed while lblPrimeraFact reports itself visible; otherwise
        ' both labels keep their previous text.
        If lblPrimeraFact.Visible Then
            If [Global].Length(Me.cboAñoDecl.Value) > 0 Then
                Dim odtFacturas As DataTable
                Dim oflt As New Cyrinex.Expertis.Engine.Filter

                oflt.Add(New Cyrinex.Expertis.Engine.NumberFilterItem("AñoDeclaracionIVA", Me.cboAñoDecl.Value))
                ' Sorting by NFactura makes row 0 the lowest invoice number of the declaration
                ' year.
                odtFacturas = New FacturaCompraCabecera().Filter(oflt, "NFactura", Nothing)

                If Not IsNothing(odtFacturas) AndAlso odtFacturas.Rows.Count > 0 Then
                    Me.lblPrimeraFact.Text = String.Format("La Primera Factura de Compra del Año {0} es la número {1}", Me.cboAñoDecl.Value, odtFacturas.Rows(0)("NFactura"))
                    ' Keeps only invoices that already have a VAT number, highest first, so
                    ' element 0 is the current maximum; with none, that label is cleared.
                    Dim odrConNumIva() As DataRow = odtFacturas.Select("NOT NFacturaIva IS NULL", "NFacturaIva DESC")
                    If odrConNumIva.Length > 0 Then
                        LblUltimoNFacturaIVA.Text = String.Format("El Último NumFacturaIVA del Año {0} es la número {1}", Me.cboAñoDecl.Value, odrConNumIva(0)("NFacturaIva"))
                    Else
                        LblUltimoNFacturaIVA.Text = String.Empty
                    End If
                Else
                    Me.lblPrimeraFact.Text = String.Empty
                    LblUltimoNFacturaIVA.Text = String.Empty
                End If
            Else
                Me.lblPrimeraFact.Text = String.Empty
                LblUltimoNFacturaIVA.Text = String.Empty
            End If
        End If
    End Sub

    Private Sub cboAñoDecl_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAñoDecl.Leave
        ' The lists are reloaded for the current year and declaration before the labels, so the
        ' declaration combo only offers numbers for the chosen year.
        Call CargarListas(CInt([Global].Nz(Me.cboAñoDecl.Value, -1)), CInt([Global].Nz(Me.cboNDecl.Value, -1)))

        'Mostrar el último número de la Factura correspondiente al  año de declaracion en saco.
        If [Global].Length(Me.cboAñoDecl.Value) > 0 Then
            Me.MostrarEtiqueta(True)
            Me.cboNDecl.Focus()
        Else
            Me.MostrarEtiqueta(False)
        End If
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' Checks run in order (required fields, then counter, then numeric), and only the first
        ' failing one shows its message.
        If [Global].Length(Me.cboAñoDecl.Value) > 0 AndAlso [Global].Length(Me.cboNDecl.Value) > 0 AndAlso _
            [Global].Length(Me.txtPrimerNum.Text) > 0 Then

            If [Global].Length(Me.cboContadorFact.Value) > 0 Then
                ' IsNumeric also accepts decimals, so "12.7" passes and CInt rounds it to 13,
                ' while "12.5" becomes 12 because CInt rounds halves to even.
                If IsNumeric(Me.cboAñoDecl.Value) AndAlso _
                    IsNumeric(Me.cboNDecl.Value) AndAlso IsNumeric(Me.txtPrimerNum.Text) Then
                    'Debemos renumerar las facturas
                    Me.Cursor = Cursors.WaitCursor
                    Try
                    Dim fcc As New FacturaCompraCabecera
                    ' optFechaNum.Checked is passed as a plain flag; how it changes the numbering
                    ' is decided inside RenumerarNFacturaIVA.
                    fcc.RenumerarNFacturaIVA(CInt(Me.cboAñoDecl.Value), CInt(Me.cboNDecl.Value), Me.optFechaNum.Checked, _
                                CInt(Me.txtPrimerNum.Text), CStr(Me.cboContadorFact.Value))
                    ' Reached only when the renumbering returns normally; if it throws, the form
                    ' stays open without a DialogResult, and Finally still restores the cursor.
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    Me.Close()
                    Finally
                    Me.Cursor = Cursors.Default
                    End Try
                Else
                    GenerateMessage("Los campos Año Declaración, Num. Declaración y Primer Nº de IVA " & _
                                                        "a renumerar deben ser numéricos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                GenerateMessage("Debe indicar el contador de Facturas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            GenerateMessage("Faltan campos obligatorios por informar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

End Class
