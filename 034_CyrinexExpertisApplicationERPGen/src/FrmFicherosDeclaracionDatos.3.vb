' Edits a declaration record passed in through DataFich: it loads that record by its ID, shows
' only the panels that fit its model, and sums the accrued quota boxes. Numeric boxes are shown at
' a smaller scale than they are stored, and the BlnAplicarFormat flag gates each rescaling.
' SaveData scales them up for UpdateChanges and then back down for display. In view mode the boxes
' and the accept button are disabled. Option Compare Text makes the string tests below ignore
' case, such as the model code and control names.
Option Compare Text

Imports Janus.Windows.UI.Tab
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class FrmFicherosDeclaracionDatos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Propiedades "

#Region " Namespace de funciones DataFich "

    ''' <summary>
    ''' Stores the record into MStData, which LoadData and ApplyModelRules read, so it has to be set
    ''' before either of them runs.
    ''' </summary>
    Public WriteOnly Property DataFich() As DataFichDeclaDatos
        Set(ByVal Value As DataFichDeclaDatos)
            MStData = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Only CheckExistsData reads this flag.
    ''' </summary>
    Public WriteOnly Property ModoVisualizar() As Boolean
        Set(ByVal Value As Boolean)
            MBlnVisualizar = Value
        End Set
    End Property

#End Region

#Region " Comprobaciones "

    Private Sub CheckExistsData()
        ' The search goes one level deep: boxes placed directly on a tab page, or inside a Panel
        ' or Frame on it. Boxes nested deeper stay enabled. When the flag is False nothing is
        ' re-enabled.
        If MBlnVisualizar Then
            For Each up As UITabPage In Tab1.TabPages
                For Each ctrl As Control In up.Controls
                    If TypeOf ctrl Is Panel OrElse _
                       TypeOf ctrl Is Frame Then
                        For Each oCtrl As Control In ctrl.Controls
                            If TypeOf oCtrl Is NumericTextBox Then
                                DirectCast(oCtrl, NumericTextBox).Enabled = False
                            End If
                        Next
                    Else
                        If TypeOf ctrl Is NumericTextBox Then
                            DirectCast(ctrl, NumericTextBox).Enabled = False
                        End If
                    End If
                Next
            Next
            btnAceptar.Enabled = False
        End If
    End Sub

#End Region

#Region " Funciones de UserForm "

    Private Sub LoadData()
        ' Fills the form by primary key with the record whose ID equals MStData.IDDeclaracion.
        GotoRecord(DataProviderActions.FillByPKey, New FilterItem("ID", FilterOperator.Equal, MStData.IDDeclaracion), Nothing)
    End Sub

    ''' <summary>
    ''' Dividing (the default) turns stored values into display values: numeric boxes by 100, and
    ''' the three percentage boxes by 1,000,000. For example, a stored 12345 shows as 123.45 and a
    ''' stored 250000 percentage shows as 0.25. Passing False multiplies back.
    ''' </summary>
    Private Sub FormatNumbers(Optional ByVal OperadorDividir As Boolean = True)
        ' The flag is cleared on every exit, so a second call without setting it again leaves the
        ' values alone instead of scaling them twice.
        If BlnAplicarFormat Then
            For Each up As UITabPage In Tab1.TabPages
                For Each Ctrl As Control In up.Controls
                    If TypeOf Ctrl Is Panel OrElse TypeOf Ctrl Is Frame Then
                        For Each oCtrl As Control In Ctrl.Controls
                            If TypeOf oCtrl Is NumericTextBox Then
                                If OperadorDividir Then
                                    DirectCast(oCtrl, NumericTextBox).Text = CDbl(DirectCast(oCtrl, NumericTextBox).Text) / 100
                                Else
                                    DirectCast(oCtrl, NumericTextBox).Text = CDbl(DirectCast(oCtrl, NumericTextBox).Text) * 100
                                End If
                            ElseIf TypeOf oCtrl Is TextBox Then
                                ' Only these three plain text boxes are rescaled. Other TextBoxes
                                ' keep their text.
                                If oCtrl.Name = "txtPorcentajeEst" OrElse _
                                   oCtrl.Name = "txtPorcentajeBiz" OrElse _
                                   oCtrl.Name = "txtPorcentajeGi" Then
                                    If OperadorDividir Then
                                        DirectCast(oCtrl, TextBox).Text = CDbl(Nz(DirectCast(oCtrl, TextBox).Text, 0)) / 1000000
                                    Else
                                        DirectCast(oCtrl, TextBox).Text = CDbl(Nz(DirectCast(oCtrl, TextBox).Text, 0)) * 1000000
                                    End If
                                End If
                            End If
                        Next
                    Else
                        If TypeOf Ctrl Is NumericTextBox Then
                            If OperadorDividir Then
                                DirectCast(Ctrl, NumericTextBox).Text = CDbl(DirectCast(Ctrl, NumericTextBox).Text) / 100
                            Else
                                DirectCast(Ctrl, NumericTextBox).Text = CDbl(DirectCast(Ctrl, NumericTextBox).Text) * 100
                            End If
                        ElseIf TypeOf Ctrl Is TextBox Then
                            If Ctrl.Name = "txtPorcentajeEst" OrElse _
                               Ctrl.Name = "txtPorcentajeBiz" OrElse _
                               Ctrl.Name = "txtPorcentajeGi" Then
                                If OperadorDividir Then
                                    DirectCast(Ctrl, TextBox).Text = CDbl(Nz(DirectCast(Ctrl, TextBox).Text, 0)) / 1000000
                                Else
                                    DirectCast(Ctrl, TextBox).Text = CDbl(Nz(DirectCast(Ctrl, TextBox).Text, 0)) * 1000000
                                End If
                            End If
                        End If
                    End If
                Next
            Next
        End If
        BlnAplicarFormat = False
    End Sub

    Private Sub SaveData()
        ' The flag must be set, or FormatNumbers skips the conversion and UpdateChanges would save
        ' the display-scaled values.
        BlnAplicarFormat = True
        FormatNumbers(False)
        Try
            UpdateChanges()
        Finally
            ' Returns the boxes to display units so a repeated save starts from the same values.
            BlnAplicarFormat = True
            FormatNumbers()
        End Try
    End Sub

    Private Sub ApplyModelRules()
        ' For model 303B the Bizkaia panels stay visible and the AEAT ones are hidden. Any other
        ' model keeps AEAT and hides Bizkaia, including its additional info tab. The Guipuzkoa
        ' panels are hidden in both cases.
        Select Case MStData.IDModelo
            Case "303B"
                PnlResumenAEAT.Visible = False
                PnlResumenGuipuzkoa.Visible = False
                PnlAttribGuipuzkoa.Visible = False
                PnlAttribAEAT.Visible = False
                PnlResulAEAT.Visible = False
                PnlResulGuipuzkoa.Visible = False
                PnlCuotasCompAEAT.Visible = False
                PnlCuotasCompGuipuzkoa.Visible = False
            Case Else
                PnlResumenBizkaia.Visible = False
                PnlResumenGuipuzkoa.Visible = False
                PnlAttribBizkaia.Visible = False
                PnlAttribGuipuzkoa.Visible = False
                PnlResulBizkaia.Visible = False
                PnlResulGuipuzkoa.Visible = False
                PnlCuotasCompBizkaia.Visible = False
                PnlCuotasCompGuipuzkoa.Visible = False
                UiInfAdicBizkaia.TabVisible = False
        End Select
    End Sub

    Private Sub CalcularTotalDevengada()
        Dim dblTotal As Double

        ' Only NumericTextBoxes inside Panels placed directly on UiIVADev and tagged
        ' CuotaDevengada count. A tagged box outside a panel is not summed.
        For Each ctrl As Control In UiIVADev.Controls
            If TypeOf ctrl Is Panel Then
                For Each cCtrl As Control In ctrl.Controls
                    If TypeOf cCtrl Is NumericTextBox AndAlso cCtrl.Tag = "CuotaDevengada" Then
                        dblTotal += DirectCast(cCtrl, NumericTextBox).Value
                    End If
                Next
            End If
        Next

        ntxtTotal.Value = dblTotal
        ' The difference is the new total minus ntxtDTotal. For example, 1500 against 1200 gives
        ' 300, and a higher ntxtDTotal gives a negative result.
        ntxtDDiferencia.Value = ntxtTotal.Value - ntxtDTotal.Value
    End Sub

#End Region

End Class
