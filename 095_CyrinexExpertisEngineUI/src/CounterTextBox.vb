#Region " Imports "
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.ComponentModel.Design.Serialization
Imports System.Globalization
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls

Imports Cyrinex.Expertis.Engine
#End Region

''' <summary>
''' Caja de texto para seleccionar un contador de la entidad desde una ventana desplegable.
''' </summary>
<ToolboxBitmap(GetType(CounterTextBox)), _
DesignerSerializer("Cyrinex.Expertis.Engine.UI.Design.ControlSerializer, Expertis.Engine.UI.Design", GetType(CodeDomSerializer))> _
Public Class CounterTextBox
    Implements INeedData, IFieldSecurity

#Region "Variables privadas"
    ''' <summary>
    ''' Administrador de datos del formulario que contiene el control CounterTextBox
    ''' </summary>
    Private oDataManager As IDataManager

    ''' <summary>
    ''' Datatable con los contadores de la entidad
    ''' </summary>
    ''' <remarks>Sólo se cargarán para pintar el grid al pedir la ventana</remarks>
    Dim dttCounters As DataTable

    ''' <summary>
    ''' True while a validation pass that writes to the record is in progress. It is set in
    ''' OnValidating and cleared in OnValidated.
    ''' </summary>
    Private mblnValidating As Boolean

    ''' <summary>Nombre de la propiedad de enlace de datos</summary>
    Public Const BindableProperty As String = "Text"
    ''' <summary>
    ''' Field of the bound row that receives the chosen counter's ID. It must exist in the data
    ''' source, or CounterID throws.
    ''' </summary>
    Public Const CounterIDField As String = "IDContador"

    ''' <summary>
    ''' Only one list per text box. Closing it raises Closed, which copies the selection back.
    ''' </summary>
    Private WithEvents _CountersWindow As CountersWindow

    Private _FieldRestriction As FieldRestriction
#End Region

#Region " Inicialización "
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.BackColor = Settings.TextBoxBackColor
        Me.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.FlatBorderColor = Settings.FlatBorderColor
        Me.Font = Settings.TextBoxFont
        Me.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.Image
        Me.ButtonImageSize = New Size(15, 15)
        Me.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Flat
        Me.ControlStyle.ControlColor = Settings.FormBackColor
        Me.DisabledBackColor = Color.White
        Me.ButtonImage = Resources.CountersListIcon.ToBitmap
    End Sub

#End Region

#Region " Miembros de INeedData "

    ''' <summary>Obtiene o asigna el administrador de datos</summary>
    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property DataManager() As IDataManager _
      Implements INeedData.DataManager
        Get
            Return oDataManager
        End Get
        Set(ByVal Value As IDataManager)
            oDataManager = Value
        End Set
    End Property

#Region "Datos necesarios"

    '''<summary>
    ''' Nombre para el uso por el administrador de datos.
    '''</summary>
    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Private ReadOnly Property INeedData_Name() As String Implements INeedData.Name
        Get
            Return MyBase.Name
        End Get
    End Property

    Private ReadOnly Property INeedData_NeededData(ByVal action As DataProviderActions) As RelatedData Implements INeedData.NeededData
        Get
            Return NeededData(action)
        End Get
    End Property

    ''' <summary>
    ''' Necesidad de datos para las relaciones necesarias.
    ''' </summary>
    ReadOnly Property NeededData(Optional ByVal action As DataProviderActions = DataProviderActions.All) As RelatedData
        Get
            ' Counters are only requested for Load. Any other action returns Nothing. The
            ' filter uses the DataManager's entity, so DataManager must be set before this is
            ' read.
            If action = DataProviderActions.Load Then
                Dim relatedData As New RelatedData
                relatedData.EntityName = "EntidadContador"
                relatedData.Name = MyBase.Name
                relatedData.RelationMode = RelationMode.Parent
                relatedData.ViewName = "NetEntityCounters"
                relatedData.FilterCriteria = New StringFilterItem("Entidad", oDataManager.EntityName)
                Return relatedData
            End If
        End Get
    End Property

#End Region

#Region "Datos actualizados"
    ''' <summary>Datos actualizados por el control.</summary>
    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    ReadOnly Property UpdatedData() As UpdatedData Implements INeedData.UpdatedData
        Get
            Return Nothing
        End Get
    End Property
#End Region

#Region "Acciones"

    ''' <summary>
    ''' Acción a realizar cuando se cancela la edición de datos.
    ''' </summary>
    Public Sub CancelData() Implements INeedData.CancelData
    End Sub

#End Region

#Region "Asignación de datos"
    ''' <summary>Método para rellenar datos.</summary>
    ''' <param name="Action">Acción ejecutada</param>
    ''' <param name="data">DataTable con los contadores de la entidad</param>
    Public Sub SetData(ByVal action As DataProviderActions, ByVal data As DataTable) _
      Implements INeedData.SetData
        ' Stores the counters table for the list, whatever the action. The list only opens
        ' when this table has rows.
        dttCounters = data
    End Sub

    ''' <summary>
    ''' Acción que realizar cuando se llama a un método de negocio
    ''' </summary>
    Public Sub BusinessCalled() Implements INeedData.BusinessCalled

    End Sub

    ''' <summary>Indica que las reglas de negocio deseadas se implementan en el DataManager.</summary>
    Public ReadOnly Property BusinessRulesByDataManager() As Boolean _
      Implements INeedData.BusinessRulesByDataManager

        Get
            Return False
        End Get
    End Property

#End Region

#Region "Asignación de vínculos"

    Private Function GetCurrentID(Optional ByVal generate As Boolean = True) As System.Guid Implements INeedData.GetCurrentID
    End Function

    ''' <summary>Indica el vínculo actual que tiene el control para situar los datos.</summary>
    ''' <param name="parentLinkFields">Campos de vínculo en la tabla padre.</param>
    ''' <param name="linkFields">Campos de vínculo en la tabla hija.</param>
    Public Sub SetCurrentLink(ByVal parentLinkFields() As String, ByVal linkFields() As String, ByRef Row As System.Data.DataRow) Implements INeedData.SetCurrentLink

    End Sub

    ''' <summary>Identificador del control que necesite datos.</summary>
    Private ReadOnly Property ID() As Integer Implements INeedData.ID
        Get
            Return Me.GetHashCode
        End Get
    End Property

    ''' <summary>Control padre del actual que necesita los datos, puede ser <c>Nothing</c>.</summary>
    Private Property ParentData() As INeedData Implements INeedData.ParentData
        Get
        End Get
        Set(ByVal Value As INeedData)
        End Set
    End Property

    ''' <summary>Nombres de los campos de vínculos del control.</summary>
    Private Property LinkFields() As String() Implements INeedData.LinkFields
        Get
        End Get
        Set(ByVal value() As String)
        End Set
    End Property

    ''' <summary>Nombres de los campos de vínculos que se toman del control padre.</summary>
    Private Property ParentLinkFields() As String() Implements INeedData.ParentLinkFields
        Get
        End Get
        Set(ByVal Value() As String)
        End Set
    End Property

#End Region

#Region "Orden de actualización"
    ''' <summary>Orden de actualización del control.</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Property UpdateOrder() As Integer Implements INeedData.UpdateOrder
        Get
            Return 0
        End Get
        Set(ByVal Value As Integer)
        End Set
    End Property
#End Region

#End Region

#Region " Propiedades "
    ''' <summary>
    ''' Estilo del ribete del componente
    ''' </summary>
    <DefaultValue(GetType(Janus.Windows.GridEX.BorderStyle), "Flat")> _
    Public Shadows Property BorderStyle() As Janus.Windows.GridEX.BorderStyle
        Get
            Return MyBase.BorderStyle
        End Get
        Set(ByVal Value As Janus.Windows.GridEX.BorderStyle)
            MyBase.BorderStyle = Value
        End Set
    End Property

    ''' <summary>
    ''' Alineación del texto dentro del control
    ''' </summary>
    <DefaultValue(GetType(Janus.Windows.GridEX.TextAlignment), "Near")> _
    Public Shadows Property TextAlignment() As Janus.Windows.GridEX.TextAlignment
        Get
            Return MyBase.TextAlignment
        End Get
        Set(ByVal Value As Janus.Windows.GridEX.TextAlignment)
            MyBase.TextAlignment = Value
        End Set
    End Property

    ''' <summary>
    ''' Color del ribete (Sólo afecta si la propiedad <italic>BorderStyle</italic> es <italic>Flat</italic>
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Shadows Property FlatBorderColor() As Color
        Get
            Return MyBase.FlatBorderColor
        End Get
        Set(ByVal Value As Color)
            MyBase.FlatBorderColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Color de fondo del control
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Shadows Property BackColor() As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal Value As Color)
            MyBase.BackColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Fuente del texto del control
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overrides Property Font() As Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal Value As Font)
            MyBase.Font = Value
        End Set
    End Property

    ''' <summary>
    ''' AutoScrollMargin del control
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Shadows Property AutoScrollMargin() As Size
        Get
            Return MyBase.AutoScrollMargin
        End Get
        Set(ByVal Value As Size)
            MyBase.AutoScrollMargin = Value
        End Set
    End Property

    ''' <summary>
    ''' AutoScrollMinSize del control
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Shadows Property AutoScrollMinSize() As Size
        Get
            Return MyBase.AutoScrollMinSize
        End Get
        Set(ByVal Value As Size)
            MyBase.AutoScrollMinSize = Value
        End Set
    End Property

    ''' <summary>
    ''' Estilo del botón del control
    ''' </summary>
    <DefaultValue(GetType(Janus.Windows.GridEX.EditControls.EditButtonStyle), "Image")> _
    Public Shadows Property ButtonStyle() As Janus.Windows.GridEX.EditControls.EditButtonStyle
        Get
            Return MyBase.ButtonStyle
        End Get
        Set(ByVal Value As Janus.Windows.GridEX.EditControls.EditButtonStyle)
            MyBase.ButtonStyle = Value
        End Set
    End Property

    ''' <summary>
    ''' Estilo visual del control
    ''' </summary>
    <DefaultValue(GetType(Janus.Windows.GridEX.VisualStyle), "Standard")> _
    Public Shadows Property VisualStyle() As Janus.Windows.GridEX.VisualStyle
        Get
            Return MyBase.VisualStyle
        End Get
        Set(ByVal Value As Janus.Windows.GridEX.VisualStyle)
            MyBase.VisualStyle = Value
        End Set
    End Property

    ''' <summary>
    ''' Tamaño de la imagen del botón
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Shadows Property ButtonImageSize() As Size
        Get
            Return MyBase.ButtonImageSize
        End Get
        Set(ByVal Value As Size)
            MyBase.ButtonImageSize = Value
        End Set
    End Property

    ''' <summary>
    ''' Imagen del botón
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Shadows Property ButtonImage() As Image
        Get
            Return MyBase.ButtonImage
        End Get
        Set(ByVal Value As Image)
            MyBase.ButtonImage = Value
        End Set
    End Property

    ''' <summary>
    ''' Estilo de control
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property ControlStyle() As Janus.Windows.GridEX.ControlStyle
        Get
            Return MyBase.ControlStyle
        End Get
    End Property
#End Region
#Region "Sobrecargas"
    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            ' Only a real change is written, and it is pushed to the binding at once instead
            ' of waiting for validation.
            If (AreDifferents(MyBase.Text, value)) Then
                MyBase.Text = value
                BindingUtil.EndCurrentEdit(Me, BindableProperty, value)
            End If
        End Set
    End Property

    Private Sub CounterTextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        Me.BackColor = Settings.GotFocusColor
    End Sub

    Private Sub CounterTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        Me.BackColor = Settings.TextBoxBackColor
    End Sub

    Protected Overrides Sub OnButtonClick(ByVal e As EventArgs)
        MyBase.OnButtonClick(e)
        OpenCountersWindow()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        If Not Me.Enabled Then
            ' Draws a one-pixel frame while disabled. Width-1 and Height-1 keep it inside the
            ' control, because DrawRectangle covers one pixel beyond the given size.
            Using borderPen As New Pen(Me.FlatBorderColor)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Controla los cambios en el componente. 
    ''' Desvirtúa la rutina estándar <c>OnValidating</c> de tal forma que comprueba si se ha modificado  
    ''' el componente para escribirlo en el DataManager o no.
    ''' </summary>
    ''' <param name="e">Información sobre el evento.</param>
    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        ' Decides once per validation pass whether to write. With no binding it always
        ' validates. When bound, it validates only if the text differs from the bound field. A
        ' binding that exists but is not binding leaves the flag False and skips base
        ' validation.
        If Not mblnValidating Then
            Dim oBinding As Binding = Me.DataBindings.Item(BindableProperty)

            If oBinding Is Nothing Then
                mblnValidating = True
            ElseIf oBinding.IsBinding Then
                Dim oValueObject As Object = oBinding.BindingManagerBase.Current
                mblnValidating = Not AreEquals(Me.Text, oValueObject(oBinding.BindingMemberInfo.BindingField))
            End If
        End If

        If mblnValidating Then
            ' Any edit that reaches validation clears the counter ID in the bound row, since
            ' the typed text no longer comes from a chosen counter.
            CounterID = Nothing
            MyBase.OnValidating(e)
        End If
    End Sub

    ''' <summary>
    ''' Finaliza la validación del control
    ''' </summary>
    ''' <param name="e">Argumentos del evento</param>
    Protected Overrides Sub OnValidated(ByVal e As System.EventArgs)
        ' Pairs with OnValidating, so base Validated only runs for a pass that actually
        ' validated.
        If mblnValidating Then
            MyBase.OnValidated(e)
            mblnValidating = False
        End If
    End Sub

    ''' <summary>
    ''' Propiedad que determina el valor del control Invisible-Visible 
    ''' </summary>
    <System.ComponentModel.DefaultValue(True)> _
    Public Shadows Property Visible() As Boolean
        Get
            Return MyBase.Visible
        End Get
        Set(ByVal Value As Boolean)
            ' Under the Hidden restriction the control can't be shown again. Hiding is always
            ' allowed.
            If (Value And (_FieldRestriction = FieldRestriction.Hidden)) Then Return
            MyBase.Visible = Value
        End Set
    End Property

    ''' <summary>
    ''' Propiedad que determina el valor del control de solo lectura 
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Shadows Property [ReadOnly]() As Boolean
        Get
            Return MyBase.ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            ' Under the ReadOnly restriction the control can't be made editable. Setting it
            ' read-only is always allowed.
            If Value OrElse (_FieldRestriction <> FieldRestriction.ReadOnly) Then
                MyBase.ReadOnly = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nivel de acceso al campo
    ''' </summary>
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.DefaultValue(GetType(FieldRestriction), "None")> _
    Public Property FieldRestriction() As FieldRestriction Implements IFieldSecurity.FieldRestriction
        Get
            Return _FieldRestriction
        End Get
        Set(ByVal Value As FieldRestriction)
            ' Applies the restriction at once. Going back to None does not restore visibility
            ' or editability; those must be set again.
            _FieldRestriction = Value
            If Value = FieldRestriction.Hidden Then
                Me.Visible = False
            ElseIf Value = FieldRestriction.ReadOnly Then
                Me.ReadOnly = True
            End If
        End Set
    End Property
#End Region

#Region " Métodos "

    ''' <summary>
    ''' Al pulsar la tecla <italic>F4</italic> o el botón del control despliega la ventana de contadores.
    ''' </summary>
    Private Sub OpenCountersWindow()
        ' Only the ReadOnly restriction blocks the list. The control's own ReadOnly property
        ' does not.
        If Me.FieldRestriction = FieldRestriction.ReadOnly Then Return
        If Me.dttCounters Is Nothing OrElse Me.dttCounters.Rows.Count <= 0 Then Return

        Dim frmParent As Form = Me.FindForm
        ' The list only opens for new records. A form that is not a FormBase always qualifies.
        If Not Me.IsInNewState(frmParent) Then Return
        ' Screen point just under the control's bottom-left corner, where the list's top-left
        ' goes.
        Dim rect As Rectangle = Me.RectangleToScreen(New Rectangle(0, Me.Height, 0, 0))
        If Not Me._CountersWindow Is Nothing Then Me._CountersWindow.Close()
        Me._CountersWindow = New CountersWindow

        ' 18 pixels per row plus 1. Example: 5 counters give 91.
        Dim H As Integer = 1 + Me.dttCounters.Rows.Count * 18
        Dim frm As Form = Me.FindForm()
        If Not frm Is Nothing Then
            ' Trims the height so the list ends at the owning form's bottom edge. Example:
            ' form bottom 600, list top 550, 91 becomes 50.
            If (rect.Y + H > frm.DesktopBounds.Y + frm.DesktopBounds.Height) Then
                H = frm.DesktopBounds.Y + frm.DesktopBounds.Height - rect.Y
            End If
        End If
        Me._CountersWindow.SetDesktopBounds(rect.X, rect.Y, Me._CountersWindow.Width, H)
        Me._CountersWindow.CountersGrid.DataSource = dttCounters

        ' Owned by the form, so it stays above it and closes with it.
        frmParent.AddOwnedForm(Me._CountersWindow)

        Me._CountersWindow.Show()
    End Sub

    Private Function IsInNewState(ByVal f As Form) As Boolean
        If (f Is Nothing) Then Exit Function
        ' Returns False when there is no form. Otherwise it is True unless the form is a
        ' FormBase whose records are not New.
        Return Not (TypeOf f Is FormBase) OrElse (CType(f, FormBase).RecordsState = RecordsState.New)
    End Function

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public Property CounterID() As String
        Get
            ' Returns Nothing when unbound, when there is no current row, or when the field is
            ' null. It throws when the bound row has no IDContador field.
            Dim oBinding As Binding = Me.DataBindings.Item(BindableProperty)
            If oBinding IsNot Nothing AndAlso oBinding.IsBinding Then
                ' The binding's current item must be a BindingRow, or the cast fails.
                Dim drv As BindingRow = CType(oBinding.BindingManagerBase.Current, BindingRow)
                If drv IsNot Nothing Then
                    If drv.GetProperties.Find(CounterIDField, True) Is Nothing Then
                        Dim oApp As New BE.ApplicationService
                        Throw New Exception(ParseFormatString(oApp.GetMessageText("No existe el campo | en el origen de datos"), CounterIDField))
                    End If
                    If Not drv.mDRV.IsNull(CounterIDField) Then _
                        Return CType(drv.mDRV(CounterIDField), String)
                End If
            End If
            Exit Property
        End Get
        Set(value As String)
            ' Writes straight into the current bound row. Without a binding or a current row
            ' the value is dropped.
            Dim oBinding As Binding = Me.DataBindings.Item(BindableProperty)
            If Not oBinding Is Nothing AndAlso oBinding.IsBinding Then
                Dim drv As BindingRow = CType(oBinding.BindingManagerBase.Current, BindingRow)
                If Not drv Is Nothing Then
                    If drv.GetProperties.Find(CounterIDField, True) Is Nothing Then
                        Dim oApp As New BE.ApplicationService
                        Throw New Exception(ParseFormatString(oApp.GetMessageText("No existe el campo | en el origen de datos"), CounterIDField))
                    End If

                    drv.mDRV(CounterIDField) = value
                End If
            End If
        End Set
    End Property


#End Region

#Region "eventos del control"
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F4 Then
            ' F4 opens the list. The key still goes on to the base handler.
            OpenCountersWindow()
        ElseIf keyData = Keys.Enter Then
            ' Enter acts like Tab and moves focus to the next control.
            keyData = Keys.Tab
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub _CountersWindowClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _CountersWindow.Closed
        ' Only an OK result writes. The text is set before the ID.
        If Me._CountersWindow.DialogResult = System.Windows.Forms.DialogResult.OK Then
            Me.Text = Me._CountersWindow.Value
            Me.CounterID = Me._CountersWindow.CounterID
        End If
    End Sub

    Private mKeyDecimal As Boolean
    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        ' Remembers that the numeric keypad decimal key was pressed, so the next KeyPress can
        ' replace its character.
        mKeyDecimal = (e.KeyCode = Keys.Decimal AndAlso Not Me.ReadOnly)
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        If Me.mKeyDecimal Then
            Me.mKeyDecimal = False
            ' Inserts the current culture's decimal separator instead of the key's own
            ' character. Example: where the separator is a comma, the keypad key types a
            ' comma. CChar takes only the separator's first character.
            Dim kk As New KeyPressEventArgs(CChar(CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator))
            MyBase.OnKeyPress(kk)
            ' If the base handler leaves the character unhandled, it is typed over the
            ' selection. The original key press is always swallowed.
            If Not kk.Handled Then Me.SelectedText = kk.KeyChar
            e.Handled = True
        Else
            MyBase.OnKeyPress(e)
        End If
    End Sub

#End Region

End Class
