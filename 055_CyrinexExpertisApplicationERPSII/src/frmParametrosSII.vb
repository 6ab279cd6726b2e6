' A modal dialog for editing, in one grid, the rows of the parameter table whose group
' abbreviation is SII. AbrirFormulario sets the grid's query and filter and shows the dialog; Load
' then fills the dropdown sources for parameter type, group, entity and enumeration. As the
' selected row or a cell changes, the handlers switch which columns can be edited and how. System
' rows lock their attributes, and the parameter type decides how Entidad, CampoEntidad,
' NombEnumerado and Valor behave. Accept saves pending changes and sets CambioEnModoPruebas when
' the row whose ID equals SIIParam_ModoPruebas was among them; Cancel clears that flag. With
' Option Compare Text, every string comparison made with =, <> and Select Case ignores case,
' including the column keys and the IDParametro check.
Option Compare Text

Imports System.ComponentModel

Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum

''' <summary>
''' The caller reads CambioEnModoPruebas after the dialog returns to learn whether the test/real
''' mode parameter was saved.
''' </summary>
Public Class frmParametrosSII
    Inherits FormBase

    Public Sub New()
        MyBase.New()

        Me.InitializeComponent()

    End Sub

    ''' <summary>
    ''' Overrides the base form's requery setting with DontRequery for this dialog.
    ''' </summary>
    Public Overrides ReadOnly Property RequeryRecords() As Engine.RequeryMode
        Get
            Return RequeryMode.DontRequery
        End Get
    End Property

    '   Saber si ha cambiado el modo de integración 
    Protected SIIParam_ModoPruebas As String = "SIIMODPRU"
    ''' <summary>
    ''' Only cmdAceptar sets this to True and only cmdCancelar sets it to False, so an Accept whose
    ''' changes lack the mode row keeps whatever value it already had.
    ''' </summary>
    Protected mCambioEnModoPruebas As Boolean
    Public Property CambioEnModoPruebas() As Boolean
        Get
            Return mCambioEnModoPruebas
        End Get
        Set(ByVal Value As Boolean)
            mCambioEnModoPruebas = Value
        End Set
    End Property

    ''' <summary>
    ''' The view joins each parameter to its group to expose Abreviatura, and the filter keeps rows
    ''' where it equals SII. Both are assigned before ShowDialog, which raises Load.
    ''' </summary>
    Public Overridable Function AbrirFormulario() As Windows.Forms.DialogResult
        Me.GridParametros.ViewName = "SELECT tbParametro.*, tbParametroGrupo.Abreviatura FROM tbParametro INNER JOIN tbParametroGrupo ON tbParametro.IdGrupoParametro = tbParametroGrupo.IdGrupoParametro"
        Dim fil As New Filter
        fil.Add("Abreviatura", FilterOperator.Equal, "SII")
        Me.GridParametros.Filter = fil
        Return Me.ShowDialog()
    End Function

#Region "Carga de Grid de Parametros"
    ''' <summary>
    ''' DesignMode skips the data calls when the form is hosted in the designer. Each loader only
    ''' fills a dropdown or value list; none selects or edits rows.
    ''' </summary>
    Protected Overridable Sub MntoParametro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            LoadEnums()
            LoadGridGrupos()
            LoadGridEntidades()
            LoadGridEnumerados()

        End If
    End Sub
    Protected Overridable Sub LoadEnums()
        ' Fills TipoParametro's value list from the enum, so the Combo editor set in
        ' ActualizarSistema shows the enum members.
        EnumData.PopulateValueList(GetType(enumprtTipoParametro), Me.GridParametros.Columns("TipoParametro"))
    End Sub
    Protected Overridable Sub LoadGridGrupos()
        Dim dt As DataTable
        ' Fetches only the id and description columns of the groups and binds them as the
        ' IdGrupoParametro dropdown source.
        dt = New Cyrinex.Expertis.Business.General.ParametroGrupo().Filter("IdGrupoParametro, DescGrupoParametro")
        Me.GridParametros.Columns("IdGrupoParametro").DropDown.SetDataBinding(dt, String.Empty)
    End Sub

    Protected Overridable Sub LoadGridEntidades()

        ' Runs GetEntitys through ExpertisApp.ExecuteTask with no input and receives the entity
        ' list as a DataTable.
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Cyrinex.Expertis.Business.General.DatosSistema.GetEntitys, Nothing)

        ' The dropdown is built in code. Display and value are both the Entidad column, so the
        ' cell stores the same name it shows. RetrieveStructure creates the columns that the loop
        ' below then hides or sizes.
        Dim dd As New GridEXDropDown
        dd.SetDataBinding(dt, "")
        dd.DisplayMember = "Entidad"
        dd.ValueMember = "Entidad"
        dd.RetrieveStructure()
        Me.GridParametros.Columns("Entidad").DropDown = dd

        ' Leaves only the Entidad column visible, 200 wide, whatever other columns the entity
        ' table has.
        For Each col As GridEXColumn In Me.GridParametros.Columns("Entidad").DropDown.Columns
            If col.Key = "Entidad" Then
                col.Width = 200
            Else
                col.Visible = False
            End If
        Next

    End Sub

    Protected Overridable Sub LoadGridEnumerados()

        ' Same pattern as the entities: the enumeration names come from the NombEnum column and
        ' are stored in NombEnumerado.
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Cyrinex.Expertis.Business.General.DatosSistema.GetEnumerados, Nothing)

        Dim dd As New GridEXDropDown
        dd.SetDataBinding(dt, "")
        dd.DisplayMember = "NombEnum"
        dd.ValueMember = "NombEnum"
        dd.RetrieveStructure()
        Me.GridParametros.Columns("NombEnumerado").DropDown = dd

        ' Only NombEnum stays visible, captioned "Enumerado".
        For Each col As GridEXColumn In Me.GridParametros.Columns("NombEnumerado").DropDown.Columns
            If col.Key = "NombEnum" Then
                col.Caption = "Enumerado"
                col.Width = 200
            Else
                col.Visible = False
            End If
        Next

    End Sub
    ''' <summary>
    ''' Rebinds CampoEntidad's existing dropdown to the fields of the given entity. It is called
    ''' when a prtEntidad row with an entity is selected or when Entidad changes.
    ''' </summary>
    Private Sub CargarGridCamposEntidad(ByVal idEntidad As String)
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf Cyrinex.Expertis.Business.General.Parametro.ObtenerCamposEntidad, idEntidad)
        Me.GridParametros.Columns("CampoEntidad").DropDown.SetDataBinding(dt, String.Empty)
    End Sub
    ''' <summary>
    ''' Turns Valor into a pick list of the members of the named enumeration; prtSiNo, for example,
    ''' passes "enumSiNo". The shared Valores dropdown is attached on every call, so it replaces
    ''' whatever editor Valor had before.
    ''' </summary>
    Private Sub CargarGridMiembrosEnumerado(ByVal Enumerado As String)
        Dim edat As New EnumData(Enumerado)
        Dim dt As DataTable = edat.EnumView.ToTable
        Me.GridParametros.Columns("Valor").DropDown = Me.GridParametros.DropDowns("Valores")
        Me.GridParametros.Columns("Valor").DropDown.SetDataBinding(dt, String.Empty)
        Me.GridParametros.Columns("Valor").EditType = EditType.DropDownList

        FormatoColumnasValores()

    End Sub
    ''' <summary>
    ''' True locks every attribute column plus Valor and forbids deleting. False reopens only the
    ''' description, type and group and allows deleting. In that case Entidad, CampoEntidad,
    ''' NombEnumerado, Valor and the subgroup keep their current setting until
    ''' ActualizarTipoParametro or the caller sets them.
    ''' </summary>
    Private Sub ActualizarSistema(ByVal cerrar As Boolean)
        '   Hay tipos de dato que deben estar siempre cerrados.
        '   Es el caso de algunos parámetros de sistema que no pueden cambiar sus atributos
        '   Sólo el valor, y no siempre
        If cerrar Then     'Si el parámetro es de sistema -> TODOS LOS ATRIBUTOS CERRADOS
            Me.GridParametros.Columns("DescParametro").EditType = EditType.NoEdit
            Me.GridParametros.Columns("TipoParametro").EditType = EditType.NoEdit
            Me.GridParametros.Columns("IDGrupoParametro").EditType = EditType.NoEdit
            Me.GridParametros.Columns("IDSubgrupoParametro").EditType = EditType.NoEdit
            Me.GridParametros.Columns("Entidad").EditType = EditType.NoEdit
            Me.GridParametros.Columns("CampoEntidad").EditType = EditType.NoEdit
            Me.GridParametros.Columns("NombEnumerado").EditType = EditType.NoEdit
            'La busqueda avanzada la deshabilito tambien porque si no hay problemas
            '  a la hora de recuperar el codigo
            QuitarBusqAvanzadaValor()
            Me.GridParametros.Columns("Valor").EditType = EditType.NoEdit
            Me.GridParametros.AllowDelete = InheritableBoolean.False
        Else
            Me.GridParametros.Columns("DescParametro").EditType = EditType.TextBox
            Me.GridParametros.Columns("TipoParametro").EditType = EditType.Combo
            Me.GridParametros.Columns("IDGrupoParametro").EditType = EditType.DropDownList
            Me.GridParametros.AllowDelete = InheritableBoolean.True
        End If
    End Sub
    ''' <summary>
    ''' A negative value means no type: the dependent columns are locked and Valor becomes free
    ''' text. The Select Case has no Case Else, so an integer matching no member leaves those
    ''' columns as the previous row left them, apart from the search removal done first.
    ''' </summary>
    Private Sub ActualizarTipoParametro(ByVal tipoParametro As Integer)
        ' Removed first so that an entity lookup set up for an earlier row cannot stay on Valor
        ' for a different type.
        QuitarBusqAvanzadaValor()
        If tipoParametro >= 0 Then
            Dim tipoParam As enumprtTipoParametro

            ' CType does not check that the integer is a defined member; the Select Case below
            ' decides what happens.
            tipoParam = CType(tipoParametro, enumprtTipoParametro)

            Select Case tipoParam
                Case enumprtTipoParametro.prtSiNo
                    Me.GridParametros.Columns("Entidad").EditType = EditType.NoEdit
                    Me.GridParametros.Columns("CampoEntidad").EditType = EditType.NoEdit
                    Me.GridParametros.Columns("NombEnumerado").EditType = EditType.NoEdit
                    CargarGridMiembrosEnumerado("enumSiNo")
                    'Habilitar Valores para que seleccione
                Case enumprtTipoParametro.prtFecha, enumprtTipoParametro.prtNumero, enumprtTipoParametro.prtTexto
                    Me.GridParametros.Columns("Entidad").EditType = EditType.NoEdit
                    Me.GridParametros.Columns("CampoEntidad").EditType = EditType.NoEdit
                    Me.GridParametros.Columns("NombEnumerado").EditType = EditType.NoEdit
                    Me.GridParametros.Columns("Valor").EditType = EditType.TextBox
                Case enumprtTipoParametro.prtMemo
                    Me.GridParametros.Columns("Entidad").EditType = EditType.NoEdit
                    Me.GridParametros.Columns("CampoEntidad").EditType = EditType.NoEdit
                    Me.GridParametros.Columns("NombEnumerado").EditType = EditType.NoEdit
                    Me.GridParametros.Columns("Valor").EditType = EditType.MemoBox
                Case enumprtTipoParametro.prtEnumerado    'Cargar columnas valor, numero, texto con enumerado
                    Me.GridParametros.Columns("Entidad").EditType = EditType.NoEdit
                    Me.GridParametros.Columns("CampoEntidad").EditType = EditType.NoEdit
                    Me.GridParametros.Columns("NombEnumerado").EditType = EditType.DropDownList
                    ' Valor becomes a pick list only once an enumeration is chosen; until then it
                    ' is locked.
                    If Me.GridParametros.GetValue("NombEnumerado") IsNot Nothing AndAlso Me.GridParametros.GetValue("NombEnumerado") IsNot DBNull.Value Then
                        CargarGridMiembrosEnumerado(CStr(Me.GridParametros.GetValue("NombEnumerado")))
                    Else
                        Me.GridParametros.Columns("Valor").EditType = EditType.NoEdit
                    End If
                ' Example: Entidad set and CampoEntidad empty loads that entity's fields into
                ' CampoEntidad and locks Valor. Once both are set, Valor uses the custom editor.
                Case enumprtTipoParametro.prtEntidad    'Cargar el grid con los nombres de campo 
                    'y en la columna valor permitir busqueda avanzada
                    Me.GridParametros.Columns("Entidad").EditType = EditType.DropDownList
                    Me.GridParametros.Columns("NombEnumerado").EditType = EditType.NoEdit
                    If Me.GridParametros.GetValue("Entidad") IsNot Nothing AndAlso Me.GridParametros.GetValue("Entidad") IsNot DBNull.Value Then
                        Me.GridParametros.Columns("CampoEntidad").EditType = EditType.DropDownList
                        CargarGridCamposEntidad(CStr(Me.GridParametros.GetValue("Entidad")))
                    Else
                        Me.GridParametros.Columns("CampoEntidad").EditType = EditType.NoEdit
                    End If
                    If Me.GridParametros.GetValue("CampoEntidad") IsNot Nothing AndAlso Me.GridParametros.GetValue("CampoEntidad") IsNot DBNull.Value Then
                        Me.GridParametros.Columns("Valor").ColumnType = ColumnType.Text
                        ' EditType.Custom sends editing through GridParametros_InitCustomEdit,
                        ' which builds the AdvSearch control.
                        Me.GridParametros.Columns("Valor").EditType = EditType.Custom
                    Else
                        Me.GridParametros.Columns("Valor").EditType = EditType.NoEdit
                    End If
            End Select
        Else
            Me.GridParametros.Columns("Entidad").EditType = EditType.NoEdit
            Me.GridParametros.Columns("CampoEntidad").EditType = EditType.NoEdit
            Me.GridParametros.Columns("NombEnumerado").EditType = EditType.NoEdit
            Me.GridParametros.Columns("Valor").EditType = EditType.TextBox
        End If
    End Sub
    ''' <summary>
    ''' Returns Valor to a plain text column with no button. It removes the AdvSearchColumn that the
    ''' CampoEntidad handler registers, checking for Nothing first so the call is harmless when none
    ''' exists.
    ''' </summary>
    Private Sub QuitarBusqAvanzadaValor()
        Me.GridParametros.Columns("Valor").ColumnType = ColumnType.Text
        Me.GridParametros.Columns("Valor").ButtonStyle = ButtonStyle.NoButton
        If Me.GridParametros.AdvSearchColumns("Valor") IsNot Nothing Then
            Me.GridParametros.AdvSearchColumns.Remove(Me.GridParametros.AdvSearchColumns("Valor"))
        End If

    End Sub
    ''' <summary>
    ''' Shows only the Value and Text columns of the enumeration table, as "Valor" and "Texto"; any
    ''' column with another key is hidden.
    ''' </summary>
    Private Sub FormatoColumnasValores()
        For Each col As GridEXColumn In Me.GridParametros.Columns("Valor").DropDown.Columns
            If col.Key = "Value" Then
                col.Width = 50
                col.Caption = "Valor"
            ElseIf col.Key = "Text" Then
                col.Width = 150
                col.Caption = "Texto"
            Else
                col.Visible = False
            End If
        Next

    End Sub

#End Region

    ''' <summary>
    ''' Returns False when both values are Nothing, and True when only one is. Otherwise it compares
    ''' the ToString forms, so 1 and "1" count as equal. Under Option Compare Text so do "abc" and
    ''' "ABC".
    ''' </summary>
    Private Function HayCambio(ByVal obj1 As Object, ByVal obj2 As Object) As Boolean
        If obj1 Is Nothing And obj2 Is Nothing Then
            Return False
        ElseIf obj1 Is Nothing And obj2 IsNot Nothing Then
            Return True
        ElseIf obj1 IsNot Nothing And obj2 Is Nothing Then
            Return True
        ElseIf obj1.ToString = obj2.ToString Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Editing IDParametro is cancelled unless the grid's Row is -1, the position of the row being
    ''' added, so the keys of existing rows cannot be changed.
    ''' </summary>
    Protected Overridable Sub GridParametros_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridParametros.EditingCell
        If e.Column.Key = "IDParametro" Then
            e.Cancel = (Me.GridParametros.Row <> -1)
        End If

    End Sub

    ''' <summary>
    ''' Reconfigures the columns for each newly selected row. A system row is fully locked. Any
    ''' other row reopens its attributes, enables the subgroup search only when a group is set, and
    ''' then applies the rules for its type, or -1 when it has none.
    ''' </summary>
    Protected Overridable Sub GridParametros_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GridParametros.SelectionChanged
        If Me.GridParametros.GetValue("Sistema") IsNot DBNull.Value AndAlso Me.GridParametros.GetValue("Sistema") = True Then     'El valor sistema está activado
            ActualizarSistema(True)
        Else                'Inicilizar a valores por defecto según el tipo
            ActualizarSistema(False)
            If Me.GridParametros.GetValue("IDGrupoParametro") IsNot Nothing AndAlso Me.GridParametros.GetValue("IDGrupoParametro") IsNot DBNull.Value Then
                Me.GridParametros.Columns("IDSubGrupoParametro").EditType = EditType.TextBox
                Me.GridParametros.Columns("IDSubGrupoParametro").ButtonStyle = ButtonStyle.Ellipsis
            Else
                Me.GridParametros.Columns("IDSubGrupoParametro").EditType = EditType.NoEdit
                Me.GridParametros.Columns("IDSubGrupoParametro").ButtonStyle = ButtonStyle.NoButton
            End If
            If Me.GridParametros.GetValue("TipoParametro") IsNot Nothing AndAlso Me.GridParametros.GetValue("TipoParametro") IsNot DBNull.Value Then
                ' The cell value is converted implicitly to the Integer parameter.
                ActualizarTipoParametro(Me.GridParametros.GetValue("TipoParametro"))
            Else
                ActualizarTipoParametro(-1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' HayCambio stops the handler when the value is unchanged, so re-confirming the same entry
    ''' does not clear the columns that depend on it.
    ''' </summary>
    Protected Overridable Sub GridParametros_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GridParametros.UpdatingCell
        If HayCambio(e.Value, e.InitialValue) = False Then
            Exit Sub
        End If
        Dim busqAvanzac As UI.AdvSearchColumn
        Select Case e.Column.Key
            Case "Sistema"
                ' Unchecking Sistema on an existing row locks all dependent columns; they reopen
                ' on the next SelectionChanged, which reapplies the type rules.
                If Me.GridParametros.Row <> -1 Then
                    If e.Value IsNot DBNull.Value AndAlso e.Value = True Then
                        ActualizarSistema(True)
                    Else
                        ActualizarSistema(False)
                        QuitarBusqAvanzadaValor()
                        Me.GridParametros.Columns("IDSubGrupoParametro").EditType = EditType.NoEdit
                        Me.GridParametros.Columns("Entidad").EditType = EditType.NoEdit
                        Me.GridParametros.Columns("CampoEntidad").EditType = EditType.NoEdit
                        Me.GridParametros.Columns("NombEnumerado").EditType = EditType.NoEdit
                        Me.GridParametros.Columns("Valor").EditType = EditType.NoEdit
                    End If
                End If
            Case "TipoParametro"
                ' Clearing the type-dependent values first means ActualizarTipoParametro sees them
                ' as null. For prtEntidad, for example, CampoEntidad and Valor stay locked until
                ' an entity is picked.
                Me.GridParametros.SetValue("Entidad", DBNull.Value)
                Me.GridParametros.SetValue("CampoEntidad", DBNull.Value)
                Me.GridParametros.SetValue("NombEnumerado", DBNull.Value)
                Me.GridParametros.SetValue("Valor", DBNull.Value)
                If e.Value IsNot Nothing AndAlso e.Value IsNot DBNull.Value Then
                    ActualizarTipoParametro(e.Value)
                Else
                    ActualizarTipoParametro(-1)
                End If
            Case "IDGrupoParametro"
                ' A new group clears the subgroup, because the subgroup search is filtered by
                ' group in GridParametros_AdvSearchSetPredefinedFilter.
                Me.GridParametros.SetValue("IDSubGrupoParametro", DBNull.Value)
                If e.Value IsNot Nothing AndAlso e.Value IsNot DBNull.Value Then
                    Me.GridParametros.Columns("IDSubGrupoParametro").ButtonStyle = ButtonStyle.Ellipsis
                    Me.GridParametros.Columns("IDSubGrupoParametro").EditType = EditType.DropDownList
                Else
                    Me.GridParametros.Columns("IDSubGrupoParametro").ButtonStyle = ButtonStyle.NoButton
                    Me.GridParametros.Columns("IDSubGrupoParametro").EditType = EditType.NoEdit
                End If
            Case "Entidad"
                ' The field list and the value both depend on the entity, so both are cleared and
                ' Valor's lookup is removed before the new field list is loaded.
                Me.GridParametros.SetValue("CampoEntidad", DBNull.Value)
                Me.GridParametros.SetValue("Valor", DBNull.Value)
                QuitarBusqAvanzadaValor()
                Me.GridParametros.Columns("Valor").EditType = EditType.NoEdit
                If e.Value IsNot Nothing AndAlso e.Value IsNot DBNull.Value Then
                    CargarGridCamposEntidad(e.Value)
                    Me.GridParametros.Columns("CampoEntidad").EditType = EditType.DropDownList
                Else
                    Me.GridParametros.Columns("CampoEntidad").EditType = EditType.NoEdit
                End If
            Case "CampoEntidad"
                Me.GridParametros.SetValue("Valor", DBNull.Value)
                If e.Value IsNot Nothing AndAlso e.Value IsNot DBNull.Value Then
                    Me.GridParametros.Columns("Valor").EditType = EditType.TextBox
                    ' Registers an advanced search on Valor over the chosen entity and field;
                    ' QuitarBusqAvanzadaValor is what removes it again.
                    busqAvanzac = New UI.AdvSearchColumn("Valor", CStr(Me.GridParametros.GetValue("Entidad")).ToString, CStr(e.Value).ToString)
                    Me.GridParametros.AdvSearchColumns.Add(busqAvanzac)
                Else
                    QuitarBusqAvanzadaValor()
                    Me.GridParametros.Columns("Valor").EditType = EditType.NoEdit
                End If
            Case "NombEnumerado"
                Me.GridParametros.SetValue("Valor", DBNull.Value)
                If e.Value IsNot Nothing AndAlso e.Value IsNot DBNull.Value Then
                    CargarGridMiembrosEnumerado(CStr(e.Value))
                    Me.GridParametros.Columns("Valor").EditType = EditType.DropDownList
                Else
                    Me.GridParametros.Columns("Valor").EditType = EditType.NoEdit
                End If
            Case "Valor"

                ' Only the row whose IDParametro equals SIIParam_ModoPruebas asks for
                ' confirmation. Choosing Cancel sets e.Cancel, so the cell keeps its previous
                ' value.
                If Me.GridParametros.Value("IDParametro") = SIIParam_ModoPruebas Then
                    'Mensaje de advertencia de que está cambiando
                    '   el tipo de integracion
                    If ExpertisApp.GenerateMessage("ATENCION!!! El cambio que va a realizar implica cambiar el Modo de Trabajo en Real o Pruebas en los servicios de Hacienda. ¿Desea continuar?", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Cancel Then
                        e.Cancel = True
                    Else
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Limits the subgroup search to subgroups of the row's current group.
    ''' </summary>
    Protected Overridable Sub GridParametros_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridParametros.AdvSearchSetPredefinedFilter
        If e.Key = "IDSubGrupoParametro" Then
            e.Filter.Add("IDGrupoParametro", FilterOperator.Equal, Me.GridParametros.GetValue("IDGrupoParametro"))
        End If
    End Sub
    ''' <summary>
    ''' A click inside a cell of the DescLarga column opens the long-text editor; clicks in other
    ''' columns or areas do nothing.
    ''' </summary>
    Protected Overridable Sub GridParametros_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GridParametros.Click
        Dim ht As Janus.Windows.GridEX.GridArea
        ht = Me.GridParametros.HitTest
        If ht = Janus.Windows.GridEX.GridArea.Cell Then
            Dim col As Janus.Windows.GridEX.GridEXColumn
            col = Me.GridParametros.ColumnFromPoint()

            If Not IsNothing(col) Then
                Select Case col.Key
                    Case "DescLarga"
                        FormularioObservaciones()
                    Case Else
                End Select
            End If
        End If
    End Sub
    ''' <summary>
    ''' A null description is shown as empty text, and the edited text is written back only when the
    ''' dialog returns OK.
    ''' </summary>
    Protected Overridable Sub FormularioObservaciones()
        Dim texto As New CommonClasses.FormularioTexto
        texto.Texto = CStr(Engine.Global.Nz(Me.GridParametros.GetValue("DescLarga"), String.Empty))
        If texto.ShowDialog = DialogResult.OK Then
            Me.GridParametros.SetValue("DescLarga", texto.Texto)
        End If
    End Sub
    ''' <summary>
    ''' Holds the AdvSearch control most recently created for Valor; a new one is built on each
    ''' custom edit.
    ''' </summary>
    Dim WithEvents AdvS As AdvSearch
    ''' <summary>
    ''' Valor gets the search editor only when both Entidad and CampoEntidad have a value. Otherwise
    ''' the user gets an information message and no edit control is set.
    ''' </summary>
    Protected Overridable Sub GridParametros_InitCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.InitCustomEditEventArgs) Handles GridParametros.InitCustomEdit
        Dim campo As String
        campo = e.Column.Key
        Select Case campo
            Case "Valor"
                If Engine.Global.Length(Me.GridParametros.GetValue("Entidad")) > 0 AndAlso Engine.Global.Length(Me.GridParametros.GetValue("CampoEntidad")) > 0 Then
                    AdvS = New AdvSearch
                    AdvS.EntityName = CStr(Me.GridParametros.GetValue("Entidad"))
                    AdvS.SecondaryDataFields = CStr(Me.GridParametros.GetValue("CampoEntidad"))
                    AdvS.Value = e.Value
                    AdvS.Text = CStr(Engine.Global.Nz(e.Value, String.Empty))
                    e.EditControl = AdvS
                    e.EditControl.Dock = DockStyle.Fill
                Else
                    ExpertisApp.GenerateMessage("Parámetro de Tipo Entidad sin Entidad o Campo de Entidad.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Copies the search control's text into the cell only when it differs from the cell's value,
    ''' with both sides passed through Nz first.
    ''' </summary>
    Protected Overridable Sub GridParametros_EndCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EndCustomEditEventArgs) Handles GridParametros.EndCustomEdit
        Dim campo As String = e.Column.Key
        Dim SAdv As AdvSearch
        If campo = "Valor" Then
            SAdv = CType(e.EditControl, AdvSearch)
            If Engine.Global.Nz(SAdv.Text, String.Empty) <> Engine.Global.Nz(e.Value, String.Empty) Then
                e.Value = SAdv.Text
            End If
        End If
    End Sub

    Protected Overridable Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAceptar.Click
        ' GetChanges returns Nothing when no row changed, so saving is skipped and the flag is
        ' left untouched.
        If CType(Me.GridParametros.DataSource, DataTable).GetChanges IsNot Nothing Then
            ' Looks among the changed rows for the mode parameter's ID, quoted, to decide whether
            ' the caller must react to a mode change.
            Dim dr() As DataRow = CType(Me.GridParametros.DataSource, DataTable).GetChanges.Select("IDParametro = " & Engine.Global.Quoted(SIIParam_ModoPruebas))
            If dr IsNot Nothing AndAlso dr.Count > 0 Then
                mCambioEnModoPruebas = True
            End If
            ' Saves only after the check above, which reads the pending changes.
            Me.UpdateData(True)
        End If
        ' Setting DialogResult on the modal form closes it and returns OK to AbrirFormulario.
        DialogResult = DialogResult.OK
    End Sub
    Protected Overridable Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancelar.Click
        ' Cancel always reports no mode change and closes without saving.
        mCambioEnModoPruebas = False
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
