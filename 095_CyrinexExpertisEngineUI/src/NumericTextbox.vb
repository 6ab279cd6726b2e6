' Numeric edit box that takes its colours, font, flat border and currency value type from
' Settings, and paints its own border on top of the base control. The Value setter assigns only
' when the value really changes, then pushes it to the data binding through
' BindingUtil.EndCurrentEdit. OnValidating and OnValidated share the mblnValidating flag:
' validation events reach the base class only when the control is unbound or its value differs
' from the bound source's current field. FieldRestriction hides the control or makes it read-only,
' and the Visible and ReadOnly setters refuse to undo that restriction. The Change event follows
' text changes, but it stays off while a binding is formatting a value into the control.
Imports System.ComponentModel
Imports System.ComponentModel.Design.Serialization
Imports Cyrinex.Expertis.Engine
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls

<ToolboxBitmap(GetType(NumericTextBox)), DesignerSerializer("Cyrinex.Expertis.Engine.UI.Design.ControlSerializer, Expertis.Engine.UI.Design", GetType(CodeDomSerializer))> _
Public Class NumericTextBox
    Inherits NumericEditBox
    Implements IFieldSecurity
    Implements IChangeSender

#Region "Miembros"
    ''' <summary>
    ''' Set by OnValidating when validation should run and cleared by OnValidated. While it is true,
    ''' a repeated OnValidating skips the binding comparison and goes straight to the base call.
    ''' </summary>
    Private mblnValidating As Boolean  'Variable miembro utilizada para forzar la validación del control. Revisar Evento Validating

    ''' <summary>
    ''' Name of the bound property. It is used as the key into DataBindings and is passed to
    ''' BindingUtil.EndCurrentEdit.
    ''' </summary>
    Public Const BindableProperty As String = "Value"

#End Region

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' These styles are applied at construction. The matching property overrides below are
        ' hidden from designer serialization, so forms do not store them and always get the values
        ' from Settings when the control is created.
        Me.BackColor = Settings.TextBoxBackColor
        Me.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.FlatBorderColor = Settings.FlatBorderColor
        Me.Font = Settings.TextBoxFont
        Me.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.ValueType = NumericEditValueType.Currency
        Me.DisabledBackColor = Color.White
        'Add any initialization after the InitializeComponent() call
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

#End Region

    ''' <summary>
    ''' The DefaultValue matches the Flat style set in the constructor, so the designer treats Flat
    ''' as unchanged and does not write it to form code. TextAlignment below works the same way with
    ''' Far.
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
    <DefaultValue(GetType(Janus.Windows.GridEX.TextAlignment), "Far")> _
    Public Shadows Property TextAlignment() As Janus.Windows.GridEX.TextAlignment
        Get
            Return MyBase.TextAlignment
        End Get
        Set(ByVal Value As Janus.Windows.GridEX.TextAlignment)
            MyBase.TextAlignment = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Shadows Property FlatBorderColor() As System.Drawing.Color
        Get
            Return MyBase.FlatBorderColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            MyBase.FlatBorderColor = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overrides Property Font() As System.Drawing.Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal Value As System.Drawing.Font)
            MyBase.Font = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Shadows Property BackColor() As System.Drawing.Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            MyBase.BackColor = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Shadows Property AutoScrollMargin() As System.Drawing.Size
        Get
            Return MyBase.AutoScrollMargin
        End Get
        Set(ByVal Value As System.Drawing.Size)
            MyBase.AutoScrollMargin = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Shadows Property AutoScrollMinSize() As System.Drawing.Size
        Get
            Return MyBase.AutoScrollMinSize
        End Get
        Set(ByVal Value As System.Drawing.Size)
            MyBase.AutoScrollMinSize = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter does nothing when AreDifferents reports no change: no base assignment and no push
    ''' to the binding. When the value does change, the new value is sent to the data source
    ''' straight away instead of waiting for validation.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Shadows Property Value() As Object
        Get
            Return MyBase.Value
        End Get
        Set(ByVal val As Object)
            If AreDifferents(MyBase.Value, val) Then
                MyBase.Value = val
                Call BindingUtil.EndCurrentEdit(Me, BindableProperty, val)
            End If
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Shadows Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal val As String)
            MyBase.Text = val
        End Set
    End Property

    <DefaultValue(GetType(NumericEditValueType), "Double")> _
    Public Shadows Property ValueType() As NumericEditValueType
        Get
            Return MyBase.ValueType
        End Get
        Set(ByVal Value As NumericEditValueType)
            MyBase.ValueType = Value
        End Set
    End Property

    ''' <summary>
    ''' Focus swaps the background to GotFocusColor, and LostFocus restores TextBoxBackColor.
    ''' Assigning BackColor elsewhere lasts only until the next focus change.
    ''' </summary>
    Private Sub NumericTextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        Me.BackColor = Settings.GotFocusColor
    End Sub

    Private Sub NumericTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
        Me.BackColor = Settings.TextBoxBackColor
    End Sub

    ''' <summary>
    ''' The border is drawn after the base paint so it sits on top. The width and height are reduced
    ''' by 1 because DrawRectangle with a one-pixel pen covers x to x+width. For example, a 100x20
    ''' control gets a rectangle from 0,0 to 99,19, which is exactly its last pixel row and column.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        Using borderPen As New Pen(Me.FlatBorderColor)
            e.Graphics.DrawRectangle(borderPen, 0, 0, Me.Width - 1, Me.Height - 1)
        End Using
    End Sub

#Region "Soporte de BindingSource"
    ''' <summary>
    ''' Se fuerza el evento Validating si se está enlazado al origen de datos mediante
    ''' BindingSource y su valor ha cambiado. 
    ''' (ya que cuando se produce un enlace mediante BindingSource el control no
    ''' provoca este evento, a pesar de cambiar el valor de la Propiedad enlazada)
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        ' Only evaluated when no validation is pending. With no binding on Value, validation
        ' always runs. With an active binding, it runs only when the value differs from the
        ' source: a control value of 10 against a stored 12 validates, while 12 against 12 does
        ' not. A binding that exists but is not binding leaves the flag false, so Validating is
        ' suppressed.
        If Not mblnValidating Then
            Dim b As Binding = Me.DataBindings(BindableProperty)
            If b Is Nothing Then
                mblnValidating = True
            ElseIf b.IsBinding Then
                mblnValidating = Not AreEquals(Value, b.BindingManagerBase.Current(b.BindingMemberInfo.BindingField))
            End If
        End If
        If mblnValidating Then MyBase.OnValidating(e)
    End Sub

    ''' <summary>
    ''' Al provocarse el evento Validated volvemos a situar en valor por defecto
    ''' la variable mblnValidating
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub OnValidated(ByVal e As System.EventArgs)
        ' Validated is passed on only for a validation that OnValidating let through. The flag is
        ' then reset so the next focus change is evaluated afresh.
        If mblnValidating Then
            MyBase.OnValidated(e)
            mblnValidating = False
        End If
    End Sub

    ''' <summary>
    ''' if there's a DataBinding exists hook to it's Parse and Format event
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub OnBindingContextChanged(ByVal e As System.EventArgs)
        ' Removing the handler before adding it keeps one subscription when BindingContext changes
        ' more than once. Only bindings added after this point get their Format and
        ' BindingComplete handlers attached.
        MyBase.OnBindingContextChanged(e)
        RemoveHandler Me.DataBindings.CollectionChanged, AddressOf DataBindings_CollectionChanged
        AddHandler Me.DataBindings.CollectionChanged, AddressOf DataBindings_CollectionChanged
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        ' Enter is treated as Tab, so pressing Enter moves focus to the next control through
        ' normal dialog-key processing.
        If keyData = Keys.Enter Then
            keyData = Keys.Tab
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
#End Region

#Region " Seguridad "
    <DefaultValue(True)> _
    Public Shadows Property Visible() As Boolean
        Get
            Return MyBase.Visible
        End Get
        Set(ByVal Value As Boolean)
            ' Setting True is ignored while the restriction is exactly NotVisible. Setting False
            ' always goes through.
            If Value And _FieldRestriction = Cyrinex.Expertis.Engine.FieldRestriction.NotVisible Then
            Else
                MyBase.Visible = Value
            End If
        End Set
    End Property

    <DefaultValue(False)> _
    Public Shadows Property [ReadOnly]() As Boolean
        Get
            Return MyBase.ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            ' True is always applied. False is applied only when the restriction is not exactly
            ' ReadOnly, so a read-only-restricted control cannot be made editable again through
            ' this property.
            If Value OrElse _FieldRestriction <> Cyrinex.Expertis.Engine.FieldRestriction.ReadOnly Then
                MyBase.ReadOnly = Value
            End If
        End Set
    End Property

    Private _FieldRestriction As Cyrinex.Expertis.Engine.FieldRestriction
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <DefaultValue(GetType(Cyrinex.Expertis.Engine.FieldRestriction), "None")> _
    Public Property FieldRestriction() As Cyrinex.Expertis.Engine.FieldRestriction Implements IFieldSecurity.FieldRestriction
        Get
            Return _FieldRestriction
        End Get
        Set(ByVal Value As Cyrinex.Expertis.Engine.FieldRestriction)
            ' The value is stored first, because the Visible and ReadOnly setters check it. The
            ' NotVisible bit takes precedence: the control is hidden and ReadOnly is not touched.
            ' Otherwise the ReadOnly bit makes the control read-only. Clearing bits here does not
            ' restore visibility or editing.
            _FieldRestriction = Value
            If (Value And Cyrinex.Expertis.Engine.FieldRestriction.NotVisible) <> 0 Then
                Me.Visible = False
            ElseIf (Value And Cyrinex.Expertis.Engine.FieldRestriction.ReadOnly) <> 0 Then
                Me.ReadOnly = True
            End If
        End Set
    End Property
#End Region

#Region " Eventos "
    ''' <summary>
    ''' Gates the Change event. It stays false until a binding is added, is turned off by Format and
    ''' is turned back on by BindingComplete.
    ''' </summary>
    Dim canRaiseChange As Boolean = False
    Public Event Change As IChangeSender.ChangeEventHandler Implements IChangeSender.Change
    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        MyBase.OnTextChanged(e)
        ' Change is raised only when the gate is open and the control is both enabled and
        ' editable. Text changes on a disabled or read-only control never reach subscribers.
        If canRaiseChange AndAlso Me.Enabled AndAlso Not Me.ReadOnly Then
            RaiseEvent Change(Me, e)
        End If
    End Sub
    Private Sub DataBindings_CollectionChanged(ByVal sender As Object, ByVal e As CollectionChangeEventArgs)
        Dim bndg As Binding = TryCast(e.Element, Binding)
        If bndg IsNot Nothing Then
            ' Formatting is enabled on every binding that passes through here, whether it is being
            ' added or removed. On add, the binding's handlers are hooked and Change is allowed at
            ' once. On remove, the handlers are unhooked but canRaiseChange keeps its current
            ' value.
            bndg.FormattingEnabled = True
            If e.Action = CollectionChangeAction.Add Then
                AddHandler bndg.Format, AddressOf bndg_Format
                AddHandler bndg.BindingComplete, AddressOf bndg_BindingComplete
                canRaiseChange = True
            ElseIf e.Action = CollectionChangeAction.Remove Then
                RemoveHandler bndg.Format, AddressOf bndg_Format
                RemoveHandler bndg.BindingComplete, AddressOf bndg_BindingComplete
            End If
        End If
    End Sub
    Private Sub bndg_BindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.BindingCompleteEventArgs)
        canRaiseChange = True
    End Sub
    Private Sub bndg_Format(ByVal sender As Object, ByVal e As ConvertEventArgs)
        ' A Format call closes the gate, so the text change caused by the binding writing its
        ' formatted value does not count as a Change. BindingComplete reopens the gate afterwards.
        canRaiseChange = False
    End Sub
#End Region

End Class
