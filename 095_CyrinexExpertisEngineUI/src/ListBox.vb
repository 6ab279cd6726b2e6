' List box that raises the IChangeSender Change event when its text changes, except while data
' binding is writing a value into it. Each binding added to DataBindings gets Format and
' BindingComplete handlers. Format clears canRaiseChange before the bound value lands, and
' BindingComplete sets it again. OnTextChanged therefore only reports changes made outside that
' window.
#Region " Imports "

Imports System.ComponentModel
Imports System.Windows.Forms

#End Region

<ToolboxBitmap(GetType(System.Windows.Forms.ListBox)), _
  System.ComponentModel.Design.Serialization.DesignerSerializer("Cyrinex.Expertis.Engine.UI.Design.ControlSerializer, Expertis.Engine.UI.Design", GetType(System.ComponentModel.Design.Serialization.CodeDomSerializer))> _
Public Class ListBox
  Implements IChangeSender

#Region " Constructores de control "

  Public Sub New()
    MyBase.New()

    Me.InitializeComponent()

  End Sub

#End Region

#Region " Declaraciones "
  ''' <summary>
  ''' Stays False until a binding is added, so an unbound list box never raises Change.
  ''' </summary>
  Private canRaiseChange As Boolean = False
#End Region

#Region " Eventos "
  Public Event Change As IChangeSender.ChangeEventHandler Implements IChangeSender.Change
#End Region

#Region " Métodos públicos "

  Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
    MyBase.OnTextChanged(e)
    ' A disabled list box raises no Change even when its text changes.
    If Me.canRaiseChange AndAlso Me.Enabled Then
      RaiseEvent Change(Me, System.EventArgs.Empty)
    End If
  End Sub

  Protected Overrides Sub OnBindingContextChanged(ByVal e As System.EventArgs)
    MyBase.OnBindingContextChanged(e)
    ' Removing the handler first keeps it attached only once, however often the binding context
    ' changes.
    RemoveHandler Me.DataBindings.CollectionChanged, AddressOf DataBindings_CollectionChanged
    AddHandler Me.DataBindings.CollectionChanged, AddressOf DataBindings_CollectionChanged
  End Sub

  Public Sub DataBindings_CollectionChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
    Dim bndg As System.Windows.Forms.Binding = TryCast(e.Element, System.Windows.Forms.Binding)
    If bndg IsNot Nothing Then
      If (e.Action = System.ComponentModel.CollectionChangeAction.Add) Then
        AddHandler bndg.Format, AddressOf bndg_Format
        AddHandler bndg.BindingComplete, AddressOf bndg_BindingComplete
        Me.canRaiseChange = True
      ElseIf (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
        RemoveHandler bndg.Format, AddressOf bndg_Format
        RemoveHandler bndg.BindingComplete, AddressOf bndg_BindingComplete
      End If
    End If
  End Sub

  Public Sub bndg_BindingComplete(ByVal sender As System.Object, ByVal e As System.Windows.Forms.BindingCompleteEventArgs)
    Me.canRaiseChange = True
  End Sub

  Public Sub bndg_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs)
    ' Format fires before the binding writes the value into the control, so the OnTextChanged that
    ' follows sees False.
    Me.canRaiseChange = False
  End Sub
#End Region

End Class
