' Adds data-binding awareness, field security and a change notification to a Janus edit box, on
' top of styling from Settings. The Text setter and validation compare the control's text with the
' bound "Text" value, so validation runs only when the text really differs. A FieldRestriction
' locks Visible or ReadOnly in one direction. The Change event is raised only for edits made while
' no binding is pushing a value in. Binding Format and BindingComplete events switch the
' canRaiseChange flag to follow this. Key handling turns the keypad decimal key into the culture's
' separator and makes Enter act as Tab.
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.Classes

Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Windows.Forms.Design

Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls

<ToolboxBitmap(GetType(System.Windows.Forms.TextBox)), System.ComponentModel.Design.Serialization.DesignerSerializer("Cyrinex.Expertis.Engine.UI.Design.ControlSerializer, Expertis.Engine.UI.Design", GetType(System.ComponentModel.Design.Serialization.CodeDomSerializer))> _
Public Class TextBox
    Inherits Janus.Windows.GridEX.EditControls.EditBox
    Implements IFieldSecurity
    Implements IChangeSender

    ''' <summary>
    ''' Set when OnValidating decides validation must run, and cleared only in OnValidated. If
    ''' validation is cancelled, it stays set and the next attempt validates without comparing
    ''' again.
    ''' </summary>
    Private mblnValidating As Boolean

    ''' <summary>
    ''' Key into DataBindings and the property name given to BindingUtil, so the Text property is
    ''' the one tied to a data source.
    ''' </summary>
    Public Const BindableProperty As String = "Text"

#Region " ENGINE DESIGNER SUPPORT CODE "
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These DefaultValue attributes match the constructor's values, so the designer writes nothing
    ''' for them while they are unchanged.
    ''' </summary>
    <DefaultValue(GetType(Janus.Windows.GridEX.BorderStyle), "Flat")> _
    Public Overloads Property BorderStyle() As Janus.Windows.GridEX.BorderStyle
        Get
            Return MyBase.BorderStyle
        End Get
        Set(ByVal Value As Janus.Windows.GridEX.BorderStyle)
            MyBase.BorderStyle = Value
        End Set
    End Property
    <DefaultValue(GetType(Janus.Windows.GridEX.TextAlignment), "Near")> _
    Public Overloads Property TextAlignment() As Janus.Windows.GridEX.TextAlignment
        Get
            Return MyBase.TextAlignment
        End Get
        Set(ByVal Value As Janus.Windows.GridEX.TextAlignment)
            MyBase.TextAlignment = Value
        End Set
    End Property
    ' Forzamos la propiedad FlatBorderColor a ocultarse en el Form Designer, y esto nos
    ' permitira que luego la anulemos en el constructor.
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads Property FlatBorderColor() As Color
        Get
            Return MyBase.FlatBorderColor
        End Get
        Set(ByVal Value As Color)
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
    Public Overloads Property BackColor() As System.Drawing.Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            MyBase.BackColor = Value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads Property AutoScrollMargin() As System.Drawing.Size
        Get
            Return MyBase.AutoScrollMargin
        End Get
        Set(ByVal Value As System.Drawing.Size)
            MyBase.AutoScrollMargin = Value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads Property AutoScrollMinSize() As System.Drawing.Size
        Get
            Return MyBase.AutoScrollMinSize
        End Get
        Set(ByVal Value As System.Drawing.Size)
            MyBase.AutoScrollMinSize = Value
        End Set
    End Property
#End Region

#Region " Constructors "
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows.Forms Form Designer.
        InitializeComponent()

        ' Initialize the Backcolor
        MyBase.BackColor = Settings.TextBoxBackColor
        ' Both sizes are hidden from serialization below, so these zero sizes always win over any
        ' designer value.
        Me.AutoScrollMargin = New Size(0, 0)
        Me.AutoScrollMinSize = New Size(0, 0)
        Me.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.FlatBorderColor = Settings.FlatBorderColor
        Me.Font = Settings.TextBoxFont
        Me.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        ' Disabled boxes get a fixed white background. OnPaint then draws the border that shows
        ' their edge.
        MyBase.DisabledBackColor = Color.White
    End Sub
#End Region

    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal Value As String)
            ' Assignment and the binding update only happen when the value changes. Setting the
            ' same text again has no side effects.
            If [Global].AreDifferents(MyBase.Text, Value) Then
                MyBase.Text = Value
                ' Passes the new value to BindingUtil under the "Text" property name, so
                ' programmatic assignments reach the binding as well as typed ones.
                BindingUtil.EndCurrentEdit(Me, BindableProperty, Value)
            End If
        End Set
    End Property

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        ' Focus colour and normal colour both come from Settings. Any BackColor given in code is
        ' replaced on the next focus change.
        Me.BackColor = Settings.GotFocusColor
    End Sub

    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        Me.BackColor = Settings.TextBoxBackColor
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)

        If Not Me.Enabled Then
            Using borderPen As New Pen(Me.FlatBorderColor)
                ' DrawRectangle includes the right and bottom edges, so Width-1 and Height-1 keep
                ' the border inside the control. For example, a 100x20 box gets a border from
                ' (0,0) to (99,19).
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
    End Sub

    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        If Not mblnValidating Then
            ' Returns Nothing when Text is not bound, and then validation always runs.
            Dim Binding As System.Windows.Forms.Binding = Me.DataBindings(BindableProperty)
            If Binding Is Nothing Then
                mblnValidating = True
            ElseIf Binding.IsBinding Then
                ' Validation runs only if the text differs from the current row's bound field. If
                ' a binding exists but is not active, the flag stays False and validation is
                ' skipped.
                mblnValidating = Not [Global].AreEquals(Me.Text, Binding.BindingManagerBase.Current(Binding.BindingMemberInfo.BindingField))
            End If
        End If
        If mblnValidating Then MyBase.OnValidating(e)
    End Sub

    Protected Overrides Sub OnValidated(ByVal e As System.EventArgs)
        If mblnValidating Then
            MyBase.OnValidated(e)
            mblnValidating = False
        End If
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        ' Only the numeric keypad decimal key sets this, and only when editing is allowed. The
        ' next OnKeyPress uses it and then resets it.
        Me.mKeyDecimal = e.KeyCode = Keys.Decimal AndAlso Not Me.ReadOnly
    End Sub

    Private mKeyDecimal As Boolean
    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If mKeyDecimal Then
            mKeyDecimal = False
            ' CChar takes the first character of the culture's separator. For example, where the
            ' separator is ",", pressing the keypad "." key inserts ",".
            Dim newargs As New KeyPressEventArgs(CChar(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator))
            MyBase.OnKeyPress(newargs)
            If Not newargs.Handled Then
                ' The separator is inserted directly when no base handler accepted it. This
                ' replaces any selected text, as typing would.
                MyBase.SelectedText = newargs.KeyChar
            End If
            ' The original keypress is marked handled so the raw key character is not inserted as
            ' well.
            e.Handled = True
        Else
            MyBase.OnKeyPress(e)
        End If
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' In a single-line box, Enter is turned into Tab, so focus moves to the next control.
        ' Multiline boxes keep Enter for new lines.
        If keyData = Keys.Enter AndAlso Not Multiline Then keyData = Keys.Tab
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    'Implementación de IFieldSecurity
    <DefaultValue(True)> _
    Public Shadows Property Visible() As Boolean
        Get
            ' Visible and ReadOnly use Shadows, so the restriction rules below apply only when the
            ' property is used through this TextBox type.
            Return MyBase.Visible()
        End Get
        Set(ByVal Value As Boolean)
            ' While the restriction is Disabled, attempts to show the box are ignored. Hiding it
            ' is always allowed.
            If Value And Me._FieldRestriction = FieldRestriction.Disabled Then
                Return
            Else
                MyBase.Visible = Value
            End If
        End Set
    End Property

    <DefaultValue(False)> _
    Public Shadows Property [ReadOnly]() As Boolean
        Get
            Return MyBase.ReadOnly()
        End Get
        Set(ByVal value As Boolean)
            ' While the restriction is ReadOnly, attempts to make the box editable are ignored.
            ' Setting it read-only is always allowed.
            If Not value AndAlso Me._FieldRestriction = FieldRestriction.ReadOnly Then
                Return
            Else
                MyBase.ReadOnly = value
            End If
        End Set
    End Property

    Private _FieldRestriction As FieldRestriction
    <DefaultValue(GetType(FieldRestriction), "None")> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property FieldRestriction() As FieldRestriction Implements IFieldSecurity.FieldRestriction
        Get
            Return Me._FieldRestriction
        End Get
        Set(ByVal value As FieldRestriction)
            ' The restriction is stored before it is applied, so the Visible and ReadOnly setters
            ' already enforce it. Setting None lifts the lock but does not show the box or make it
            ' editable again.
            _FieldRestriction = value
            Select Case value
                Case FieldRestriction.Disabled
                    Me.Visible = False
                Case FieldRestriction.ReadOnly
                    Me.[ReadOnly] = True
            End Select
        End Set
    End Property


#Region " IChangeSender Members "

    ''' <summary>
    ''' Starts False, so Change is never raised until a binding has been added or has completed.
    ''' </summary>
    Private canRaiseChange As Boolean = False

    Public Event Change As IChangeSender.ChangeEventHandler Implements IChangeSender.Change

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        MyBase.OnTextChanged(e)

        ' Text changes made while the box is disabled or read-only are not reported as Change.
        If canRaiseChange AndAlso Me.Enabled AndAlso Not Me.ReadOnly Then
            RaiseEvent Change(Me, EventArgs.Empty)
        End If
    End Sub

#End Region

    Protected Overrides Sub OnBindingContextChanged(ByVal e As System.EventArgs)
        MyBase.OnBindingContextChanged(e)

        ' Removing before adding keeps a single subscription when the binding context changes more
        ' than once. Removing a handler that was never attached does nothing.
        RemoveHandler Me.DataBindings.CollectionChanged, AddressOf DataBindings_CollectionChanged
        AddHandler Me.DataBindings.CollectionChanged, AddressOf DataBindings_CollectionChanged
    End Sub


    Sub DataBindings_CollectionChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        Dim bndg As Binding = TryCast(e.Element, Binding)
        If bndg IsNot Nothing Then
            ' A new binding turns on Change reporting and hooks its Format and BindingComplete
            ' events. Other collection actions, and elements that are not Binding, are ignored.
            If e.Action = System.ComponentModel.CollectionChangeAction.Add Then
                AddHandler bndg.Format, AddressOf bndg_Format
                AddHandler bndg.BindingComplete, AddressOf bndg_BindingComplete
                canRaiseChange = True

            ElseIf e.Action = System.ComponentModel.CollectionChangeAction.Remove Then

                RemoveHandler bndg.Format, AddressOf bndg_Format
                RemoveHandler bndg.BindingComplete, AddressOf bndg_BindingComplete
            End If
        End If
    End Sub

    Public Sub bndg_BindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.BindingCompleteEventArgs)
        ' After the binding finishes a push or pull, later text changes count as edits again.
        canRaiseChange = True
    End Sub

    Public Sub bndg_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs)
        ' Format fires while the binding is converting a data-source value for display. Turning
        ' the flag off here keeps the text change that follows from raising Change.
        canRaiseChange = False
    End Sub


End Class
