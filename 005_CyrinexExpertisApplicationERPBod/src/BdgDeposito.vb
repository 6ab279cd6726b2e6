' Edits a winery deposit record and its barrel layout. A child data item loads the deposit's wine
' rows by IDDeposito. Each navigation shows or hides the barrel frame and passes those wine IDs,
' with the deposit's ID and description, to BdgVinoOrigen1. Changing the disposition or filling
' redraws a barrel stack preview. Changing the disposition, base, height or top recomputes the
' barrel count. Form actions open other forms for the current IDActivo, or launch and list harvest
' costs for a wine in the deposit. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class BdgDeposito

    ''' <summary>
    ''' Holds the tbBdgDepositoVino rows of the current deposit. CurrentRecord reads their IDVino
    ''' column to tell BdgVinoOrigen1 which wines the deposit holds.
    ''' </summary>
    Private DepositoVino As NeededData

    Public Sub New()
        MyBase.New()
        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        ' As a child item joined IDDeposito to IDDeposito, its Data follows whichever deposit
        ' record is current.
        DepositoVino = New NeededData("tbBdgDepositoVino", RelationMode.Child, New String() {"IDDeposito"}, New String() {"IDDeposito"})
        Me.AddDataItem(DepositoVino)

        'Enums
        Me.TipoDeposito.DataSource = New EnumData(GetType(Business.Bodega.TipoDeposito))
        Me.NoEditableControls.Add(Me.IDDeposito)

        ' These three enum lists are built from the type's Name, while TipoDeposito above passes
        ' the Type itself.
        Disposicion.DataSource = New EnumData(GetType(Business.BusinessEnum.DiposicionBarrica).Name)
        Llenado.DataSource = New EnumData(GetType(Business.BusinessEnum.LlenadoBarrica).Name)
        Orientacion.DataSource = New EnumData(GetType(Business.BusinessEnum.OrientacionBarrica).Name)

        ' Navigated selects the same last-analysis tab again on every record change.
        BdgVinoOrigen1.tpUltAnalisis.Selected = True

    End Sub

    ''' <summary>
    ''' Does nothing when the current row has no IDActivo. An open PREVLAN form is closed first, so
    ''' it reopens with the new IDActivo parameter.
    ''' </summary>
    Private Sub AccionLanzamientoOTS()
        If [Global].Length(Me.CurrentRow("IDActivo")) > 0 Then
            If ExpertisApp.IsFormOpen("PREVLAN") Then ExpertisApp.CloseForm("PREVLAN")
            Dim htParams As New Hashtable
            htParams("IDActivo") = Me.CurrentRow("IDActivo")
            ExpertisApp.OpenForm("PREVLAN", Nothing, htParams, Nothing)
        End If
    End Sub

    Private Sub AccionResumenOTS()
        If [Global].Length(Me.CurrentRow("IDActivo")) > 0 Then
            If ExpertisApp.IsFormOpen("MNTOESTPRE") Then ExpertisApp.CloseForm("MNTOESTPRE")
            Dim htParams As New Hashtable
            htParams("IDActivo") = Me.CurrentRow("IDActivo")
            ExpertisApp.OpenForm("MNTOESTPRE", Nothing, htParams, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other OT actions, this one still opens CIActHora when there is no IDActivo: it
    ''' passes no parameters and does not close an existing instance.
    ''' </summary>
    Private Sub AccionAnalisisPeriodoActivo()
        If [Global].Length(Me.CurrentRow("IDActivo")) > 0 Then
            If ExpertisApp.IsFormOpen("CIActHora") Then ExpertisApp.CloseForm("CIActHora")
            Dim htParams As New Hashtable
            htParams("IDActivo") = Me.CurrentRow("IDActivo")
            ExpertisApp.OpenForm("CIActHora", Nothing, htParams, Nothing)
        Else
            ExpertisApp.OpenForm("CIActHora", Nothing, Nothing, Nothing)
        End If
    End Sub

    Private Sub AccionAnalisisPeriodoOT()
        If [Global].Length(Me.CurrentRow("IDActivo")) > 0 Then
            If ExpertisApp.IsFormOpen("MNTOGP") Then ExpertisApp.CloseForm("MNTOGP")
            Dim htParams As New Hashtable
            htParams("IDActivo") = Me.CurrentRow("IDActivo")
            ExpertisApp.OpenForm("MNTOGP", Nothing, htParams, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Called once from Load. The two separators split the actions into cost, OT and expense/hour
    ''' analysis groups.
    ''' </summary>
    Private Sub LoadFormActions()
        Me.FormActions.Add("Lanzar Coste de Elaboración", New ActionProcedure(AddressOf AccionCosteVendimia))
        Me.FormActions.Add("Ver Histórico del Coste de Elaboración", New ActionProcedure(AddressOf AccionVerCostesAsignados))
        AddSeparator()
        Me.FormActions.Add("Resumen OT's", New ActionProcedure(AddressOf AccionResumenOTS), ExpertisApp.GetIcon("xEstadisticaDetallada.ico", Nothing))
        Me.FormActions.Add("Lanzamiento OT's", New ActionProcedure(AddressOf AccionLanzamientoOTS), ExpertisApp.GetIcon("xPlanifPreventivo.ico", Nothing))
        AddSeparator()
        Me.FormActions.Add("Análisis Gastos/Horas por Periodo/Activo", New ActionProcedure(AddressOf AccionAnalisisPeriodoActivo), ExpertisApp.GetIcon("xEstadisticaDetallada.ico", Nothing))
        Me.FormActions.Add("Análisis Gastos/Horas por Periodo/OT", New ActionProcedure(AddressOf AccionAnalisisPeriodoOT), ExpertisApp.GetIcon("xEstadisticaDetallada.ico", Nothing))
    End Sub

    Private Sub BdgDeposito_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadFormActions()
    End Sub

    Private Sub BdgDeposito_Navigated(ByVal sender As Object, ByVal e As NavigatedEventArgs) Handles MyBase.Navigated
        BdgVinoOrigen1.tpUltAnalisis.Selected = True
        CurrentRecord()
    End Sub

    ''' <summary>
    ''' Refuses an empty deposit (Ocupacion of 0). It then finds the deposit's wine rows. With one
    ''' row it uses that IDVino. With several rows the user picks one in frmSelectVino, and a
    ''' cancelled pick leaves Guid.Empty, so nothing is launched. With no rows it returns without a
    ''' message.
    ''' </summary>
    Private Sub AccionCosteVendimia()
        If Me.Ocupacion.Value = 0 Then
            ExpertisApp.GenerateMessage("El depósito está vacío")
        Else
            Dim IDVino As Guid = Guid.Empty
            Dim DepVino As New Business.Bodega.BdgDepositoVino
            Dim f As New Engine.Filter
            f.Add(New StringFilterItem("IDDeposito", FilterOperator.Equal, Me.IDDeposito.Text))
            Dim dt As DataTable = DepVino.Filter(f, Nothing, Nothing)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                If dt.Rows.Count > 1 Then
                    Dim frm As New frmSelectVino
                    With frm
                        .Fecha = Now
                        .Deposito = Me.IDDeposito.Text
                        .FilterCriteria = New StringFilterItem("IDDeposito", Me.IDDeposito.Text)
                        If .ShowDialog() = DialogResult.OK Then IDVino = .Vino
                    End With
                Else
                    IDVino = CType(dt.Rows(0)("IDVino"), Guid)
                End If
                If Not IDVino.Equals(Guid.Empty) Then
                    Dim frmLanzar As New frmLanzarCosteVendimiaAgrup
                    With frmLanzar
                        .ShowDialog()
                        If Not .Cancel Then
                            ' The cost form's date, article, unit cost and harvest (converted to
                            ' String) are packed with the chosen wine into one structure for
                            ' CrearCosteVendimiaVino.
                            Dim StData As New Business.Bodega.BdgVinoMaterial.StCrearCosteVendimiaVino(.Fecha, .IDArticulo, .CosteUnitario, CStr(.Vendimia), IDVino)
                            ExpertisApp.ExecuteTask(Of Business.Bodega.BdgVinoMaterial.StCrearCosteVendimiaVino, Object)(AddressOf Business.Bodega.BdgVinoMaterial.CrearCosteVendimiaVino, StData)
                            ExpertisApp.GenerateMessage("Operación realizada con éxito.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        End If
                    End With
                End If
            End If
        End If
    End Sub

    Private Sub AccionVerCostesAsignados()
        Dim frm As New frmCosteVendimiaHist
        frm.IDDeposito = Me.IDDeposito.Text
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Without a current row, or when DepositoVino has no Data, IDVinos stays Nothing and is passed
    ''' as is. For example, three wine rows fill indices 0 to 2.
    ''' </summary>
    Private Sub CurrentRecord()
        Dim IDVinos() As Guid
        Dim i As Integer
        If Me.CurrentRow Is Nothing Then
            Me.frmBarricas.Visible = False
        Else
            ' The barrel frame shows only when TipoDeposito is non-null and equals Barrica.
            Me.frmBarricas.Visible = (Not Me.CurrentRow.IsNull("TipoDeposito") AndAlso Me.CurrentRow("TipoDeposito") = Business.Bodega.TipoDeposito.Barrica)
            If Not DepositoVino.Data Is Nothing Then
                ReDim IDVinos(DepositoVino.Data.Rows.Count - 1)
                For i = 0 To DepositoVino.Data.Rows.Count - 1
                    IDVinos(i) = CType(DepositoVino.Data.Rows(i)("IDVino"), Guid)
                Next
            End If
        End If
        BdgVinoOrigen1.SetIDVino(IDVinos, Nothing)
        If Me.CurrentRow Is Nothing Then
            BdgVinoOrigen1.IDDeposito = String.Empty
            BdgVinoOrigen1.DescDeposito = String.Empty
        Else
            ' Appending String.Empty turns a DBNull field into an empty string, because the VB &
            ' operator treats DBNull as empty.
            BdgVinoOrigen1.IDDeposito = Me.CurrentRow("IDDeposito") & String.Empty
            BdgVinoOrigen1.DescDeposito = Me.CurrentRow("DescDeposito") & String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Writes the combo value into the row only when the row has no type yet or the value differs.
    ''' Setting TipoDeposito.Value at the end may raise this event again, but by then the values
    ''' match, so nothing is rewritten.
    ''' </summary>
    Private Sub TipoDeposito_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TipoDeposito.ValueChanged
        If [Global].Length(Me.CurrentRow("TipoDeposito")) = 0 OrElse Me.TipoDeposito.Value <> Me.CurrentRow("TipoDeposito") Then
            Me.CurrentRow("TipoDeposito") = Me.TipoDeposito.Value
            Select Case Me.CurrentRow("TipoDeposito")
                ' Jaulon, Barrica and Botellero force MultiplesVinos on, and Deposito forces it
                ' off. Any other type leaves the checkbox as it was.
                Case Business.Bodega.TipoDeposito.Jaulon, Business.Bodega.TipoDeposito.Barrica, Business.Bodega.TipoDeposito.Botellero
                    Me.MultiplesVinos.Checked = True
                Case Business.Bodega.TipoDeposito.Deposito
                    Me.MultiplesVinos.Checked = False
            End Select
            Me.TipoDeposito.Value = Me.CurrentRow("TipoDeposito")
        End If
        ' The barrel and rack frames are toggled only when the combo holds a value. A null value
        ' leaves both frames as they were.
        If Not TypeOf Me.TipoDeposito.Value Is DBNull Then Me.frmBarricas.Visible = (Me.TipoDeposito.Value = Business.Bodega.TipoDeposito.Barrica)
        If Not TypeOf Me.TipoDeposito.Value Is DBNull Then Me.FraBotelleros.Visible = (Me.TipoDeposito.Value = Business.Bodega.TipoDeposito.Botellero)
    End Sub

    Private Sub RefreshBarrPanel(ByVal Dispscn As Object, ByVal Llnd As Object)
        ' The typed overload runs only when both values are non-null. Otherwise the preview is
        ' left unchanged.
        If Not IsDBNull(Dispscn) And Not IsDBNull(Llnd) Then RefreshBarrPanel(CType(Dispscn, Business.BusinessEnum.DiposicionBarrica), CType(Llnd, Business.BusinessEnum.LlenadoBarrica))
    End Sub

    ''' <summary>
    ''' Replaces the panel contents with a fresh preview. The preview always uses a base and height
    ''' of 3, whatever the form's Base and Altura fields hold, and is one pixel smaller than the
    ''' panel in each direction.
    ''' </summary>
    Private Sub RefreshBarrPanel(ByVal Dispscn As Business.BusinessEnum.DiposicionBarrica, ByVal Llnd As Business.BusinessEnum.LlenadoBarrica)
        BarrPnl.Controls.Clear()
        Dim Pila As New CtrlPilaBarricasDet
        Pila.Base = 3
        Pila.Altura = 3
        Pila.Disposicion = Dispscn
        Pila.Llenado = Llnd
        Pila.Width = BarrPnl.Width - 1
        Pila.Height = BarrPnl.Height - 1
        Pila.DisplayText = False
        BarrPnl.Controls.Add(Pila)
        CalcNBars()
    End Sub

    Private Sub Disposicion_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Disposicion.ValueChanged
        RefreshBarrPanel(Me.Disposicion.Value, Me.Llenado.Value)
    End Sub

    Private Sub Llenado_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Llenado.ValueChanged
        RefreshBarrPanel(Me.Disposicion.Value, Me.Llenado.Value)
    End Sub

    ''' <summary>
    ''' Recomputes only when disposition, base and height all have values; otherwise NBars keeps its
    ''' previous text. A null top (Cima) counts as 0.
    ''' </summary>
    Private Sub CalcNBars()
        If Not IsDBNull(Me.Disposicion.Value) And Not IsDBNull(Me.Base.Value) And Not IsDBNull(Me.Altura.Value) Then
            Me.NBars.Text = CStr(CtrlPilaBarricasDet.NBar(CType(Me.Disposicion.Value, Business.BusinessEnum.DiposicionBarrica), CInt(Me.Base.Value), CInt(Me.Altura.Value), CInt([Global].Nz(Me.Cima.Value, 0))))
        End If
    End Sub

    ''' <summary>
    ''' Base, height and top changes recompute the count without redrawing the preview.
    ''' </summary>
    Private Sub Altura_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Altura.ValueChanged
        CalcNBars()
    End Sub

    Private Sub Base_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Base.ValueChanged
        CalcNBars()
    End Sub

    Private Sub Cima_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cima.ValueChanged
        CalcNBars()
    End Sub

End Class
