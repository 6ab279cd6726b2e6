' Edits the times, cycle, overlap, supplier and cost values of one order route operation in a
' dialog. On load, the form reads the row whose key the caller put in OrdenRuta into DtRuta,
' copies it into the controls, and uses TipoOperacion to show either the internal time controls or
' the supplier, cost and PlazoSub controls. Control events write each edit straight back into row
' 0 of DtRuta and recompute CantidadTiempo and CantidadTiempo100 from the execution time, the two
' time units and Rendimiento. BlnInitVar mutes most write-backs while loading, and BlnCambio stops
' handlers from re-entering one another when they set controls themselves. OK passes the whole
' table to OrdenRuta.Update and then asks for the order's schedule to be recalculated. Option
' Compare Text makes string comparisons such as the supplier check case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero

Public Class FrmTiemposOperaciones
    Inherits Cyrinex.Expertis.Engine.UI.FormBase
    ''' <summary>
    ''' Fiscal year code. CargaFormulario fills it from today's date only when the caller left it
    ''' empty, and AdvCContable uses it to filter accounts.
    ''' </summary>
    Private StrEjerAct As String
    Private LngIDOrdenRuta As Long
    ''' <summary>
    ''' Last factor computed by FactorTiempo. It is shared between handlers, so when a unit is
    ''' missing NtbTiempoEjecUnit_ValueChanged reuses whatever value an earlier call left here.
    ''' </summary>
    Private DblFactorTiempo As Double
    ''' <summary>
    ''' Re-entrancy guard. It is set while a handler assigns control values itself, so the guarded
    ''' ValueChanged/Validated handlers fired by those assignments do nothing.
    ''' </summary>
    Private BlnCambio As Boolean
    ''' <summary>
    ''' True only while CargaFormulario copies the row into the controls, so the guarded handlers do
    ''' not write the loaded values back.
    ''' </summary>
    Private BlnInitVar As Boolean
    ''' <summary>
    ''' Single-row table edited in place by every handler (always Rows(0)) and handed whole to
    ''' OrdenRuta.Update on OK.
    ''' </summary>
    Private DtRuta As DataTable
    Private MStrIDArticulo As String
    Private MIDRutaOP As Integer
    Private MCantidad As Double
    Private MIDCentro As String

    ''' <summary>
    ''' Primary key of the route row. It must be set before the form loads, because the Load handler
    ''' reads it.
    ''' </summary>
    Property OrdenRuta() As Long
        Get
            Return LngIDOrdenRuta
        End Get
        Set(ByVal Value As Long)
            LngIDOrdenRuta = Value
        End Set
    End Property
    WriteOnly Property IDArticulo() As String
        Set(ByVal Value As String)
            MStrIDArticulo = Value
        End Set
    End Property
    ''' <summary>
    ''' IDRutaOP, Cantidad and IDCentro are only read by LoadPrecioProveedor, and an empty one makes
    ''' it skip the price lookup.
    ''' </summary>
    WriteOnly Property IDRutaOP() As Integer
        Set(ByVal Value As Integer)
            MIDRutaOP = Value
        End Set
    End Property
    WriteOnly Property Cantidad() As Double
        Set(ByVal Value As Double)
            MCantidad = Value
        End Set
    End Property
    WriteOnly Property IDCentro() As String
        Set(ByVal Value As String)
            MIDCentro = Value
        End Set
    End Property

    Private Sub CargaFormulario()
        Dim Ruta As New OrdenRuta
        Dim EjerAct As New EjercicioContable
        ' The default fiscal year for today's date is fetched only if none was supplied, and it
        ' later limits the account search.
        If Length(StrEjerAct) = 0 Then StrEjerAct = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Today.Date)

        DtRuta = Ruta.SelOnPrimaryKey(LngIDOrdenRuta)
        If DtRuta IsNot Nothing AndAlso DtRuta.Rows.Count > 0 Then
            BlnInitVar = True

            ' Internal operations get the time, cycle and Rendimiento controls with four unit
            ' combos bound. Any other type gets the supplier, cost and PlazoSub controls, and only
            ' the PlazoSub unit combo is bound.
            If DtRuta.Rows(0).Item("TipoOperacion") = enumtrTipoOperacion.trInterno Then
                OcultaControles(True)
                LoadEnums()
            Else
                OcultaControles(False)
                CmbUDTiempoPlazo.DataSource = New EnumData("enumorTiempo")
            End If
            LblOperacion.Text = DtRuta.Rows(0).Item("IdOperacion") & "      " & DtRuta.Rows(0).Item("DescOperacion")
            CmbUdTiempoPrep.Value = CInt(DtRuta.Rows(0).Item("UDTiempoPrep"))
            NtbTiempoPrep.Value = DtRuta.Rows(0).Item("TiempoPrep")
            CmbUdTiempoEjec.Value = CInt(DtRuta.Rows(0).Item("UdTiempoEjec"))
            NtbTiempoEjecUnit.Value = DtRuta.Rows(0).Item("TiempoEjecUnit")

            CmbUdTiempo.Value = CInt(DtRuta.Rows(0).Item("UdTiempo"))
            NtbCantidadTiempo.Value = DtRuta.Rows(0).Item("CantidadTiempo")
            ' A Rendimiento of 0 becomes 100 in the row itself, so later divisions by it are safe
            ' and a save keeps 100.
            DtRuta.Rows(0).Item("Rendimiento") = IIf(DtRuta.Rows(0).Item("Rendimiento") = 0, 100, DtRuta.Rows(0).Item("Rendimiento"))
            If Length(CmbUdTiempo.Value) > 0 AndAlso Length(CmbUdTiempoEjec.Value) > 0 Then
                ' The factor converts between the two units, with arguments in Ejec-then-Tiempo
                ' order. For example, codes 1 and 2 give 1 × (1/60) = 1/60.
                DblFactorTiempo = FactorTiempo(CmbUdTiempoEjec.Value, CmbUdTiempo.Value)
            End If
            If DtRuta.Rows(0).Item("Rendimiento") = 0 Then DtRuta.Rows(0).Item("Rendimiento") = 100
            NtbRendimiento.Value = DtRuta.Rows(0).Item("Rendimiento")
            ' With no stored CantidadTiempo100, it is derived and written back to the row. For
            ' example, CantidadTiempo 8 at Rendimiento 80 gives 8 × 100 / 80 = 10.
            If Length(DtRuta.Rows(0).Item("CantidadTiempo100")) = 0 And DtRuta.Rows(0).Item("CantidadTiempo") <> 0 Then
                NtbCantidadTiempo100.Value = NtbCantidadTiempo.Value * 100 / DtRuta.Rows(0).Item("Rendimiento")
                DtRuta.Rows(0).Item("CantidadTiempo100") = NtbCantidadTiempo100.Value
            Else
                NtbCantidadTiempo100.Value = DtRuta.Rows(0).Item("CantidadTiempo100")
            End If

            NtbFactorHombre.Value = DtRuta.Rows(0).Item("FactorHombre")

            If Length(DtRuta.Rows(0).Item("IdProveedor")) > 0 Then
                AdvProveedor.Value = DtRuta.Rows(0).Item("IdProveedor")
                AdvProveedor.Text = DtRuta.Rows(0).Item("IdProveedor")
            End If
            NtbCosteOperacionE.Value = DtRuta.Rows(0).Item("CosteOperacionE")

            If Not IsDBNull(DtRuta.Rows(0).Item("IDCContable")) Then
                AdvCContable.Value = DtRuta.Rows(0).Item("IDCContable")
                AdvCContable.Text = DtRuta.Rows(0).Item("IDCContable")
            End If
            If Length(DtRuta.Rows(0).Item("IDUDProduccion")) > 0 Then
                CmbUDProduccion.Value = DtRuta.Rows(0).Item("IDUDProduccion")
            End If
            If Length(DtRuta.Rows(0).Item("FactorProduccion")) > 0 Then
                NtbFactorProduccion.Value = DtRuta.Rows(0).Item("FactorProduccion")
            Else
                NtbFactorProduccion.Value = 0
            End If
            ChkCiclo.Checked = DtRuta.Rows(0).Item("Ciclo")
            CmbUdTiempo.Value = DtRuta.Rows(0).Item("UdTiempo")
            NtbTiempoCiclo.Value = DtRuta.Rows(0).Item("TiempoCiclo")
            CmbUDTiempoCiclo.Value = DtRuta.Rows(0).Item("UDTiempoCiclo")
            NtbSolapePor.Value = DtRuta.Rows(0).Item("SolapePor")
            NtbLoteSolape.Value = DtRuta.Rows(0).Item("SolapeLote")
            NtbLoteCiclo.Value = DtRuta.Rows(0).Item("LoteCiclo")
            NtbPlazoSub.Value = DtRuta.Rows(0).Item("PlazoSub")
            CmbUDTiempoPlazo.Value = DtRuta.Rows(0).Item("UDTiempoPlazo")
            BlnInitVar = False
        End If
        ' Runs even when no row was found, so the enabled state always matches the check box.
        ActivaDesactivaCampos(ChkCiclo.Checked)
    End Sub

    Private Sub LoadEnums()
        CmbUdTiempoPrep.DataSource = New EnumData("enumorTiempo")
        CmbUdTiempoEjec.DataSource = New EnumData("enumorTiempo")
        CmbUdTiempo.DataSource = New EnumData("enumorTiempo")
        CmbUDTiempoCiclo.DataSource = New EnumData("enumorTiempo")
    End Sub

    ''' <summary>
    ''' True shows the time, cycle and Rendimiento controls and hides the supplier, account, cost
    ''' and PlazoSub ones. False does the reverse.
    ''' </summary>
    Private Sub OcultaControles(ByVal blnOcultar As Boolean)

        ' Visible/invisible controles
        LblUDTiempoPrep.Visible = blnOcultar
        CmbUdTiempoPrep.Visible = blnOcultar
        LblTiempoPrep.Visible = blnOcultar
        NtbTiempoPrep.Visible = blnOcultar
        LblUDTiempoEjec.Visible = blnOcultar
        CmbUdTiempoEjec.Visible = blnOcultar
        LblTiempoEjecUnit.Visible = blnOcultar
        NtbTiempoEjecUnit.Visible = blnOcultar
        LblUDTiempo.Visible = blnOcultar
        CmbUdTiempo.Visible = blnOcultar
        LblCantidadTiempo.Visible = blnOcultar
        NtbCantidadTiempo100.Visible = blnOcultar
        LblCantidadTiempo100.Visible = blnOcultar
        NtbCantidadTiempo.Visible = blnOcultar
        LblFactorHombre.Visible = blnOcultar
        NtbFactorHombre.Visible = blnOcultar

        LblIDProveedor.Visible = Not blnOcultar
        AdvProveedor.Visible = Not blnOcultar
        LblIDCContable.Visible = Not blnOcultar
        AdvCContable.Visible = Not blnOcultar
        ulbDescProveedor.Visible = Not blnOcultar
        LblCosteOperacionE.Visible = Not blnOcultar
        NtbCosteOperacionE.Visible = Not blnOcultar
        LblPlazoSub.Visible = Not blnOcultar
        NtbPlazoSub.Visible = Not blnOcultar
        LblUDTiempoPlazo.Visible = Not blnOcultar
        CmbUDTiempoPlazo.Visible = Not blnOcultar
        NtbCosteOperacionE.Visible = Not blnOcultar
        NtbPlazoSub.Visible = Not blnOcultar
        CmbUDTiempoPlazo.Visible = Not blnOcultar

        ChkCiclo.Visible = blnOcultar
        CmbUdTiempo.Visible = blnOcultar
        LblTiempoCiclo.Visible = blnOcultar
        NtbTiempoCiclo.Visible = blnOcultar
        LblUDTiempoCiclo.Visible = blnOcultar
        CmbUDTiempoCiclo.Visible = blnOcultar
        LblLoteCiclo.Visible = blnOcultar
        NtbLoteCiclo.Visible = blnOcultar

        lblRendimiento.Visible = blnOcultar
        NtbRendimiento.Visible = blnOcultar
    End Sub

    ''' <summary>
    ''' A cycle-based operation disables the per-unit preparation and execution times and their
    ''' units and enables the cycle time, unit and lot. The TabStop settings keep focus off the
    ''' disabled boxes.
    ''' </summary>
    Private Sub ActivaDesactivaCampos(ByVal BlnCiclo As Boolean)

        NtbTiempoPrep.Enabled = Not BlnCiclo
        NtbTiempoPrep.TabStop = Not BlnCiclo
        NtbTiempoEjecUnit.Enabled = Not BlnCiclo
        NtbTiempoEjecUnit.TabStop = Not BlnCiclo
        CmbUdTiempoPrep.Enabled = Not BlnCiclo
        CmbUdTiempoPrep.TabStop = Not BlnCiclo
        CmbUdTiempoEjec.Enabled = Not BlnCiclo
        CmbUdTiempoEjec.TabStop = Not BlnCiclo
        CmbUdTiempo.Enabled = Not BlnCiclo
        CmbUdTiempo.TabStop = Not BlnCiclo

        NtbTiempoCiclo.Enabled = BlnCiclo
        NtbTiempoCiclo.TabStop = BlnCiclo
        CmbUDTiempoCiclo.Enabled = BlnCiclo
        CmbUDTiempoCiclo.TabStop = BlnCiclo
        NtbLoteCiclo.Enabled = BlnCiclo
        NtbLoteCiclo.TabStop = BlnCiclo

    End Sub

    ''' <summary>
    ''' Returns base(UDTiempo1) / base(UDTiempo2), where codes 0 to 3 have base values 1/24, 1, 60
    ''' and 3600. So equal codes give 1, and FactorTiempo(2, 1) = 60 is the reciprocal of
    ''' FactorTiempo(1, 2) = 1/60.
    ''' </summary>
    Private Function FactorTiempo(ByVal UDTiempo1 As Long, ByVal UDTiempo2 As Long) As Double
        ' A first code outside 0 to 3 leaves the result at its default of 0, which makes the
        ' callers skip or zero the computed quantities.
        Select Case UDTiempo1
            Case 0 To 3
                Select Case UDTiempo1
                    Case 0
                        FactorTiempo = 1 / 24
                    Case 1
                        FactorTiempo = 1
                    Case 2
                        FactorTiempo = 60
                    Case 3
                        FactorTiempo = 3600
                End Select
        End Select

        ' A second code outside 0 to 3 leaves the first code's base value unchanged.
        Select Case UDTiempo2
            Case 0 To 3
                Select Case UDTiempo2
                    Case 0
                        FactorTiempo = FactorTiempo * 24
                    Case 1
                        FactorTiempo = FactorTiempo * 1
                    Case 2
                        FactorTiempo = FactorTiempo / 60
                    Case 3
                        FactorTiempo = FactorTiempo / 3600
                End Select
        End Select

        Return FactorTiempo
    End Function

    Private Sub FrmTiempoOperaciones_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CargaFormulario()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Dim BlnExiste As Boolean
        ' Only internal operations need all three time units. `Or` evaluates each Length call, and
        ' the warning blocks saving.
        If DtRuta.Rows(0).Item("TipoOperacion") = enumtrTipoOperacion.trInterno AndAlso _
            (Length(CmbUdTiempo.Value) = 0 Or Length(CmbUdTiempoEjec.Value) = 0 Or Length(CmbUdTiempoPrep.Value) = 0) Then

            BlnExiste = True
            ExpertisApp.GenerateMessage("La Ud. Tiempo Preparación, la Ud. Tiempo Ejecución y la Ud. Tiempo  son obligatorias.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        If Not BlnExiste Then
            Dim Oper As New OrdenRuta
            ' The row is saved before the order's schedule recalculation is requested for its
            ' IDOrden. Setting DialogResult then closes the dialog.
            Oper.Update(DtRuta)
            ExpertisApp.ExecuteTask(Of Integer)(AddressOf Cyrinex.Expertis.Business.Produccion.OrdenRuta.RecalcularProgramacionOrden, CInt(DtRuta.Rows(0).Item("IDOrden")))
            Me.DialogResult = DialogResult.OK
        End If
    End Sub


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' An emptied cycle unit is reset to Horas in both the row and the combo, so the two stay in
    ''' agreement.
    ''' </summary>
    Private Sub CmbUDTiempoCiclo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUDTiempoCiclo.Validated
        If Length(CmbUDTiempoCiclo.Value) > 0 Then
            DtRuta.Rows(0).Item("UDTiempoCiclo") = CLng(CmbUDTiempoCiclo.Value)
        Else
            DtRuta.Rows(0).Item("UDTiempoCiclo") = enumorTiempo.Horas
            CmbUDTiempoCiclo.Value = enumorTiempo.Horas
        End If
    End Sub

    ''' <summary>
    ''' Shared by six combos. Cancelling keeps focus on a combo whose text is not in its list, so
    ''' its Validated handler does not run with that text.
    ''' </summary>
    Private Sub CmbUDProduccion_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CmbUDTiempoCiclo.Validating, CmbUDProduccion.Validating, CmbUDTiempoPlazo.Validating, CmbUdTiempo.Validating, CmbUdTiempoEjec.Validating, CmbUdTiempoPrep.Validating
        If CType(sender, Cyrinex.Expertis.Engine.UI.ComboBox).NotInList Then
            ExpertisApp.GenerateMessage("No se ha seleccionado un elemento de la lista.|Por favor, escoja uno del listado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, vbCrLf)
            e.Cancel = True
        End If
    End Sub
    Private Sub CmbUDProduccion_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUDProduccion.Validated
        ' An empty production unit is stored as DBNull rather than an empty string.
        DtRuta.Rows(0).Item("IDUDProduccion") = IIf(Length(CmbUDProduccion.Value) > 0, CmbUDProduccion.Value, DBNull.Value)
    End Sub


    ''' <summary>
    ''' An empty UdTiempo falls back to the execution unit. The quantity is computed as 1 / (time ×
    ''' FactorTiempo(UdTiempo, UdTiempoEjec)). For example, 0.5 with codes 2 and 1 gives 1 / (0.5 ×
    ''' 60) = 1/30.
    ''' </summary>
    Private Sub CmbUdTiempo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUdTiempo.Validated
        If Not BlnInitVar AndAlso Not BlnCambio Then
            If Length(CmbUdTiempo.Value) > 0 Then
                DtRuta.Rows(0).Item("UDTiempo") = CmbUdTiempo.Value
            Else
                DtRuta.Rows(0).Item("UDTiempo") = CmbUdTiempoEjec.Value
            End If
            If Length(NtbTiempoEjecUnit.Value) > 0 Then
                Dim dblTiempo As Double = NtbTiempoEjecUnit.Value
                DtRuta.Rows(0).Item("TiempoEjecUnit") = dblTiempo
                If dblTiempo > 0 AndAlso Length(CmbUdTiempoEjec.Value) > 0 AndAlso Length(CmbUdTiempo.Value) > 0 Then
                    DblFactorTiempo = FactorTiempo(CmbUdTiempo.Value, CmbUdTiempoEjec.Value)
                    DtRuta.Rows(0).Item("CantidadTiempo") = (1 / (dblTiempo * DblFactorTiempo))
                    NtbCantidadTiempo.Value = DtRuta.Rows(0).Item("CantidadTiempo")

                    ' Rendimiento scales the 100% figure. For example, 1/30 at 80 gives 1/30 × 100
                    ' / 80 ≈ 0.0417. A non-positive Rendimiento makes it equal CantidadTiempo.
                    If NtbRendimiento.Value > 0 Then
                        DtRuta.Rows(0).Item("CantidadTiempo100") = (1 / (dblTiempo * DblFactorTiempo)) * (100 / NtbRendimiento.Value)
                    Else
                        DtRuta.Rows(0).Item("CantidadTiempo100") = (1 / (dblTiempo * DblFactorTiempo))
                    End If
                    NtbCantidadTiempo100.Value = DtRuta.Rows(0).Item("CantidadTiempo100")
                End If
            End If
        End If
    End Sub

    Private Sub CmbUdTiempoEjec_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUdTiempoEjec.Validated
        If Not BlnInitVar AndAlso Not BlnCambio Then
            ' Held for the whole handler, so setting NtbTiempoEjecUnit to 0 below does not fire
            ' its own recalculation.
            BlnCambio = True
            If Length(CmbUdTiempoEjec.Value) > 0 Then
                DtRuta.Rows(0).Item("UDTiempoEjec") = CmbUdTiempoEjec.Value
            Else
                ' Only the row gets Horas here, and the combo stays empty. So the unit check below
                ' fails and no quantity is recomputed.
                DtRuta.Rows(0).Item("UDTiempoEjec") = enumorTiempo.Horas
            End If
            If Length(NtbTiempoEjecUnit.Value) > 0 Then
                Dim dblTiempo As Double = NtbTiempoEjecUnit.Value
                DtRuta.Rows(0).Item("TiempoEjecUnit") = dblTiempo
                If dblTiempo > 0 AndAlso Length(CmbUdTiempoEjec.Value) > 0 AndAlso Length(CmbUdTiempo.Value) > 0 Then
                    DblFactorTiempo = FactorTiempo(CmbUdTiempo.Value, CmbUdTiempoEjec.Value)

                    DtRuta.Rows(0).Item("CantidadTiempo") = (1 / (dblTiempo * DblFactorTiempo))
                    NtbCantidadTiempo.Value = DtRuta.Rows(0).Item("CantidadTiempo")

                    If NtbRendimiento.Value > 0 Then
                        DtRuta.Rows(0).Item("CantidadTiempo100") = (1 / (dblTiempo * DblFactorTiempo)) * (100 / NtbRendimiento.Value)
                    Else
                        DtRuta.Rows(0).Item("CantidadTiempo100") = (1 / (dblTiempo * DblFactorTiempo))
                    End If
                    NtbCantidadTiempo100.Value = DtRuta.Rows(0).Item("CantidadTiempo100")
                End If
            Else
                ' An empty execution time is normalised to 0 in both the row and the box.
                DtRuta.Rows(0).Item("TiempoEjecUnit") = 0
                NtbTiempoEjecUnit.Value = 0
            End If
            BlnCambio = False
        End If
    End Sub

    Private Sub CmbUdTiempoPrep_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUdTiempoPrep.Validated
        ' An empty unit is stored as Horas. This handler and the PlazoSub one below have no flag
        ' guard because they fire only on validation, not while loading.
        DtRuta.Rows(0).Item("UDTiempoPrep") = IIf(Length(CmbUdTiempoPrep.Value) > 0, CDbl(CmbUdTiempoPrep.Value), enumorTiempo.Horas)
    End Sub

    Private Sub CmbUDTiempoPlazo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUDTiempoPlazo.Validated
        DtRuta.Rows(0).Item("UDTiempoPlazo") = IIf(Length(CmbUDTiempoPlazo.Value) > 0, CDbl(CmbUDTiempoPlazo.Value), enumorTiempo.Horas)
    End Sub

    Private Sub NtbFactorProduccion_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbFactorProduccion.ValueChanged
        If Not BlnInitVar AndAlso Not BlnCambio Then
            ' These guarded handlers store an empty box as 0, so the row never holds DBNull for
            ' these numeric columns.
            DtRuta.Rows(0).Item("FactorProduccion") = IIf(Length(NtbFactorProduccion.Value) > 0, CDbl(NtbFactorProduccion.Value), 0)
        End If
    End Sub
    Private Sub NtbPlazoSub_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbPlazoSub.ValueChanged
        If Not BlnInitVar AndAlso Not BlnCambio Then
            DtRuta.Rows(0).Item("PlazoSub") = IIf(Length(NtbPlazoSub.Value) > 0, CDbl(NtbPlazoSub.Value), 0)
        End If
    End Sub

    Private Sub NtbSolapePor_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbSolapePor.ValueChanged
        If Not BlnInitVar AndAlso Not BlnCambio Then
            DtRuta.Rows(0).Item("SolapePor") = IIf(Length(NtbSolapePor.Value) > 0, CDbl(NtbSolapePor.Value), 0)
        End If
    End Sub
    Private Sub NtbLoteSolape_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbLoteSolape.ValueChanged
        If Not BlnInitVar AndAlso Not BlnCambio Then
            DtRuta.Rows(0).Item("SolapeLote") = IIf(Length(NtbLoteSolape.Value) > 0, CDbl(NtbLoteSolape.Value), 0)
        End If
    End Sub
    ''' <summary>
    ''' Unguarded, so this runs during loading too. Only a positive Rendimiento is stored, after
    ''' xRound to 2 decimals.
    ''' </summary>
    Private Sub NtbRendimiento_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbRendimiento.ValueChanged
        If NtbRendimiento.Value > 0 Then
            DtRuta.Rows(0).Item("Rendimiento") = xRound(CDbl(NtbRendimiento.Value), 2)
        End If

        ' CantidadTiempo100 = CantidadTiempo × 100 / Rendimiento. For example, 12 at 80 gives 15.
        ' `And` evaluates all three conditions.
        If NtbCantidadTiempo.Value > 0 And Not Len(NtbCantidadTiempo.Value) = 0 And NtbRendimiento.Value > 0 Then
            Dim CantidadTiempo100 As Double = CDbl((NtbCantidadTiempo.Value * 100) / NtbRendimiento.Value)
            NtbCantidadTiempo100.Value = CantidadTiempo100
            DtRuta.Rows(0).Item("CantidadTiempo100") = CantidadTiempo100
        End If
    End Sub
    Private Sub NtbLoteCiclo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbLoteCiclo.ValueChanged
        If Not BlnInitVar AndAlso Not BlnCambio Then
            DtRuta.Rows(0).Item("LoteCiclo") = IIf(Length(NtbLoteCiclo.Value) > 0, CDbl(NtbLoteCiclo.Value), 0)
        End If
    End Sub
    Private Sub NtbTiempoCiclo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbTiempoCiclo.ValueChanged
        If Not BlnInitVar AndAlso Not BlnCambio Then
            DtRuta.Rows(0).Item("TiempoCiclo") = IIf(Length(NtbTiempoCiclo.Value) > 0, CDbl(NtbTiempoCiclo.Value), 0)
        End If
    End Sub

    ''' <summary>
    ''' Unguarded, so a price set by LoadPrecioProveedor reaches the row through this handler.
    ''' </summary>
    Private Sub NtbCosteOperacionE_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbCosteOperacionE.ValueChanged
        DtRuta.Rows(0).Item("CosteOperacionE") = IIf(Length(NtbCosteOperacionE.Value) > 0, CDbl(NtbCosteOperacionE.Value), 0)
    End Sub

    Private Sub NtbTiempoPrep_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NtbTiempoPrep.ValueChanged
        If Not BlnInitVar AndAlso Not BlnCambio Then
            DtRuta.Rows(0).Item("TiempoPrep") = IIf(Length(NtbTiempoPrep.Value) > 0, CDbl(NtbTiempoPrep.Value), 0)
        End If
    End Sub
    ''' <summary>
    ''' Uses FactorTiempo(UdTiempoEjec, UdTiempo) with division, which is the reciprocal form of the
    ''' Validated handlers' 1 / (time × factor) and gives the same result.
    ''' </summary>
    Private Sub NtbTiempoEjecUnit_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NtbTiempoEjecUnit.ValueChanged
        If Not BlnInitVar AndAlso Not BlnCambio Then
            If Length(CmbUdTiempo.Value) > 0 AndAlso Length(CmbUdTiempoEjec.Value) > 0 Then
                DblFactorTiempo = FactorTiempo(CmbUdTiempoEjec.Value, CmbUdTiempo.Value)
            End If

            BlnCambio = True
            If Length(NtbTiempoEjecUnit.Value) = 0 Then
                NtbTiempoEjecUnit.Value = 0
            End If
            DtRuta.Rows(0).Item("TiempoEjecUnit") = CDbl(NtbTiempoEjecUnit.Value)
            ' For example, a factor of 60 and a time of 4 give CantidadTiempo 15, or 20 at
            ' Rendimiento 75. A zero factor or non-positive time resets the time to 0 instead.
            If DblFactorTiempo > 0 And NtbTiempoEjecUnit.Value > 0 And Length(NtbTiempoEjecUnit.Value) > 0 Then

                If NtbRendimiento.Value > 0 Then
                    DtRuta.Rows(0).Item("CantidadTiempo100") = (DblFactorTiempo / NtbTiempoEjecUnit.Value * 100) / NtbRendimiento.Value
                Else
                    DtRuta.Rows(0).Item("CantidadTiempo100") = (DblFactorTiempo / NtbTiempoEjecUnit.Value)
                End If
                NtbCantidadTiempo100.Value = DtRuta.Rows(0).Item("CantidadTiempo100")
                DtRuta.Rows(0).Item("CantidadTiempo") = (DblFactorTiempo / NtbTiempoEjecUnit.Value)
                NtbCantidadTiempo.Value = DtRuta.Rows(0).Item("CantidadTiempo")
            Else
                NtbTiempoEjecUnit.Value = 0
                DtRuta.Rows(0).Item("TiempoEjecUnit") = 0
            End If
            BlnCambio = False
        End If
    End Sub
    Private Sub NtbFactorHombre_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NtbFactorHombre.ValueChanged
        If Not BlnInitVar AndAlso Not BlnCambio Then
            DtRuta.Rows(0).Item("FactorHombre") = IIf(Length(NtbFactorHombre.Value) > 0, CDbl(NtbFactorHombre.Value), 0)
        End If
    End Sub

    ''' <summary>
    ''' Unguarded, so it also fires during loading. It stores the flag and switches which time
    ''' fields can be edited.
    ''' </summary>
    Private Sub ChkCiclo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkCiclo.CheckedChanged
        DtRuta.Rows(0).Item("Ciclo") = ChkCiclo.Checked
        ActivaDesactivaCampos(ChkCiclo.Checked)
    End Sub

    ''' <summary>
    ''' Without a known fiscal year, the account search runs with no year filter.
    ''' </summary>
    Private Sub AdvCContable_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvCContable.SetPredefinedFilter
        If Length(StrEjerAct) > 0 Then
            e.Filter.Add(New FilterItem("IdEjercicio", FilterOperator.Equal, StrEjerAct))
        End If
    End Sub

    Private Sub AdvCContable_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvCContable.Leave
        ' The text is stored as typed, so an emptied box stores an empty string.
        DtRuta.Rows(0).Item("IDCContable") = AdvCContable.Text
    End Sub

    Private Sub AdvProveedor_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvProveedor.Leave
        If Length(DtRuta.Rows(0).Item("IdProveedor")) > 0 AndAlso DtRuta.Rows(0).Item("IdProveedor") <> AdvProveedor.Text Then
            LoadPrecioProveedor()
        End If
        DtRuta.Rows(0).Item("IdProveedor") = AdvProveedor.Text
    End Sub

    ''' <summary>
    ''' Needs IDRutaOP, IDCentro and Cantidad from the caller, and the lookup is skipped when any of
    ''' them is empty. Price breaks apply from QDesde up. The returned row with the highest QDesde
    ''' at or below the quantity is used, and no match sets the cost to 0.
    ''' </summary>
    Private Sub LoadPrecioProveedor()
        ' Requires the supplier and all three caller-set values. If any is empty, the cost box is
        ' left untouched.
        If Length(AdvProveedor.Value) > 0 AndAlso Length(MIDRutaOP) > 0 AndAlso Length(MIDCentro) > 0 AndAlso Length(MCantidad) > 0 Then
            Dim Fltr As New Filter
            Fltr.Add("IDRutaOP", FilterOperator.Equal, MIDRutaOP)
            Fltr.Add("IDCentro", FilterOperator.Equal, MIDCentro)
            Fltr.Add("QDesde", FilterOperator.LessThanOrEqual, MCantidad)
            Fltr.Add("IDProveedor", FilterOperator.Equal, AdvProveedor.Text)
            ' For example, with price breaks at QDesde 1, 50 and 100 and Cantidad 70, the rows for
            ' 1 and 50 are returned. Sorting descending picks 50's PrecioA.
            Dim dtPrecio As DataTable = (New RutaProveedorLinea()).Filter(Fltr, Nothing, Nothing)
            If Not dtPrecio Is Nothing AndAlso dtPrecio.Rows.Count > 0 Then
                NtbCosteOperacionE.Value = dtPrecio.Select("", "QDesde DESC")(0)("PrecioA")
            Else
                NtbCosteOperacionE.Value = 0
            End If
        End If
    End Sub

End Class
