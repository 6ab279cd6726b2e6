' Drives a worker medical-record maintenance form, handling its load, record navigation and grid
' interaction. On load it registers a contracts data provider linked by IDOperario, adds a toolbar
' action and a grid action, fills two enum combos and formats two grids. Each navigation
' recomputes age, binds the contract controls once, seeds company, section and date defaults for
' the child grids from the current row, refreshes the contracts grid, and repaints the photo and
' header labels. Grid handlers open a text editor for note cells, limit section lookups to the
' row's company and clear the section when the company changes. Option Compare Text makes every
' string comparison here case-insensitive, including the tab and column keys.
Option Compare Text

#Region "Imports"

Imports System.IO
Imports Cyrinex.Expertis.Engine.BE.FiltroConsulta
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Agent
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Enums
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Business.RH.PRESCRIPTION.Prescription
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Business

#End Region

Partial Public Class MntoFichaMedica
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Declaraciones"

    ' Proveedores/Contratos
    ' Flag para controlar cuándo se establecen los bindings

#End Region

#Region "Bindings"

    ''' <summary>
    ''' Binds the contract controls to ndContratos only once, and only after that provider holds at
    ''' least one row. If the first records visited have no contracts, binding waits until a record
    ''' that has them. Once MakeBinding is True, later navigations skip this block, and the existing
    ''' bindings keep following ndContratos.
    ''' </summary>
    Private Sub BindingDatosContrato()
        If Not MakeBinding AndAlso ndContratos.Data IsNot Nothing _
            AndAlso ndContratos.Data.Rows.Count > 0 Then
            AddBinding(Me.advIDEmpresa, "Text", "IDEmpresa")
            AddBinding(Me.ulDescEmpresa, "Text", "DescEmpresa")
            AddBinding(Me.advIDSeccion, "Text", "IDSeccion")
            AddBinding(Me.ulDescSeccion, "Text", "DescSeccion")
            AddBinding(Me.advIdCategoria, "Text", "IDCategoria")
            AddBinding(Me.ulDescCategoria, "Text", "DescCategoria")
            AddBinding(Me.cbxFechaIngreso, "BindableValue", "FechaIngreso")
            AddBinding(Me.advIDContratoSS, "Text", "IDContratoSS")
            AddBinding(Me.ulDescContratoSS, "Text", "DescContratoSS")
            AddBinding(Me.ntbReduccionJornada, "Value", "ReduccionJornada")
            AddBinding(Me.advIDContratoInem, "Text", "IDContratoInem")
            AddBinding(Me.ulDescContratoInem, "Text", "DescContratoInem")
            AddBinding(Me.advIDEstado, "Text", "IDEstado")
            AddBinding(Me.ulDescEstado, "Text", "DescEstado")
            AddBinding(Me.txtRazonContrato, "Text", "RazonContrato")
            AddBinding(Me.txtDuracionContrato, "text", "DuracionContrato")
            AddBinding(Me.cbxFechaInicioContrato, "BindableValue", "FechaInicio")
            AddBinding(Me.cbxFechaFinContrato, "BindableValue", "FechaFin")
            AddBinding(Me.cbxFechaBaja, "BindableValue", "FechaBaja")
            AddBinding(Me.advIdCausaBaja, "Text", "IdCausaBaja")
            AddBinding(Me.ulDescCausaBaja, "Text", "DescCausaBaja")
            ' Setting the flag stops a second pass. Adding another binding for a property that is
            ' already bound throws in WinForms.
            MakeBinding = True
        End If
    End Sub

    ''' <summary>
    ''' Every binding uses ndContratos as its data source, so these controls always show the
    ''' contract row, never the form's main record. The dataMember must be a column that the
    ''' contracts view returns.
    ''' </summary>
    Private Sub AddBinding(ByVal control As Control, ByVal propertyName As String, _
                           ByVal dataMember As String)
        control.DataBindings.Add(propertyName, ndContratos, dataMember)
    End Sub

#End Region

    Private Sub MntoFichaMedica_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The DesignMode check keeps the designer from running provider setup, icon loading and
        ' enum loading.
        If Not DesignMode Then
            LoadNeededData()
            LoadToolBarActions()
            LoadGridActions()
            LoadEnums()
            LoadFormatos()
        End If
    End Sub

    ''' <summary>
    ''' Configures the contracts provider before AddDataItem registers it with the form. IDOperario
    ''' is both the primary and the secondary field, which links each contract to the worker shown.
    ''' The grid gets the same entity name, so both work on RHOperarioContrato.
    ''' </summary>
    Private Sub LoadNeededData()
        ' Proveedores/Contratos
        ndContratos = New ProviderNeededData
        ndContratos.Name = "Contratos"
        ndContratos.EntityName = "RHOperarioContrato"
        Me.GridContratos.EntityName = ndContratos.EntityName
        Dim campos As String() = New String() {"IDOperario"}
        ndContratos.PrimaryDataFields = campos
        ndContratos.SecondaryDataFields = campos
        ndContratos.RelationMode = Engine.RelationMode.OrFilter
        ndContratos.ViewName = "vMntoRHOPContratosFMedica"
        ndContratos.UpdateOrder = -1
        AddDataItem(ndContratos)
    End Sub

    Private Sub LoadToolBarActions()
        FormActions.Add("Abrir Ficha Trabajador", AddressOf Me.AccionAbrirFichaTrabajador, ExpertisApp.GetIcon("businessman.ico", Nothing))
    End Sub
    Private Sub LoadGridActions()
        ' The IT grid action calls AccionVerDetalleIT, which acts only on the first selected row.
        GridIT.Actions.Add("Ver Detalle de IT", AddressOf Me.AccionVerDetalleIT, ExpertisApp.GetIcon("address_book.ico", Nothing))
    End Sub

    Private Sub LoadEnums()
        Me.cmbFumador.DataSource = New Engine.UI.EnumData("enumFumador")
        Me.cmbBebedor.DataSource = New Engine.UI.EnumData("enumBebedor")
    End Sub
    Private Sub LoadFormatos()
        ' The IT grid and the contracts grid get different format types, so the contracts grid is
        ' formatted differently from the editable IT grid.
        CommonClasses.GridFormatStyle.CrearFormatos(Me.GridIT, CommonClasses.GridFormatStyle.TipoFormato.SinColorYEditable, True)
        CommonClasses.GridFormatStyle.CrearFormatos(Me.GridContratos, CommonClasses.GridFormatStyle.TipoFormato.SinColorYNoEditable, True)
    End Sub

    ''' <summary>
    ''' Runs on every navigation, so new rows added in the three child grids take the company and
    ''' section of the worker currently shown.
    ''' </summary>
    Private Sub LoadDefaultsValues()
        LoadDefaultValuePatologias()
        LoadDefaultValueIT()
        LoadDefaultValueReconocimientos()
    End Sub

    Private Sub LoadDefaultValuePatologias()
        Me.GridPatologia.Columns("IDEmpresa").DefaultValue = CurrentRow("IdEmpresa")
        Me.GridPatologia.Columns("DescEmpresa").DefaultValue = CurrentRow("DescEmpresa")
        Me.GridPatologia.Columns("IdSeccion").DefaultValue = CurrentRow("IdSeccion")
        Me.GridPatologia.Columns("DescSeccion").DefaultValue = CurrentRow("DescSeccion")
        ' The default date is a string of today with a two-digit year. It is computed when the
        ' record is navigated to, not when a row is added, so it stays fixed until the next
        ' navigation.
        Me.GridPatologia.Columns("Fecha").DefaultValue = Format(Date.Today, "dd/MM/yy")
    End Sub
    ''' <summary>
    ''' Unlike the pathology and check-up grids, the IT grid gets no Fecha default.
    ''' </summary>
    Private Sub LoadDefaultValueIT()
        Me.GridIT.Columns("IDEmpresa").DefaultValue = CurrentRow("IdEmpresa")
        Me.GridIT.Columns("DescEmpresa").DefaultValue = CurrentRow("DescEmpresa")
        Me.GridIT.Columns("IdSeccion").DefaultValue = CurrentRow("IdSeccion")
        Me.GridIT.Columns("DescSeccion").DefaultValue = CurrentRow("DescSeccion")
    End Sub

    Private Sub LoadDefaultValueReconocimientos()
        Me.GridReconocimientos.Columns("IDEmpresa").DefaultValue = CurrentRow("IdEmpresa")
        Me.GridReconocimientos.Columns("DescEmpresa").DefaultValue = CurrentRow("DescEmpresa")
        Me.GridReconocimientos.Columns("IdSeccion").DefaultValue = CurrentRow("IdSeccion")
        Me.GridReconocimientos.Columns("DescSeccion").DefaultValue = CurrentRow("DescSeccion")
        Me.GridReconocimientos.Columns("Fecha").DefaultValue = Format(Date.Today, "dd/MM/yy")
    End Sub

#Region "Toolbar Actions"
    Private Sub AccionAbrirFichaTrabajador()
        ' Opens the worker form filtered by the current record's IDOperario. With no current row
        ' the filter value would be missing.
        ExpertisApp.OpenForm("RHOPER", New Engine.StringFilterItem("IDOperario", CurrentRow("IDOperario")), Nothing, Nothing)
    End Sub
#End Region

#Region "Grid Actions"
    ''' <summary>
    ''' Does nothing when no row is selected. Otherwise it reads Tipo from the first selected row
    ''' only: Tipo 0 opens the accident form, and any other value (for example 1 or 2) opens the
    ''' non-accident form. Both forms open modally, filtered by that row's IdOperarioIT.
    ''' </summary>
    Private Sub AccionVerDetalleIT()

        If Me.GridIT.SelectedRows Is Nothing OrElse Me.GridIT.SelectedRows.Rows.Count = 0 Then Exit Sub
        If Me.GridIT.SelectedRows.Rows(0).Item("Tipo") = 0 Then
            Dim frm As New frmITAccidente
            Dim fFiltro As New Engine.Filter()
            fFiltro.Add(New Engine.NumberFilterItem("IdOperarioIT", Me.GridIT.SelectedRows.Rows(0).Item("IdOperarioIT")))
            frm.FilterCriteria = fFiltro
            frm.ShowDialog()

        Else
            Dim frm As New frmITNoAccidente
            Dim fFiltro As New Engine.Filter()
            fFiltro.Add(New Engine.NumberFilterItem("IdOperarioIT", Me.GridIT.SelectedRows.Rows(0).Item("IdOperarioIT")))
            frm.FilterCriteria = fFiltro
            frm.ShowDialog()
        End If

    End Sub
#End Region

#Region "Busquedas Avanzadas"

    ''' <summary>
    ''' Fills the header labels from the row picked in the worker search, not from CurrentRow, in
    ''' the same way the Navigated handler does. Empty values blank the sex, birth date and age
    ''' labels. The other labels are only overwritten when there is data, so they can keep values
    ''' from an earlier pick.
    ''' </summary>
    Private Sub advIDOperario_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advIDOperario.SelectionChanged
        If e.Selected IsNot Nothing AndAlso e.Selected.Rows.Count > 0 Then
            ' Engine.Length greater than zero serves here as the not-null and not-empty test.
            If (Engine.Length(e.Selected.Rows(0).Item("Sexo"))) > 0 Then
                Me.ulSexo.Text = RecuperarDescripcionEnumerado("enumSexo", e.Selected.Rows(0).Item("Sexo"))
            Else
                Me.ulSexo.Text = String.Empty
            End If
            If Engine.Length(e.Selected.Rows(0).Item("FechaNacimiento")) > 0 Then

                Me.ulbFechaNacimiento.Text = FormatDateTime(e.Selected.Rows(0).Item("FechaNacimiento"), DateFormat.GeneralDate)
                Me.ulEdad.Text = General.Edad(e.Selected.Rows(0).Item("FechaNacimiento"))
            Else
                Me.ulbFechaNacimiento.Text = String.Empty
                Me.ulEdad.Text = String.Empty
            End If

            ' The photo is fetched by the text of the search box. When no bytes come back, the
            ' previous image stays in place, whereas PintarFoto clears it.
            Dim foto() As Byte = New Business.RH.OperarioFoto().GetFoto(advIDOperario.Text)
            If Not foto Is Nothing Then
                Dim stream As New MemoryStream(foto)
                PicFoto.Image = New Bitmap(stream)
            End If
            If e.Selected.Columns.Contains("DescEmpresa") Then
                ' Appending String.Empty turns a DBNull description into an empty string, so the
                ' assignment does not fail.
                Me.ulDescEmpresaOperario.Text = e.Selected.Rows(0).Item("DescEmpresa") & String.Empty
            End If
            ' The social security label is built when any of the three parts is present, for
            ' example prefix 28, number 1234567 and suffix 40 give "28-1234567-40". A missing part
            ' leaves nothing between its dashes. If all three are empty, the label is not touched.
            If Engine.Length(e.Selected.Rows(0).Item("PrefijoNSS")) > 0 _
                           Or Engine.Length(e.Selected.Rows(0).Item("NSS")) > 0 _
                           Or Engine.Length(e.Selected.Rows(0).Item("SufijoNSS")) > 0 Then
                Me.ulNumSS.Text = e.Selected.Rows(0).Item("PrefijoNSS") & "-" & _
                                  e.Selected.Rows(0).Item("NSS") & "-" & _
                                  e.Selected.Rows(0).Item("SufijoNSS")
            End If
            If e.Selected.Columns.Contains("DescDiscapacidad") Then
                Me.ulDiscapacidad.Text = e.Selected.Rows(0).Item("DescDiscapacidad") & String.Empty
            End If
            If e.Selected.Columns.Contains("DescEstadoCivil") Then
                Me.ulbDescEstadoCivil.Text = e.Selected.Rows(0).Item("DescEstadoCivil") & String.Empty
            End If
            If Engine.Length(e.Selected.Rows(0).Item("Grado")) > 0 Then
                ' Shows the value with two decimals, so 33 becomes 33.00, using the current
                ' culture's separators.
                Me.ulGrado.Text = FormatNumber(e.Selected.Rows(0).Item("Grado"), 2)
            End If
        End If
    End Sub
#End Region


    ''' <summary>
    ''' Runs each time the form moves to another record. Age comes first, then the contract binding,
    ''' which needs the provider data already loaded for the new record. Next the defaults are read
    ''' from CurrentRow. Calling the tab handler directly refreshes the contracts grid when the
    ''' situation tab is already open, because no tab click happens on navigation.
    ''' </summary>
    Private Sub MntoFichaMedica_Navigated(ByVal sender As Object, ByVal e As Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        TratarEdad()
        BindingDatosContrato()
        LoadDefaultsValues()
        TabFichaMedica_Click(Me.TabFichaMedica, New EventArgs())
        PintarFoto()
        If Engine.Length(Me.CurrentRow("Sexo")) > 0 Then
            Me.ulSexo.Text = RecuperarDescripcionEnumerado("enumSexo", Me.CurrentRow("Sexo"))
        Else
            Me.ulSexo.Text = String.Empty
        End If
        If Engine.Length(Me.CurrentRow("FechaNacimiento")) > 0 Then
            ' Unlike TratarEdad, the age is not recalculated here. Only the birth date label is
            ' filled.
            Me.ulbFechaNacimiento.Text = FormatDateTime(Me.CurrentRow("FechaNacimiento"), DateFormat.GeneralDate)

        Else
            Me.ulbFechaNacimiento.Text = String.Empty
        End If
        If Engine.Length(Me.CurrentRow("Grado")) > 0 Then
            Me.ulGrado.Text = FormatNumber(Me.CurrentRow("Grado"), 2)
        Else
            Me.ulGrado.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Shows the current record's Foto bytes, or clears the picture when the value is Nothing or
    ''' DBNull, so the previous worker's photo never stays. A GDI+ Bitmap needs its source stream
    ''' open for as long as the Bitmap lives, so the MemoryStream is not disposed.
    ''' </summary>
    Private Sub PintarFoto()
        If Not Me.CurrentRow("Foto") Is Nothing AndAlso Not IsDBNull(Me.CurrentRow("Foto")) Then
            Dim foto() As Byte = CType(Me.CurrentRow("Foto"), Byte())
            Dim stream As New MemoryStream(foto)
            PicFoto.Image = New Bitmap(stream)
        Else
            PicFoto.Image = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Acts only on the SituacionLaboral tab; other tabs do nothing. It assumes ndContratos.Data is
    ''' not Nothing. With zero contract rows the grid source is set to Nothing, so the previous
    ''' worker's contracts are not left on screen.
    ''' </summary>
    Private Sub TabFichaMedica_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabFichaMedica.Click
        Dim tab As String = TabFichaMedica.SelectedTab.Key
        Select Case tab
            Case "SituacionLaboral"
                If ndContratos.Data.Rows.Count > 0 Then
                    Me.GridContratos.DataSource = ndContratos.Data
                Else
                    Me.GridContratos.DataSource = Nothing
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Sets the age label from FechaNacimiento through General.Edad, and blanks it when there is no
    ''' birth date.
    ''' </summary>
    Private Sub TratarEdad()
        If Engine.Length(Me.CurrentRow("FechaNacimiento")) > 0 Then
            If Engine.Length(Me.CurrentRow("FechaNacimiento")) > 0 Then
                Me.ulEdad.Text = General.Edad(Me.CurrentRow("FechaNacimiento"))
            Else
                Me.ulEdad.Text = [String].Empty
            End If
        Else
            Me.ulEdad.Text = [String].Empty
        End If
    End Sub

    ''' <summary>
    ''' Unchecking clears the free-text field and disables it, so the text cannot remain for an
    ''' option that is off. Checking only re-enables it.
    ''' </summary>
    Private Sub chkOtrasDrogas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOtrasDrogas.CheckedChanged
        If chkOtrasDrogas.Checked = False Then
            Me.txtOtrasObservaciones.Text = String.Empty
        End If
        Me.txtOtrasObservaciones.Enabled = chkOtrasDrogas.Checked
    End Sub

    ''' <summary>
    ''' A click on a cell or row in the Observaciones column opens AbrirObservaciones with the
    ''' current text; DBNull becomes an empty string. SetValue runs only when the returned text
    ''' differs, so cancelling or leaving the text unchanged writes nothing to the row.
    ''' </summary>
    Private Sub GridVacunas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridVacunas.Click
        With Me.GridVacunas
            Dim area As Janus.Windows.GridEX.GridArea
            area = .HitTest
            If area = Janus.Windows.GridEX.GridArea.Cell Or area = Janus.Windows.GridEX.GridArea.Row Then

                Dim column As Janus.Windows.GridEX.GridEXColumn
                column = .ColumnFromPoint
                Dim str As String
                If Not IsNothing(column) Then
                    str = column.Key
                    Select Case str
                        Case "Observaciones"
                            Dim strOut As String
                            strOut = AbrirObservaciones(.Value(column.Key) & String.Empty, "", False)
                            If .Value(column.Key) & String.Empty <> strOut Then
                                .SetValue(column.Key, strOut)
                            End If
                    End Select
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same note-editing behaviour as the vaccines grid, applied to the Observaciones column of the
    ''' medical check-ups grid.
    ''' </summary>
    Private Sub GridReconocimientos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridReconocimientos.Click
        With Me.GridReconocimientos
            Dim area As Janus.Windows.GridEX.GridArea
            area = .HitTest
            If area = Janus.Windows.GridEX.GridArea.Cell Or area = Janus.Windows.GridEX.GridArea.Row Then

                Dim column As Janus.Windows.GridEX.GridEXColumn
                column = .ColumnFromPoint
                Dim str As String
                If Not IsNothing(column) Then
                    str = column.Key
                    Select Case str
                        Case "Observaciones"
                            Dim strOut As String
                            strOut = AbrirObservaciones(.Value(column.Key) & String.Empty, "", False)
                            If .Value(column.Key) & String.Empty <> strOut Then
                                .SetValue(column.Key, strOut)
                            End If
                    End Select

                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Limits the section lookup to the row's company. With no company, NoRowsFilterItem makes the
    ''' lookup return nothing, so a company must be chosen first. Thanks to Option Compare Text, the
    ''' key "IdSeccion" matches the IDSeccion column.
    ''' </summary>
    Private Sub GridReconocimientos_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridReconocimientos.AdvSearchSetPredefinedFilter
        With Me.GridReconocimientos
            Select Case e.Key
                Case "IdSeccion"
                    If Engine.Length(.Value("IDEmpresa")) > 0 Then
                        e.Filter.Add(New Engine.StringFilterItem("IDEmpresa", .Value("IDEmpresa")))
                    Else
                        e.Filter.Add(New NoRowsFilterItem)
                    End If
            End Select
        End With
    End Sub

    Private Sub GridPatologia_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridPatologia.AdvSearchSetPredefinedFilter
        With Me.GridPatologia
            Select Case e.Key
                Case "IDSeccion"
                    If Engine.Length(.Value("IDEmpresa")) > 0 Then
                        e.Filter.Add(New Engine.StringFilterItem("IDEmpresa", .Value("IDEmpresa")))
                    Else
                        e.Filter.Add(New NoRowsFilterItem)
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Changing the company clears the section and its description, so a row cannot keep a section
    ''' chosen under another company.
    ''' </summary>
    Private Sub GridPatologia_AdvSearchSelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchSelectionChangedEventArgs) Handles GridPatologia.AdvSearchSelectionChanged
        With Me.GridPatologia
            Select Case e.Key
                Case "IDEmpresa"
                    .Value("IDSeccion") = DBNull.Value
                    .Value("DescSeccion") = DBNull.Value
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Like the other note grids, but it handles both Observaciones and Tratamiento, and passes the
    ''' column key to AbrirObservaciones where the other grids pass an empty string.
    ''' </summary>
    Private Sub GridPatologia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridPatologia.Click
        With Me.GridPatologia
            Dim area As Janus.Windows.GridEX.GridArea
            area = .HitTest
            If area = Janus.Windows.GridEX.GridArea.Cell Or area = Janus.Windows.GridEX.GridArea.Row Then

                Dim column As Janus.Windows.GridEX.GridEXColumn
                column = .ColumnFromPoint
                Dim str As String
                If Not IsNothing(column) Then
                    str = column.Key
                    If str = "Observaciones" OrElse str = "Tratamiento" Then
                        Dim strOut As String
                        strOut = AbrirObservaciones(.Value(column.Key) & String.Empty, column.Key, False)
                        If .Value(column.Key) & String.Empty <> strOut Then
                            .SetValue(column.Key, strOut)
                        End If
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same company filter for the IT grid's section lookup. Without a company the lookup shows no
    ''' rows.
    ''' </summary>
    Private Sub GridIT_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridIT.AdvSearchSetPredefinedFilter
        With Me.GridIT
            Select Case e.Key
                Case "IDSeccion"
                    If Engine.Length(.Value("IDEmpresa")) > 0 Then
                        e.Filter.Add(New Engine.StringFilterItem("IDEmpresa", .Value("IDEmpresa")))
                    Else
                        e.Filter.Add(New NoRowsFilterItem)
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Clears the IT row's section when its company changes, matching the pathology grid.
    ''' </summary>
    Private Sub GridIT_AdvSearchSelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchSelectionChangedEventArgs) Handles GridIT.AdvSearchSelectionChanged
        With Me.GridIT
            Select Case e.Key
                Case "IDEmpresa"
                    .Value("IDSeccion") = DBNull.Value
                    .Value("DescSeccion") = DBNull.Value
            End Select
        End With
    End Sub

End Class
