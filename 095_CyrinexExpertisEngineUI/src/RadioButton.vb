' A themed radio button bound through its BindableValue property. Checking it commits the new
' value to its binding, and its caption is shown translated. Field security can hide or disable
' it. The Change event is raised only for changes the data source did not cause: it is switched
' off while a binding formats a value into the control and back on when the binding completes.
' Validation events run only when the bound value differs from the data source.
Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine

<ToolboxBitmap(GetType(System.Windows.Forms.RadioButton)), System.ComponentModel.Design.Serialization.DesignerSerializer("Cyrinex.Expertis.Engine.UI.Design.ControlSerializer, Expertis.Engine.UI.Design", "System.ComponentModel.Design.Serialization.CodeDomSerializer")> _
Public Class RadioButton
    Implements IFieldSecurity
    Implements IChangeSender
    Implements ITranslated
    ''' <summary>
    ''' Set by OnValidating when validation should run and cleared by OnValidated, so the base
    ''' Validated fires only after a validation that actually ran.
    ''' </summary>
    Private mblnValidating As Boolean

    ''' <summary>
    ''' Name of the binding that Checked commits through BindingUtil and that OnValidating looks up.
    ''' </summary>
    Public Const BindableProperty As String = "BindableValue"

    ''' <summary>
    ''' Applies the label look from Settings at run time; Font, ForeColor and BackColor are hidden
    ''' from the designer serializer, so form code never overrides these values.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        BackColor = Settings.LabelBackColor
        Font = Settings.LabelFont
        ForeColor = Settings.LabelForeColor
        Me.UseThemes = False
        Me.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
    End Sub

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
    Public Overrides Property ForeColor() As System.Drawing.Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            MyBase.ForeColor = Value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overrides Property BackColor() As System.Drawing.Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            MyBase.BackColor = Value
        End Set
    End Property

    ''' <summary>
    ''' The DefaultValue attributes match the values set in the constructor, so the designer writes
    ''' VisualStyle and UseThemes only when they are changed.
    ''' </summary>
    <System.ComponentModel.DefaultValue(GetType(Janus.Windows.UI.VisualStyle), "Office2003")> _
        Public Overloads Property VisualStyle() As Janus.Windows.UI.VisualStyle
        Get
            Return MyBase.VisualStyle
        End Get
        Set(ByVal Value As Janus.Windows.UI.VisualStyle)
            MyBase.VisualStyle = Value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(GetType(Boolean), "False")> _
    Public Overloads Property UseThemes() As Boolean
        Get
            Return MyBase.UseThemes
        End Get
        Set(ByVal Value As Boolean)
            MyBase.UseThemes = Value
        End Set
    End Property

    ''' <summary>
    ''' Acts only on a real change, then hands the new value to BindingUtil.EndCurrentEdit for the
    ''' BindableProperty binding.
    ''' </summary>
    Public Overloads Property Checked() As Boolean
        Get
            Return MyBase.Checked
        End Get
        Set(ByVal Value As Boolean)
            If AreDifferents(MyBase.Checked, Value) Then
                MyBase.Checked = Value
                BindingUtil.EndCurrentEdit(Me, BindableProperty, Value)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Untranslated caption, kept so GetTranslations can report it and RefreshTranslations can
    ''' translate it again.
    ''' </summary>
    Private _originalText As String
    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal Value As String)
            ' The designer keeps the raw text; at run time the raw text is saved and the
            ' translated text is displayed.
            If Me.DesignMode Then
                MyBase.Text = Value
            Else
                _originalText = Value
                MyBase.Text = ExpertisApp.Traslate(Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' With no binding, validation always runs. With an active binding, it runs only when
    ''' BindableValue differs from the field in the current record, e.g. checked True against a
    ''' stored True skips it. A binding that is not yet active leaves the flag False, and the base
    ''' OnValidating is skipped.
    ''' </summary>
    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        If Not mblnValidating Then
            Dim bnd As Binding = Me.DataBindings.Item(BindableProperty)
            If bnd Is Nothing Then
                mblnValidating = True
            ElseIf bnd.IsBinding Then
                mblnValidating = Not AreEquals(Me.BindableValue, bnd.BindingManagerBase.Current(bnd.BindingMemberInfo.BindingField))
            End If
        End If
        If mblnValidating Then MyBase.OnValidating(e)
    End Sub
    Protected Overrides Sub OnValidated(ByVal e As EventArgs)
        If mblnValidating Then
            MyBase.OnValidated(e)
            mblnValidating = False
        End If
    End Sub

    ''' <summary>
    ''' Enter is turned into Tab, so pressing Enter moves focus to the next control.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal key As System.Windows.Forms.Keys) As Boolean
        If key = Keys.Enter Then key = Keys.Tab
        Return MyBase.ProcessDialogKey(key)
    End Function
    <System.ComponentModel.DefaultValue(True)> _
    Public Shadows Property Visible() As Boolean
        Get
            Return MyBase.Visible
        End Get
        Set(ByVal Value As Boolean)
            ' While the field is ReadOnly, requests to show the control are ignored; hiding still
            ' works.
            If Value And _FieldRestriction = FieldRestriction.ReadOnly Then
            Else
                MyBase.Visible = Value
            End If
        End Set
    End Property
    <System.ComponentModel.DefaultValue(True)> _
    Public Shadows Property Enabled() As Boolean
        Get
            Return MyBase.Enabled
        End Get
        Set(ByVal Value As Boolean)
            ' While the field is Disabled, requests to enable the control are ignored; disabling
            ' still works.
            If Value And _FieldRestriction = FieldRestriction.Disabled Then
            Else
                MyBase.Enabled = Value
            End If
        End Set
    End Property
    Private _FieldRestriction As FieldRestriction
    <System.ComponentModel.DefaultValue(GetType(Cyrinex.Expertis.Engine.FieldRestriction), "None")> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property FieldRestriction() As FieldRestriction Implements IFieldSecurity.FieldRestriction
        Get
            Return _FieldRestriction
        End Get
        Set(ByVal Value As FieldRestriction)
            ' The restriction is stored before Visible or Enabled is set, so the guards in those
            ' setters already see it. Setting None hides or disables nothing, and it does not
            ' restore either state.
            _FieldRestriction = Value
            If Value = FieldRestriction.ReadOnly Then
                Me.Visible = False
            ElseIf Value = FieldRestriction.Disabled Then
                Me.Enabled = False
            End If
        End Set
    End Property

    Public Shadows Event Change(ByVal sender As Object, ByVal e As System.EventArgs) Implements IChangeSender.Change
    ''' <summary>
    ''' False until a binding is added, so check changes made before binding do not raise Change.
    ''' </summary>
    Private canRaiseChange As Boolean = False
    Protected Overrides Sub OnCheckedChanged(ByVal e As System.EventArgs)
        MyBase.OnCheckedChanged(e)
        If canRaiseChange Then
            RaiseEvent Change(Me, EventArgs.Empty)
        End If
    End Sub
    ''' <summary>
    ''' Removing the handler before adding it keeps exactly one subscription when the binding
    ''' context changes more than once; RemoveHandler does nothing if the handler was not attached.
    ''' </summary>
    Protected Overrides Sub OnBindingContextChanged(ByVal e As System.EventArgs)
        MyBase.OnBindingContextChanged(e)
        RemoveHandler Me.DataBindings.CollectionChanged, AddressOf DataBindings_CollectionChanged
        AddHandler Me.DataBindings.CollectionChanged, AddressOf DataBindings_CollectionChanged
    End Sub

    ''' <summary>
    ''' Each binding added gets the Format and BindingComplete hooks that switch Change on and off,
    ''' and a removed binding loses them.
    ''' </summary>
    Sub DataBindings_CollectionChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        Dim bnd As Binding = TryCast(e.Element, Binding)
        If bnd Is Nothing Then Exit Sub
        If e.Action = ComponentModel.CollectionChangeAction.Add Then
            AddHandler bnd.Format, AddressOf bndg_Format
            AddHandler bnd.BindingComplete, AddressOf bndg_BindingComplete
            canRaiseChange = True
        ElseIf e.Action = ComponentModel.CollectionChangeAction.Remove Then
            RemoveHandler bnd.Format, AddressOf bndg_Format
            RemoveHandler bnd.BindingComplete, AddressOf bndg_BindingComplete
        End If
    End Sub

    ''' <summary>
    ''' Turns Change back on once a binding has finished moving its value.
    ''' </summary>
    Public Sub bndg_BindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.BindingCompleteEventArgs)
        canRaiseChange = True
    End Sub
    ''' <summary>
    ''' Format runs before a value from the data source reaches the control, so the check change
    ''' that follows does not raise Change.
    ''' </summary>
    Public Sub bndg_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs)
        canRaiseChange = False
    End Sub

    ''' <summary>
    ''' Returns one entry that pairs the design text with the text currently shown.
    ''' </summary>
    Public Function GetTranslations() As TranslationEntry() Implements ITranslated.GetTranslations
        Return New TranslationEntry() {New TranslationEntry With {.DesignText = Me._originalText, .Translation = Me.Text}}
    End Function

    ''' <summary>
    ''' Writes MyBase.Text directly, bypassing the Text setter, so the stored original is not
    ''' replaced by its own translation.
    ''' </summary>
    Public Sub RefreshTranslations() Implements ITranslated.RefreshTranslations
        MyBase.Text = ExpertisApp.Traslate(Me._originalText)
    End Sub

End Class
