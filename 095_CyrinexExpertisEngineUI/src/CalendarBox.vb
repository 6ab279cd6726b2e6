' A Janus date combo set up with the application's colours and font and an empty, manually
' editable date, adding field-level security and a Change event. Value is the entry point for
' code: setting a different value updates BindableValue and writes it into the bound record
' through BindingUtil. Validation parses the typed text into a date and lets the base validation
' run only when the result differs from the record; mblnValidating carries that decision from
' OnValidating to OnValidated. Change fires on text changes only after a binding has completed a
' transfer, and not while a binding is formatting a record value into the control.
Imports System.ComponentModel
Imports System.Windows.Forms

''' -----------------------------------------------------------------------------
''' Project	 : Cyrinex.Expertis.Engine.UI
''' Class	 : CalendarBox
''' 
''' -----------------------------------------------------------------------------
''' <summary>
''' Incluimos el manejo de la seguridad en el CalendarBox
''' </summary>
''' -----------------------------------------------------------------------------
<System.Drawing.ToolboxBitmap(GetType(CalendarBox)), System.ComponentModel.Design.Serialization.DesignerSerializer("Cyrinex.Expertis.Engine.UI.Design.ControlSerializer, Expertis.Engine.UI.Design", GetType(System.ComponentModel.Design.Serialization.CodeDomSerializer))> _
Public Class CalendarBox : Inherits Janus.Windows.CalendarCombo.CalendarCombo : Implements IFieldSecurity, IChangeSender
#Region "Propiedades Ocultas"

    ''' <summary>
    ''' Set by OnValidating when the base validation should run, and cleared by OnValidated once it
    ''' has. It stays False through a validation whose date equals the record's, and through one
    ''' where the binding exists but is not active.
    ''' </summary>
    Dim mblnValidating As Boolean
    ''' <summary>
    ''' Bindings attach to this property; OnValidating and Value look the binding up by this name.
    ''' </summary>
    Public Const BindableProperty As String = "BindableValue"

    <DefaultValue(GetType(Janus.Windows.CalendarCombo.BorderStyle), "Flat")> _
    Public Overloads Property BorderStyle() As Janus.Windows.CalendarCombo.BorderStyle
        Get
            Return CType(MyBase.BorderStyle, Janus.Windows.CalendarCombo.BorderStyle)
        End Get
        Set(ByVal Value As Janus.Windows.CalendarCombo.BorderStyle)
            MyBase.BorderStyle = Value
        End Set
    End Property

    ''' <summary>
    ''' Hidden from designer serialization, like Font and FlatBorderColor, so forms never store
    ''' these and the constructor's UI.Settings values apply.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows Property BackColor() As System.Drawing.Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            MyBase.BackColor = Value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overrides Property Font() As System.Drawing.Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal Value As System.Drawing.Font)
            MyBase.Font = Value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows Property FlatBorderColor() As System.Drawing.Color
        Get
            Return MyBase.FlatBorderColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            MyBase.FlatBorderColor = Value
        End Set
    End Property

    ''' <summary>
    ''' True matches the constructor's setting, as on Nullable, so the designer writes it only when
    ''' turned off.
    ''' </summary>
    <DefaultValue(True)> _
    Public Shadows Property ShowNullButton() As Boolean
        Get
            Return MyBase.ShowNullButton
        End Get
        Set(ByVal Value As Boolean)
            MyBase.ShowNullButton = Value
        End Set
    End Property

    <DefaultValue(True)> _
    Public Shadows Property Nullable() As Boolean
        Get
            Return MyBase.Nullable
        End Get
        Set(ByVal Value As Boolean)
            MyBase.Nullable = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads Property BindableValue() As Object
        Get
            Return MyBase.BindableValue
        End Get
        Set(ByVal Value As Object)
            MyBase.BindableValue = Value
        End Set
    End Property

    <DefaultValue(GetType(Janus.Windows.CalendarCombo.VisualStyle), "Office2003")> _
    Public Shadows Property VisualStyle() As Janus.Windows.CalendarCombo.VisualStyle
        Get
            Return MyBase.VisualStyle
        End Get
        Set(ByVal Value As Janus.Windows.CalendarCombo.VisualStyle)
            MyBase.VisualStyle = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property DropDownCalendar() As Janus.Windows.CalendarCombo.Calendar
        Get
            Return MyBase.DropDownCalendar
        End Get
    End Property

    ''' <summary>
    ''' Hidden and not browsable, like NullButtonText. Translate sets both captions from
    ''' ExpertisApp.Traslate.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
        <Browsable(False)> _
     Public Shadows Property TodayButtonText() As String
        Get
            Return MyBase.TodayButtonText
        End Get
        Set(ByVal Value As String)
            MyBase.TodayButtonText = Value
        End Set
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Shadows Property NullButtonText() As String
        Get
            Return MyBase.NullButtonText
        End Get
        Set(ByVal Value As String)
            MyBase.NullButtonText = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Reading returns BindableValue. Setting compares the new value with the current BindableValue
    ''' through [Global].AreDifferents. Only a different value is stored and then written into the
    ''' bound record through BindingUtil.EndCurrentEdit, so assigning the same date twice changes
    ''' neither the control nor the record.
    ''' </summary>
    Public Property Value() As Object
        Get
            Return Me.BindableValue
        End Get
        Set(ByVal Value As Object)
            If [Global].AreDifferents(MyBase.BindableValue, Value) Then
                MyBase.BindableValue = Value
                BindingUtil.EndCurrentEdit(Me, CalendarBox.BindableProperty, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The text part of the box: the query screens empty their date filters with TextBox.Clear().
    ''' </summary>
    <Browsable(False)> _
    Public ReadOnly Property TextBox() As CalendarBoxText
        Get
            ' Each read returns a new CalendarBoxText wrapped around this box.
            Return New CalendarBoxText(Me)
        End Get
    End Property

    <DefaultValue(GetType(Janus.Windows.CalendarCombo.EditStyle), "Manual")> _
    Public Overloads Property EditStyle() As Janus.Windows.CalendarCombo.EditStyle
        Get
            Return MyBase.EditStyle
        End Get
        Set(ByVal Value As Janus.Windows.CalendarCombo.EditStyle)
            MyBase.EditStyle = Value
        End Set
    End Property

    <DefaultValue(GetType(Boolean), "True")> _
    Public Overloads Property IsNullDate() As Boolean
        Get
            Return MyBase.IsNullDate
        End Get
        Set(ByVal Value As Boolean)
            MyBase.IsNullDate = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        ' Applies the application-wide look from UI.Settings. These are the values the hidden
        ' properties above never override from form code.
        MyBase.BackColor = UI.Settings.TextBoxBackColor
        MyBase.BorderStyle = Janus.Windows.CalendarCombo.BorderStyle.Flat
        MyBase.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        MyBase.FlatBorderColor = UI.Settings.FlatBorderColor
        MyBase.Font = UI.Settings.TextBoxFont

        ' Starts empty: nullable, with the clear button shown and no date.
        MyBase.Nullable = True
        MyBase.ShowNullButton = True
        MyBase.IsNullDate = True

        MyBase.EditStyle = Janus.Windows.CalendarCombo.EditStyle.Manual
        MyBase.DisabledBackColor = System.Drawing.Color.White


        Me.Translate()

        ' Adds a Validating handler alongside the OnValidating override. The event is raised only
        ' when the override calls the base, so ValidatingHandler runs only while mblnValidating is
        ' True.
        AddHandler Me.Validating, AddressOf Me.ValidatingHandler
    End Sub

    Private Sub CalendarBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        ' The focus colour replaces the back colour, and losing focus restores
        ' UI.Settings.TextBoxBackColor, so a colour set by code does not survive a focus change.
        Me.BackColor = UI.Settings.GotFocusColor
    End Sub


    Private Sub CalendarBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        Me.BackColor = UI.Settings.TextBoxBackColor
    End Sub

    ''' <summary>
    ''' With no binding on BindableValue, the base validation always runs. With an active binding,
    ''' the text is parsed first: a date becomes Value, which writes it to the record, and anything
    ''' else empties the box. Then the base runs only if Value still differs from the record's
    ''' field. Example: the record holds a date and the user retypes that same date; AreEquals is
    ''' True, so Validating and Validated are not raised.
    ''' </summary>
    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        ' A True flag left by an earlier validation that OnValidated has not yet cleared skips the
        ' checks and goes straight to the base.
        If Not mblnValidating Then
            Dim bind As Binding = Me.DataBindings(BindableProperty)
            If bind Is Nothing Then
                mblnValidating = True
            ElseIf bind.IsBinding Then
                If IsDate(Me.Text) Then
                    Me.Value = DateTime.Parse(Me.Text)
                Else
                    ' Text that is not a date clears the date instead of raising an error.
                    Me.IsNullDate = True
                End If
                mblnValidating = Not [Global].AreEquals(Me.Value, bind.BindingManagerBase.Current(bind.BindingMemberInfo.BindingField))
            End If
        End If


        If mblnValidating Then MyBase.OnValidating(e)
    End Sub

    Protected Overrides Sub OnValidated(ByVal e As System.EventArgs)
        ' Runs the base Validated only for a validation whose OnValidating ran the base, then
        ' resets the flag for the next round.
        If mblnValidating Then
            MyBase.OnValidated(e)
            mblnValidating = False
        End If

    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Turning Enter into Tab makes Enter move focus to the next control.
        If keyData = Keys.Enter Then
            keyData = Keys.Tab
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

#Region " Funcionalidad de IFieldSecurity "

    <System.ComponentModel.DefaultValue(True)> _
    Public Shadows Property Visible() As Boolean
        Get
            Return MyBase.Visible
        End Get
        Set(ByVal Value As Boolean)
            ' A NoVisible restriction blocks showing the control; hiding is always allowed.
            If Value And Me._FieldRestriction = Cyrinex.Expertis.Engine.FieldRestriction.NoVisible Then Exit Property
            MyBase.Visible = Value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(False)> _
    Public Shadows Property [ReadOnly]() As Boolean
        Get
            Return MyBase.ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            ' Making the box read-only is always allowed. Clearing read-only is refused while the
            ' restriction is ReadOnly.
            If Value OrElse Me._FieldRestriction <> Cyrinex.Expertis.Engine.FieldRestriction.ReadOnly Then
                MyBase.ReadOnly = Value
            End If
        End Set
    End Property

    Private _FieldRestriction As Engine.FieldRestriction
    <DefaultValue(GetType(Cyrinex.Expertis.Engine.FieldRestriction), "None")> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property FieldRestriction() As Cyrinex.Expertis.Engine.FieldRestriction Implements IFieldSecurity.FieldRestriction
        Get
            Return _FieldRestriction
        End Get
        Set(ByVal Value As Cyrinex.Expertis.Engine.FieldRestriction)
            Me._FieldRestriction = Value
            ' The flags are tested as bit masks, and NoVisible wins: a restriction with both flags
            ' hides the control without setting ReadOnly. Setting None later does not restore
            ' visibility or editability.
            If (Value And Engine.FieldRestriction.NoVisible) = Engine.FieldRestriction.NoVisible Then
                MyBase.Visible = False
            ElseIf (Value And Engine.FieldRestriction.ReadOnly) = Engine.FieldRestriction.ReadOnly Then
                MyBase.ReadOnly = True
            End If
        End Set
    End Property
#End Region

#Region " Extensiones "

    Public Sub Translate()
        ' In design mode the captions are left as they are.
        If Not Me.DesignMode Then
            MyBase.TodayButtonText = ExpertisApp.Traslate("Hoy")
            MyBase.NullButtonText = ExpertisApp.Traslate("Ninguno")
        End If
    End Sub

#End Region

#Region "IChangeSender"

    Public Event Change As IChangeSender.ChangeEventHandler Implements IChangeSender.Change

    ''' <summary>
    ''' Starts False, so text changes before any binding has completed raise no Change.
    ''' </summary>
    Private canRaiseChange As Boolean = False

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        MyBase.OnTextChanged(e)
        ' Change is raised only for an enabled, editable box after a binding has completed. Text
        ' written while a binding formats a record value comes after Format has reset the flag, so
        ' it does not count as a user change.
        If Me.canRaiseChange AndAlso Me.Enabled AndAlso Not Me.ReadOnly Then
            RaiseEvent Change(Me, EventArgs.Empty)
        End If
    End Sub

    Protected Overrides Sub OnBindingContextChanged(e As EventArgs)
        MyBase.OnBindingContextChanged(e)

        ' Removing before adding keeps exactly one subscription however often the binding context
        ' changes.
        RemoveHandler Me.DataBindings.CollectionChanged, AddressOf Me.DataBindings_CollectionChanged
        AddHandler Me.DataBindings.CollectionChanged, AddressOf Me.DataBindings_CollectionChanged
    End Sub

    ''' <summary>
    ''' Hooks Format and BindingComplete on each binding added after the subscription, and unhooks
    ''' them on removal.
    ''' </summary>
    Public Sub DataBindings_CollectionChanged(sender As Object, e As System.ComponentModel.CollectionChangeEventArgs)
        Dim b As Binding = TryCast(e.Element, Binding)
        If b IsNot Nothing Then
            If e.Action = System.ComponentModel.CollectionChangeAction.Add Then
                AddHandler b.Format, AddressOf Me.bndg_Format
                AddHandler b.BindingComplete, AddressOf Me.bndg_BindingComplete
            ElseIf e.Action = System.ComponentModel.CollectionChangeAction.Remove Then
                RemoveHandler b.Format, AddressOf Me.bndg_Format
                RemoveHandler b.BindingComplete, AddressOf Me.bndg_BindingComplete
            End If
        End If
    End Sub

    Public Sub bndg_BindingComplete(sender As Object, e As System.Windows.Forms.BindingCompleteEventArgs)
        Me.canRaiseChange = True
    End Sub

    Public Sub bndg_Format(sender As Object, e As System.Windows.Forms.ConvertEventArgs)
        Me.canRaiseChange = False
    End Sub

    ''' <summary>
    ''' When the box still holds no date but its text parses as one under the current culture, the
    ''' date is stored through Value, which also writes it into the bound record.
    ''' </summary>
    Private Sub ValidatingHandler(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim dt As Date
        If TypeOf Value Is DBNull AndAlso Not String.IsNullOrEmpty(Text) AndAlso DateTime.TryParse(Text, dt) Then
            Value = dt
        End If

    End Sub

#End Region

End Class
