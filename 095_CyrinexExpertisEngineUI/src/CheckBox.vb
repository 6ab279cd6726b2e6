' A data-bound check box that takes its colours and font from shared label settings, translates
' its caption at runtime, applies field-level security, and raises Change only for value changes
' that were not pushed in by data binding. The Format and BindingComplete handlers on each added
' binding bracket a data push: they switch canRaiseChange off and then back on, so
' OnCheckedChanged stays silent in between. OnValidating and OnValidated share mblnValidating, so
' validation runs only when there is no binding or the checked state differs from the bound field.
' FieldRestriction drives the shadowed Visible and Enabled setters, which refuse to show or enable
' a restricted control again.
Imports System.ComponentModel
Imports System.ComponentModel.Design.Serialization
Imports Cyrinex.Expertis.Engine.BE, Cyrinex.Expertis.Engine

<DesignerSerializer("Cyrinex.Expertis.Engine.UI.Design.ControlSerializer, Expertis.Engine.UI.Design", GetType(System.ComponentModel.Design.Serialization.CodeDomSerializer)), ToolboxBitmap(GetType(System.Windows.Forms.CheckBox))> _
Partial Public Class CheckBox
    Inherits Janus.Windows.EditControls.UICheckBox
    Implements IFieldSecurity
    Implements IChangeSender, ITranslated


    ''' <summary>
    ''' The Settings values are applied after InitializeComponent, so they replace anything the
    ''' designer set. Because those properties are hidden from serialization, the values are never
    ''' written into a form's code.
    ''' </summary>
    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.BackColor = Settings.LabelBackColor
        Me.Font = Settings.LabelFont
        Me.ForeColor = Settings.LabelForeColor
        UseThemes = False
        VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
    End Sub


#Region " Propiedades "
    ''' <summary>
    ''' Hidden serialization stops the designer from saving a font. Each instance therefore uses
    ''' Settings.LabelFont from the constructor.
    ''' </summary>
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
    ''' The declared default matches the value the constructor assigns, so the designer treats
    ''' OfficeXP as unchanged and does not serialize it.
    ''' </summary>
    <DefaultValue(GetType(Janus.Windows.UI.VisualStyle), "OfficeXP")> Public Overloads Property VisualStyle() As Janus.Windows.UI.VisualStyle
        Get
            Return MyBase.VisualStyle
        End Get
        Set(ByVal Value As Janus.Windows.UI.VisualStyle)
            MyBase.VisualStyle = Value
        End Set
    End Property

    <DefaultValue(GetType(Boolean), "False")> Public Overloads Property UseThemes() As Boolean
        Get
            Return MyBase.UseThemes
        End Get
        Set(ByVal Value As Boolean)
            MyBase.UseThemes = Value
        End Set
    End Property

    Public Overloads Property Checked() As Boolean
        Get
            Return MyBase.Checked
        End Get
        Set(ByVal Value As Boolean)
            ' Writing the value the box already has does nothing, so a repeated write causes no
            ' CheckedChanged and no EndCurrentEdit call.
            If Engine.Global.AreDifferents(MyBase.Checked, Value) Then
                MyBase.Checked = Value
                'prevent binding synchronization
                BindingUtil.EndCurrentEdit(Me, CheckBox.BindableProperty, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Holds the untranslated caption for GetTranslations and RefreshTranslations. It stays Nothing
    ''' if Text was only assigned in design mode.
    ''' </summary>
    Private _originalText As String
    Public Overloads Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal Value As String)
            ' In design mode the raw text is stored, so the designer serializes the untranslated
            ' caption.
            If Me.DesignMode Then
                MyBase.Text = Value
            Else
                _originalText = Value
                MyBase.Text = ExpertisApp.Traslate(Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Set by OnValidating and cleared by OnValidated. While it is True, a later OnValidating skips
    ''' the comparison and goes straight to base validation.
    ''' </summary>
    Private mblnValidating As Boolean

    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        If Not mblnValidating Then
            Dim bndg As Binding = Me.DataBindings(CheckBox.BindableProperty)
            ' For example, if the bound field holds True and Checked is True, AreEquals succeeds,
            ' the flag stays False, and the Validating event is suppressed. If the user has
            ' unchecked the box, the flag becomes True and base validation runs. If a binding
            ' exists but IsBinding is False, nothing validates.
            If bndg Is Nothing Then
                'binding no bindeable
                mblnValidating = True
            ElseIf bndg.IsBinding Then
                'Text property can be validating
                mblnValidating = Not Engine.Global.AreEquals(Me.Checked, bndg.BindingManagerBase.Current(bndg.BindingMemberInfo.BindingField))
            End If

        End If
        If mblnValidating Then MyBase.OnValidating(e)
    End Sub

    Protected Overrides Sub OnValidated(ByVal e As System.EventArgs)
        ' Validated fires only when Validating actually ran. Resetting the flag makes the next
        ' focus change compare again.
        If mblnValidating Then
            MyBase.OnValidated(e)
            mblnValidating = False
        End If
    End Sub

    ' To deliver the equivalent to Accept button functionality, 
    ' override the protected ProcessDialogKey method through the 
    ' forms that use ENTER through Tabios.
    Protected Overloads Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        ' Enter is treated as Tab, so it moves focus to the next control. Every other key passes
        ' through unchanged.
        If keyData = Keys.Enter Then
            keyData = Keys.Tab
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    <DefaultValue(True)> _
    Public Shadows Property Visible() As Boolean
        Get
            Return MyBase.Visible
        End Get
        Set(ByVal Value As Boolean)
            ' Showing the control is ignored while it is Hidden, but hiding it always goes
            ' through.
            If Value And Me._FieldRestriction = FieldRestriction.Hidden Then Exit Property
            MyBase.Visible = Value
        End Set
    End Property

    <DefaultValue(True)> _
    Public Shadows Property Enabled() As Boolean
        Get
            Return MyBase.Enabled
        End Get
        Set(ByVal Value As Boolean)
            ' Enabling the control is ignored while it is ReadOnly, but disabling it always goes
            ' through.
            If Value And Me._FieldRestriction = FieldRestriction.ReadOnly Then Exit Property
            MyBase.Enabled = Value
        End Set
    End Property

    Private _FieldRestriction As FieldRestriction
    <DefaultValue(GetType(FieldRestriction), "None"), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property FieldRestriction() As FieldRestriction Implements IFieldSecurity.FieldRestriction
        Get
            Return _FieldRestriction
        End Get
        Set(ByVal Value As FieldRestriction)
            ' Setting the restriction back to None does not show or enable the control again. The
            ' caller must set Visible or Enabled afterwards.
            _FieldRestriction = Value
            If Value = FieldRestriction.Hidden Then
                Visible = False
            ElseIf Value = FieldRestriction.ReadOnly Then
                Enabled = False
            End If
        End Set
    End Property
#End Region

#Region " Eventos "
    ''' <summary>
    ''' This flag starts False, so a control that never gets a data binding never raises Change.
    ''' </summary>
    Private canRaiseChange As Boolean = False
    Public Event Change(ByVal sender As Object, ByVal e As System.EventArgs) Implements IChangeSender.Change

    Protected Overrides Sub OnCheckedChanged(ByVal e As System.EventArgs)
        ' The base call runs first, so CheckedChanged handlers see the new state before Change is
        ' raised.
        MyBase.OnCheckedChanged(e)
        If Me.canRaiseChange Then RaiseEvent Change(Me, System.EventArgs.Empty)
    End Sub

    Protected Overrides Sub OnBindingContextChanged(ByVal e As System.EventArgs)
        MyBase.OnBindingContextChanged(e)
        ' Desactiva el delegado que controla el cambio y lo activa
        RemoveHandler Me.DataBindings.CollectionChanged, AddressOf DataBindings_CollectionChanged
        AddHandler Me.DataBindings.CollectionChanged, AddressOf DataBindings_CollectionChanged
    End Sub

    Public Sub DataBindings_CollectionChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        Dim bnd As Binding = TryCast(e.Element, Binding)
        If bnd IsNot Nothing Then
            ' Adding a binding turns Change on. Removing a binding leaves canRaiseChange as it is.
            If e.Action = System.ComponentModel.CollectionChangeAction.Add Then 'si se aniade un binding
                AddHandler bnd.Format, AddressOf bndg_Format
                AddHandler bnd.BindingComplete, AddressOf bndg_BindingComplete
                canRaiseChange = True
            ElseIf e.Action = System.ComponentModel.CollectionChangeAction.Remove Then 'si se elimina un binding
                RemoveHandler bnd.Format, AddressOf bndg_Format
                RemoveHandler bnd.BindingComplete, AddressOf bndg_BindingComplete
            End If
        End If
    End Sub


    Public Sub bndg_BindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.BindingCompleteEventArgs)
        ' Despues que el formato se haya hecho (En el PushData), se vuelve a permitir el cambio.
        Me.canRaiseChange = True
    End Sub
    ''' <summary>
    ''' During a push from the data source, Format runs first and turns Change off. The Checked
    ''' value then changes silently, and BindingComplete turns Change back on.
    ''' </summary>
    Public Sub bndg_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs)
        'Antes de hacer el formato (En el PushData), evitamos que salten los dos cambios de los cambios programados 
        Me.canRaiseChange = False
    End Sub

    ''' <summary>
    ''' The property name that bindings must target. Both the Checked setter and OnValidating look
    ''' up the binding by this name.
    ''' </summary>
    Public Const BindableProperty As String = "BindableValue"

#End Region

#Region "ITranslated"

    ''' <summary>
    ''' Returns a single entry that pairs the design-time caption with the text currently shown.
    ''' </summary>
    Public Function GetTranslations() As TranslationEntry() Implements ITranslated.GetTranslations
        Dim oTrans As New TranslationEntry
        Dim tr(0) As TranslationEntry

        With oTrans
            .DesignText = _originalText
            .Translation = Me.Text
        End With

        tr(0) = oTrans
        Return tr
    End Function

    Public Sub RefreshTranslations() Implements ITranslated.RefreshTranslations
        ' Writing MyBase.Text directly keeps _originalText from being overwritten with the
        ' translated text, which would happen if this went through the Text setter.
        MyBase.Text = ExpertisApp.Traslate(_originalText)
    End Sub

#End Region
End Class
