' A user control that loads one IDCartillista/Vendimia record from the view
' frmBdgCartillistaVendimia and edits it. Its number boxes show red (T), white (B) and total
' figures for hectares, maximum, declared, delivered, extra and available. Three grids list the
' matching variety, finca and municipality rows. RefreshVendimia loads the data; DataManager must
' be set before it, because it binds the table's edit events. The boxes feed each other in a
' chain: validating a hectare box runs RefreshHa, which writes the maxima. Each TextChanged on a
' maximum or extra box then runs RefreshDisp, which works out available and the totals. When
' ChequearCupos is set, an edit-triggered refresh warns about quotas that have been exceeded.
Option Compare Text

Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis
Imports System.ComponentModel

Partial Public Class prvtCV : Inherits System.Windows.Forms.UserControl : Implements Engine.UI.INeedData

    ''' <summary>
    ''' Backing value of Custom; the setter also applies it to the hectare, maximum and extra boxes.
    ''' </summary>
    Private mblnCustom As Boolean
    Private mblnEnabled As Boolean
    Private mblnAllowAdd As Boolean
    ''' <summary>
    ''' The current key, stored by RefreshVendimia. The tab-change reload reuses it, and RefreshHa
    ''' uses mlngVendimia to find the harvest's yield factors.
    ''' </summary>
    Private mstrIDCartillista As String
    Private mlngVendimia As Integer
    ''' <summary>
    ''' Stored by the NCartilla setter and copied into the bound row; the getter returns it only
    ''' when it is positive.
    ''' </summary>
    Private mlngNCartilla As Integer

    ''' <summary>
    ''' The single row bound to every number box and to fwiNCartilla. RefreshVendimia replaces it on
    ''' each load that has a non-empty IDCartillista.
    ''' </summary>
    Public mdttCV As DataTable
    Private BPrimeraVez As Integer = 0 'Vamos a saber si es la primera vez que hago el load
    ''' <summary>
    ''' Supplied through the INeedData DataManager property. RefreshVendimia calls BindEditEvents on
    ''' it, so it must be set before the first load with a non-empty id.
    ''' </summary>
    Private mDataManager As IDataManager
    Private mUpdatedData As UpdatedData
    ''' <summary>
    ''' Set only through the write-only ChequearCupos property; it turns on the quota warnings in
    ''' RefreshVendimia.
    ''' </summary>
    Private MChequearCupos As Boolean = False
    ''' <summary>
    ''' True only while ClearVendimia zeroes the boxes, so the TextChanged handlers that fire during
    ''' the reset do not run RefreshDisp.
    ''' </summary>
    Private MBlnCleaning As Boolean = False

    Private Const EntityName As String = "BdgCartillistaVendimia"

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Any change to a maximum, including the values RefreshHa writes, recomputes available and the
    ''' totals.
    ''' </summary>
    Private Sub txtMaxT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaxT.TextChanged
        RefreshDisp()
    End Sub

    Private Sub txtMaxB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaxB.TextChanged
        RefreshDisp()
    End Sub

    ''' <summary>
    ''' Acts only when the text differs from the value captured on Enter, so tabbing through a box
    ''' leaves the hectares alone. A typed maximum replaces the one derived from hectares, so
    ''' RefreshMax zeroes the hectares.
    ''' </summary>
    Private Sub txtMax_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaxT.Validated, txtMaxB.Validated, txtMaxTot.Validated
        If CType(sender, Control).Text <> mstrMaxOnEnter Then RefreshMax()
    End Sub

    ''' <summary>
    ''' Text of whichever maximum box last got focus; txtMax_Validated compares against it.
    ''' </summary>
    Private mstrMaxOnEnter As String

    Private Sub txtMax_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaxT.Enter, txtMaxB.Enter, txtMaxTot.Enter
        mstrMaxOnEnter = CType(sender, Control).Text
    End Sub

    ''' <summary>
    ''' Handles Validated despite its name, so the maxima are recomputed once the user leaves the
    ''' hectare box, not on every keystroke.
    ''' </summary>
    Private Sub txtHaT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHaT.Validated
        RefreshHa()
    End Sub

    Private Sub txtHaB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHaB.Validated
        RefreshHa()
    End Sub

    ''' <summary>
    ''' A box is editable and in the tab order only in custom mode; otherwise it is read-only and
    ''' skipped by Tab.
    ''' </summary>
    Private Sub CustomTextBoxProperties(ByVal TextCtrl As Engine.UI.NumericTextBox, ByVal blnIsCustom As Boolean)
        TextCtrl.ReadOnly = Not blnIsCustom
        TextCtrl.TabStop = blnIsCustom
    End Sub

    ''' <summary>
    ''' Runs BdgCartillista.RecalcularVendimia as an application task with the key and the
    ''' calculation mode. No box or grid here is reloaded; RefreshVendimia does that.
    ''' </summary>
    Public Sub Recalculate(ByVal strIDCartillista As String, ByVal lngVendimia As Integer, _
                               ByVal CalcularPor As Business.Bodega.BdgCupoCartillaPor)
        Dim objParams As New Cyrinex.Expertis.Business.Bodega.BdgCartillista.StRecalcularVendimia(strIDCartillista, lngVendimia, CalcularPor)
        ExpertisApp.ExecuteTask(Of Business.Bodega.BdgCartillista.StRecalcularVendimia)(AddressOf Cyrinex.Expertis.Business.Bodega.BdgCartillista.RecalcularVendimia, objParams)
    End Sub

    ''' <summary>
    ''' Code-set values do not raise the hectare boxes' Validated events, so zeroing them here does
    ''' not call RefreshHa and overwrite the typed maximum.
    ''' </summary>
    Private Sub RefreshMax()
        txtHaT.Value = 0
        txtHaB.Value = 0
        txtHaTot.Value = 0
    End Sub

    ''' <summary>
    ''' Available equals maximum minus declared minus extra, for each colour, and a non-numeric box
    ''' counts as 0. Example: MaxT 10000, DclrdT 7000 and ExtT 4000 give DispT -1000, shown in red.
    ''' Each total is then the sum of its T and B boxes.
    ''' </summary>
    Private Sub RefreshDisp()

        Dim dblMaxB As Double
        Dim dblMaxT As Double
        Dim dblDispB As Double
        Dim dblDispT As Double
        Dim ldblDclrdT As Double
        Dim ldblDclrdB As Double
        Dim ldblExtT As Double
        Dim ldblExtB As Double

        ''Asignación de valores actuales a lo que sería Disponible en cada Tipo y Source
        ''Cálculo de Disponible

        If MBlnCleaning = True Then Exit Sub

        If IsNumeric(txtMaxT.Value) Then dblMaxT = txtMaxT.Value
        If IsNumeric(txtMaxB.Value) Then dblMaxB = txtMaxB.Value
        If IsNumeric(txtDclrdT.Value) Then ldblDclrdT = txtDclrdT.Value
        If IsNumeric(txtDclrdB.Value) Then ldblDclrdB = txtDclrdB.Value
        If IsNumeric(txtExtT.Value) Then ldblExtT = txtExtT.Value
        If IsNumeric(txtExtB.Value) Then ldblExtB = txtExtB.Value

        dblDispT = dblMaxT - ldblDclrdT - ldblExtT
        dblDispB = dblMaxB - ldblDclrdB - ldblExtB

        ' Rounded to whole units; txtDispTot below adds these rounded values, not the unrounded
        ' differences.
        txtDispT.Value = FormatNumber(dblDispT, 0)
        txtDispB.Value = FormatNumber(dblDispB, 0)

        If dblDispT < 0 Then
            txtDispT.ForeColor = Color.Red 'Rojo
        Else
            txtDispT.ForeColor = Color.FromArgb(&H80000012) 'Negro
        End If
        If dblDispB < 0 Then
            txtDispB.ForeColor = Color.Red 'Rojo
        Else
            txtDispB.ForeColor = Color.FromArgb(&H80000012) 'Negro
        End If

        ' Total column: each total is the sum of the red and white boxes of its row (an empty box, one not
        ' bound yet, counts as 0).
        txtHaTot.Value = Nz(txtHaT.Value, 0) + Nz(txtHaB.Value, 0)
        txtMaxTot.Value = Nz(txtMaxT.Value, 0) + Nz(txtMaxB.Value, 0)
        txtDclrdTot.Value = Nz(txtDclrdT.Value, 0) + Nz(txtDclrdB.Value, 0)
        txtEntrgdTot.Value = Nz(txtEntrgdT.Value, 0) + Nz(txtEntrgdB.Value, 0)
        txtExtTot.Value = Nz(txtExtT.Value, 0) + Nz(txtExtB.Value, 0)
        txtDispTot.Value = Nz(txtDispT.Value, 0) + Nz(txtDispB.Value, 0)

    End Sub

    ''' <summary>
    ''' With an empty id nothing is loaded and the previous bindings stay; only the counter at the
    ''' end moves. Otherwise the method reloads the row and the grids, rebinds the boxes and may
    ''' show quota warnings.
    ''' </summary>
    Public Sub RefreshVendimia(ByVal strIDCartillista As String, ByVal lngVendimia As Integer, Optional ByVal EditingText As Boolean = False, Optional ByVal ChangingTab As Boolean = False)

        'Filtro standard por IDCartillista y Vendimia
        Dim objFilterCV As Filter
        Dim objFilterCVV As Filter
        Dim objFilterCVF As Filter
        Dim objFilterCVM As Filter

        If Len(strIDCartillista) > 0 Then

            Dim objBE As New DataEngine

            mstrIDCartillista = strIDCartillista
            mlngVendimia = lngVendimia

            ' The frame caption shows the Vendimia number only when it is positive; otherwise it
            ' keeps its previous text.
            If mlngVendimia > 0 Then fraCartilla.Text = mlngVendimia

            objFilterCV = New Filter
            objFilterCV.Add(New StringFilterItem("IDCartillista", FilterOperator.Equal, strIDCartillista))
            objFilterCV.Add(New NumberFilterItem("Vendimia", FilterOperator.Equal, lngVendimia))

            Dim beData As DataEngine
            beData = New DataEngine
            mdttCV = beData.Filter("frmBdgCartillistaVendimia", objFilterCV, Nothing, Nothing, False, False)

            ' When the key has no row yet, a new row holding just the key is added, so the bound
            ' boxes have a row to edit.
            If Me.mdttCV.Rows.Count = 0 Then
                Dim obj As DataRow
                obj = Me.mdttCV.NewRow
                obj("IDCartillista") = strIDCartillista
                obj("Vendimia") = lngVendimia
                Me.mdttCV.Rows.Add(obj)
            End If

            mDataManager.BindEditEvents(mdttCV)

            ' Each binding is cleared before it is added, because WinForms rejects a second
            ' binding on the same property of a control that is already bound.
            fwiNCartilla.DataBindings.Clear()
            fwiNCartilla.DataBindings.Add("Text", mdttCV, "NCartilla")

            ' NumericTextBox boxes bind their Value property, while fwiNCartilla above binds Text.
            Dim strDataMember As String
            strDataMember = "Value"

            txtHaT.DataBindings.Clear()
            txtHaT.DataBindings.Add(strDataMember, mdttCV, "HaT")

            txtHaB.DataBindings.Clear()
            txtHaB.DataBindings.Add(strDataMember, mdttCV, "HaB")

            txtMaxT.DataBindings.Clear()
            txtMaxT.DataBindings.Add(strDataMember, mdttCV, "MaxT")

            txtMaxB.DataBindings.Clear()
            txtMaxB.DataBindings.Add(strDataMember, mdttCV, "MaxB")

            txtDclrdT.DataBindings.Clear()
            txtDclrdT.DataBindings.Add(strDataMember, mdttCV, "DclrdT")

            txtDclrdB.DataBindings.Clear()
            txtDclrdB.DataBindings.Add(strDataMember, mdttCV, "DclrdB")

            txtEntrgdT.DataBindings.Clear()
            txtEntrgdT.DataBindings.Add(strDataMember, mdttCV, "EntrgdT")

            txtEntrgdB.DataBindings.Clear()
            txtEntrgdB.DataBindings.Add(strDataMember, mdttCV, "EntrgdB")

            txtExtT.DataBindings.Clear()
            txtExtT.DataBindings.Add(strDataMember, mdttCV, "ExtT")

            txtExtB.DataBindings.Clear()
            txtExtB.DataBindings.Add(strDataMember, mdttCV, "ExtB")

            ' Runs after the bindings because binding fills the boxes, so available and the totals
            ' reflect the freshly loaded row.
            RefreshDisp()

            '' Load Item Variedades
            objFilterCVV = New Filter
            objFilterCVV.Add(New StringFilterItem("IDCartillista", FilterOperator.Equal, strIDCartillista))
            objFilterCVV.Add(New NumberFilterItem("Vendimia", FilterOperator.Equal, lngVendimia))
            ' Each grid gets its own filter with the same two criteria, and its data comes from
            ' its own view.
            grxVariedades.DataSource = objBE.Filter("frmBdgCartillistaVendimiaVariedad", objFilterCVV, Nothing, Nothing, False, False)

            '' Load Item Fincas
            objFilterCVF = New Filter
            objFilterCVF.Add(New StringFilterItem("IDCartillista", FilterOperator.Equal, strIDCartillista))
            objFilterCVF.Add(New NumberFilterItem("Vendimia", FilterOperator.Equal, lngVendimia))
            GrdFincas.DataSource = objBE.Filter("frmBdgCartillistaVendimiaFinca", objFilterCVF, Nothing, Nothing, False, False)

            '' Load Item Municipio
            objFilterCVM = New Filter
            objFilterCVM.Add(New StringFilterItem("IDCartillista", FilterOperator.Equal, strIDCartillista))
            objFilterCVM.Add(New NumberFilterItem("Vendimia", FilterOperator.Equal, lngVendimia))
            GrdMunicipios.DataSource = objBE.Filter("frmBdgCartillistaVendimiaMunicipio", objFilterCVM, Nothing, Nothing, False, False)


            ' Warnings appear only when checking is on, the call comes from an edit and it is not
            ' a tab switch. A plain reload from a tab change therefore never repeats them.
            If MChequearCupos AndAlso Not ChangingTab AndAlso EditingText Then

                ' Reads the grower's CupoCartillaPor to decide which level the quota is checked
                ' at. Rows(0) assumes the grower record exists.
                Select Case CInt(New Business.Bodega.BdgCartillista().SelOnPrimaryKey(strIDCartillista).Rows(0)("CupoCartillaPor"))

                    ' The check uses the available boxes just computed by RefreshDisp. When both
                    ' colours are exceeded, a single combined message is shown instead of two.
                    Case Business.Bodega.BdgCupoCartillaPor.Vendimia


                        'Mientras que el sistema siga diciendo que No reparte cupos entre fincas,
                        'que si en TINTA y BLANCA se ha llegado al límite, de ello dé aviso con 1 solo mensaje

                        If txtDispT.Value < 0 And txtDispB.Value < 0 Then
                            ExpertisApp.GenerateMessage("Se ha superado el cupo en Tinta y en Blanca.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ElseIf txtDispT.Value < 0 Then
                            ExpertisApp.GenerateMessage("Se ha superado el cupo en Tinta.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ElseIf txtDispB.Value < 0 Then
                            ExpertisApp.GenerateMessage("Se ha superado el cupo en Blanca.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If


                    ' Each finca with a negative Disponible adds one line; the lines are joined
                    ' with carriage returns and shown in one message.
                    Case Business.Bodega.BdgCupoCartillaPor.Fincas

                        Dim dtb As DataTable
                        dtb = GrdFincas.DataSource

                        If Not dtb Is Nothing AndAlso dtb.Rows.Count > 0 Then

                            Dim strMensajes As String = String.Empty
                            Dim drMens As DataRow
                            ' Select() without a filter returns every row of the grid's table.
                            For Each drMens In dtb.Select
                                Dim strMens As String
                                If drMens("Disponible") < 0 Then
                                    strMens = "Cupo superado en la finca " & drMens("CFinca") & " - " & drMens("DescFinca") & "."

                                    If Length(strMensajes) > 0 Then
                                        strMensajes = strMensajes & ControlChars.Cr & strMens
                                    Else
                                        strMensajes = strMens
                                    End If

                                End If
                            Next

                            If Length(strMensajes) > 0 Then
                                ExpertisApp.GenerateMessage(strMensajes, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End If

                        End If

                    ' Red and white are checked separately per municipality, and the line names
                    ' which colour, or both, went over.
                    Case Business.Bodega.BdgCupoCartillaPor.Municipios

                        Dim dtb As DataTable
                        dtb = GrdMunicipios.DataSource

                        If Not dtb Is Nothing AndAlso dtb.Rows.Count > 0 Then

                            Dim strMensajes As String = String.Empty
                            Dim drMens As DataRow
                            For Each drMens In dtb.Select
                                Dim TxtTipo As String = String.Empty
                                If drMens("DisponibleTinta") < 0 And drMens("DisponibleBlanca") < 0 Then
                                    TxtTipo = "Tinta y Blanca"
                                ElseIf drMens("DisponibleTinta") < 0 Then
                                    TxtTipo = "Tinta"
                                ElseIf drMens("DisponibleBlanca") < 0 Then
                                    TxtTipo = "Blanca"
                                End If

                                If Length(TxtTipo) > 0 Then

                                    Dim strMens As String
                                    strMens = "Cupo de " & TxtTipo & " superado en " & drMens("IDMunicipio") & " - " & drMens("DescMunicipio") & "."

                                    If Length(strMensajes) > 0 Then
                                        strMensajes = strMensajes & ControlChars.Cr & strMens
                                    Else
                                        strMensajes = strMens
                                    End If

                                End If
                            Next

                            If Length(strMensajes) > 0 Then
                                ExpertisApp.GenerateMessage(strMensajes, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End If

                        End If

                    ' Works the same as the finca case, using the variety grid and its IDVariedad
                    ' and DescVariedad.
                    Case Business.Bodega.BdgCupoCartillaPor.Variedades

                        Dim dtb As DataTable
                        dtb = grxVariedades.DataSource

                        If Not dtb Is Nothing AndAlso dtb.Rows.Count > 0 Then

                            Dim strMensajes As String = String.Empty
                            Dim drMens As DataRow
                            For Each drMens In dtb.Select
                                Dim strMens As String
                                If drMens("Disponible") < 0 Then
                                    strMens = "Cupo superado en la Variedad " & drMens("IDVariedad") & " - " & drMens("DescVariedad") & "."

                                    If Length(strMensajes) > 0 Then
                                        strMensajes = strMensajes & ControlChars.Cr & strMens
                                    Else
                                        strMensajes = strMens
                                    End If

                                End If
                            Next

                            If Length(strMensajes) > 0 Then
                                ExpertisApp.GenerateMessage(strMensajes, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End If

                        End If

                End Select

            End If

        End If

        ' Incremented on every call, including calls with an empty id.
        BPrimeraVez = BPrimeraVez + 1

    End Sub

    ''' <summary>
    ''' Reloads with ChangingTab True, so the grids refresh without raising quota warnings.
    ''' </summary>
    Private Sub Tab1_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles Tab1.SelectedTabChanged
        RefreshVendimia(mstrIDCartillista, mlngVendimia, False, True)
    End Sub

    ''' <summary>
    ''' Maximum equals hectares times yield per hectare times the Rdto percentage, divided by 100
    ''' and rounded. Example: HaT 2.5, RdtoxHaT 8000 and RdtoT 90 give 2.5 × 8000 × 90 / 100 =
    ''' 18000. If the harvest is not found, every factor stays 0 and both maxima become 0.
    ''' </summary>
    Public Sub RefreshHa()

        ''Traer la RdtoxHaT y la RdtoxHaB

        ''Asignación de valores actuales
        ''Cálculo de total y disponible por receptor

        Dim dblHaB As Double
        Dim dblHaT As Double
        Dim dblMaxB As Double
        Dim dblMaxT As Double
        Dim dblRdtoT As Double
        Dim dblRdtoB As Double
        Dim dblRdtoxHaT As Double
        Dim dblRdtoxHaB As Double

        Dim dtt As DataTable
        ' Looks the harvest up by mlngVendimia, so a RefreshVendimia call must have set it first.
        dtt = New Business.Bodega.BdgVendimia().SelOnPrimaryKey(mlngVendimia)

        If Not IsNothing(dtt) AndAlso dtt.Rows.Count > 0 Then
            dblRdtoxHaT = dtt.Rows(0)("RdtoxHaT")
            dblRdtoxHaB = dtt.Rows(0)("RdtoxHaB")
            dblRdtoT = dtt.Rows(0)("RdtoT")
            dblRdtoB = dtt.Rows(0)("RdtoB")
        End If

        If IsNumeric(txtHaT.Value) Then dblHaT = txtHaT.Value
        If IsNumeric(txtHaB.Value) Then dblHaB = txtHaB.Value

        dblMaxT = xRound(dblHaT * dblRdtoxHaT * dblRdtoT / 100, 0)
        dblMaxB = xRound(dblHaB * dblRdtoxHaB * dblRdtoB / 100, 0)
        ' Writing the maxima raises their TextChanged events, which run RefreshDisp and update
        ' available and the totals.
        txtMaxT.Value = FormatNumber(dblMaxT, 0)
        txtMaxB.Value = FormatNumber(dblMaxB, 0)

    End Sub

    ''' <summary>
    ''' Only NumericTextBox controls placed directly in fraCartilla are zeroed; totals are zeroed
    ''' too because RefreshDisp is suppressed while the flag is set.
    ''' </summary>
    Public Sub ClearVendimia()

        MBlnCleaning = True
        fwiNCartilla.Text = String.Empty

        For Each ctrl As Control In fraCartilla.Controls
            If TypeOf ctrl Is Engine.UI.NumericTextBox Then
                CType(ctrl, Engine.UI.NumericTextBox).Value = 0
            End If
        Next ctrl

        MBlnCleaning = False

    End Sub

    Private Sub txtExtT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExtT.TextChanged
        RefreshDisp()
    End Sub

    Private Sub txtExtB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExtB.TextChanged
        RefreshDisp()
    End Sub


#Region "Propiedades"

    ''' <summary>
    ''' The getter returns the stored number as text, or Nothing when it is 0 or less. The setter
    ''' ignores non-numeric text; otherwise it writes the number into the first row of mdttCV when
    ''' that row exists.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property NCartilla() As String
        Get
            If mlngNCartilla > 0 Then
                Return mlngNCartilla
            End If
        End Get
        Set(ByVal Value As String)
            If IsNumeric(Value) Then
                mlngNCartilla = Value

                Dim dtb As DataTable
                dtb = mdttCV

                If Not dtb Is Nothing AndAlso dtb.Rows.Count > 0 Then
                    dtb.Rows(0)("NCartilla") = mlngNCartilla
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Affects hectares, maximum and extra, totals included; the declared, delivered and available
    ''' boxes are not changed here.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Custom() As Boolean
        Get
            Return mblnCustom
        End Get
        Set(ByVal Value As Boolean)
            mblnCustom = Value

            CustomTextBoxProperties(txtHaT, mblnCustom)
            CustomTextBoxProperties(txtHaB, mblnCustom)
            CustomTextBoxProperties(txtMaxT, mblnCustom)
            CustomTextBoxProperties(txtMaxB, mblnCustom)

            CustomTextBoxProperties(txtHaTot, mblnCustom)
            CustomTextBoxProperties(txtMaxTot, mblnCustom)

            CustomTextBoxProperties(txtExtT, mblnCustom)
            CustomTextBoxProperties(txtExtB, mblnCustom)
            CustomTextBoxProperties(txtExtTot, mblnCustom)
        End Set
    End Property

    ''' <summary>
    ''' Stores the flag and enables or disables only fraCartilla, which holds the number boxes.
    ''' </summary>
    Public Property Enabled() As Boolean
        Get
            Return mblnEnabled
        End Get
        Set(ByVal Value As Boolean)
            mblnEnabled = Value
            fraCartilla.Enabled = mblnEnabled
        End Set
    End Property

    ''' <summary>
    ''' Returns the box value, or 0, the default Double, when the box is not numeric; ExtB works the
    ''' same way.
    ''' </summary>
    Public ReadOnly Property ExtT() As Double
        Get
            If IsNumeric(txtExtT.Value) Then Return txtExtT.Value
        End Get
    End Property

    Public ReadOnly Property ExtB() As Double
        Get
            If IsNumeric(txtExtB.Value) Then Return txtExtB.Value
        End Get
    End Property

    ''' <summary>
    ''' Only stores and returns the flag; nothing else in this class reads it.
    ''' </summary>
    Public Property AddCartillistaVendimia() As Boolean
        Get
            Return mblnAllowAdd
        End Get
        Set(ByVal Value As Boolean)
            mblnAllowAdd = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting the checkbox raises CheckedChanged only when the value actually changes, and that
    ''' handler applies or removes the lock.
    ''' </summary>
    Public WriteOnly Property BloquearDatos() As Boolean
        Set(ByVal Value As Boolean)
            Me.ChkBloqueoDatos.Checked = Value
        End Set
    End Property

    Public WriteOnly Property ChequearCupos() As Boolean
        Set(ByVal Value As Boolean)
            MChequearCupos = Value
        End Set
    End Property

#End Region

#Region "INeedData"

    Public Sub BusinessCalled() Implements Engine.UI.INeedData.BusinessCalled
    End Sub

    ''' <summary>
    ''' Always False.
    ''' </summary>
    Public ReadOnly Property BusinessRulesByDataManager() As Boolean Implements Engine.UI.INeedData.BusinessRulesByDataManager
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' The manager that RefreshVendimia uses to bind edit events on mdttCV.
    ''' </summary>
    Public Property DataManager() As IDataManager Implements Engine.UI.INeedData.DataManager
        Get
            Return mDataManager
        End Get
        Set(ByVal Value As IDataManager)
            mDataManager = Value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the control's own Name as the interface's Name.
    ''' </summary>
    Private ReadOnly Property IName_Name() As String Implements Engine.UI.INeedData.Name
        Get
            Return Name
        End Get
    End Property

    ''' <summary>
    ''' The getter has no body, so it returns Nothing for every action; UpdatedData and ID behave
    ''' the same way.
    ''' </summary>
    Public ReadOnly Property NeededData( _
     ByVal Action As DataProviderActions) _
     As Engine.RelatedData Implements Engine.UI.INeedData.NeededData
        Get

        End Get
    End Property

    Public Sub SetData(ByVal Action As DataProviderActions, ByVal objData As System.Data.DataTable) Implements Engine.UI.INeedData.SetData

    End Sub

    Public ReadOnly Property UpdatedData() As UpdatedData Implements Engine.UI.INeedData.UpdatedData
        Get

        End Get
    End Property

    Public Property UpdateOrder() As Integer Implements Engine.UI.INeedData.UpdateOrder
        Get

        End Get
        Set(ByVal Value As Integer)

        End Set
    End Property

    Public Function GetCurrentID(Optional ByVal Generate As Boolean = True) As System.Guid Implements Engine.UI.INeedData.GetCurrentID

    End Function

    Public ReadOnly Property ID() As Integer Implements Engine.UI.INeedData.ID
        Get

        End Get
    End Property

    Public Property LinkFields() As String() Implements Engine.UI.INeedData.LinkFields
        Get

        End Get
        Set(ByVal Value As String())

        End Set
    End Property

    Public Property ParentData() As Engine.UI.INeedData Implements Engine.UI.INeedData.ParentData
        Get

        End Get
        Set(ByVal Value As Engine.UI.INeedData)

        End Set
    End Property

    Public Property ParentLinkFields() As String() Implements Engine.UI.INeedData.ParentLinkFields
        Get

        End Get
        Set(ByVal Value As String())

        End Set
    End Property

    Public Sub SetCurrentLink(ByVal ParentLinkFields() As String, ByVal LinkFields() As String, ByRef Row As System.Data.DataRow) Implements Engine.UI.INeedData.SetCurrentLink

    End Sub

    Public Sub CancelData() Implements Engine.UI.INeedData.CancelData
    End Sub

#End Region

    Private Sub prvtCV_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CargarDecimales()
    End Sub

    ''' <summary>
    ''' Runs only outside design mode, so the designer never calls the decimals parameter lookup.
    ''' </summary>
    Private Sub CargarDecimales()
        If Not Me.DesignMode Then
            ' Number of decimals for entry quantities, taken from the winery parameters.
            Dim intDecimales As Integer = New Business.Bodega.BdgParametro().BdgDecimalesEntradas()

            Dim oControl As Control

            For Each oControl In fraCartilla.Controls
                If (TypeOf oControl Is NumericTextBox) Then
                    ' Option Compare Text makes this comparison case-insensitive, so these names
                    ' match boxes named txtHaT and so on. The hectare boxes keep their designer
                    ' decimals.
                    If oControl.Name <> "TxtHaT" AndAlso oControl.Name <> "TxtHaB" AndAlso oControl.Name <> "TxtHaTot" Then
                        CType(oControl, NumericTextBox).DecimalDigits = intDecimales
                    End If
                End If
            Next

            ' Builds the grid format from the same count. Example: 2 decimals give "#,0.##", while
            ' 0 gives "#", meaning no group separator and no decimals. The loop uses up
            ' intDecimales after the boxes have already read it.
            Dim strIntDecimales As String = "#"

            If intDecimales > 0 Then
                strIntDecimales += ",0."
                While intDecimales > 0
                    strIntDecimales += "#"
                    intDecimales -= 1
                End While
            End If

            ' The same format is applied to every quantity column of the three grids.
            ' grxVariedades reaches its columns through RootTable; the other two grids expose
            ' Columns directly.
            Me.grxVariedades.RootTable.Columns("Maximo").FormatString = strIntDecimales
            Me.grxVariedades.RootTable.Columns("Disponible").FormatString = strIntDecimales
            Me.grxVariedades.RootTable.Columns("Declarado").FormatString = strIntDecimales

            Me.GrdFincas.Columns("Maximo").FormatString = strIntDecimales
            Me.GrdFincas.Columns("Disponible").FormatString = strIntDecimales
            Me.GrdFincas.Columns("Declarado").FormatString = strIntDecimales

            Me.GrdMunicipios.Columns("DeclaradoTinta").FormatString = strIntDecimales
            Me.GrdMunicipios.Columns("MaxT").FormatString = strIntDecimales
            Me.GrdMunicipios.Columns("DisponibleTinta").FormatString = strIntDecimales
            Me.GrdMunicipios.Columns("DeclaradoBlanca").FormatString = strIntDecimales
            Me.GrdMunicipios.Columns("MaxB").FormatString = strIntDecimales
            Me.GrdMunicipios.Columns("DisponibleBlanca").FormatString = strIntDecimales
        End If
    End Sub

    ''' <summary>
    ''' Checking the box locks the data. Custom turns False, which makes the hectare, maximum and
    ''' extra boxes read-only and removes them from the tab order. Those boxes and fwiNCartilla are
    ''' also disabled, and unchecking reverses all of this.
    ''' </summary>
    Private Sub ChkBloqueoDatos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBloqueoDatos.CheckedChanged
        Me.Custom = Not (Me.ChkBloqueoDatos.Checked)
        Me.txtExtT.Enabled = Not (Me.ChkBloqueoDatos.Checked)
        Me.txtExtB.Enabled = Not (Me.ChkBloqueoDatos.Checked)
        Me.txtExtTot.Enabled = Not (Me.ChkBloqueoDatos.Checked)
        Me.txtHaT.Enabled = Not (Me.ChkBloqueoDatos.Checked)
        Me.txtHaB.Enabled = Not (Me.ChkBloqueoDatos.Checked)
        Me.txtHaTot.Enabled = Not (Me.ChkBloqueoDatos.Checked)
        Me.txtMaxT.Enabled = Not (Me.ChkBloqueoDatos.Checked)
        Me.txtMaxB.Enabled = Not (Me.ChkBloqueoDatos.Checked)
        Me.txtMaxTot.Enabled = Not (Me.ChkBloqueoDatos.Checked)
        Me.fwiNCartilla.Enabled = Not (Me.ChkBloqueoDatos.Checked)
    End Sub

End Class
