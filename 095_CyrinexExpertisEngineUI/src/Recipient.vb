' Describes mail recipients and turns a list of them into the contiguous unmanaged array of
' MapiRecipDesc structures that MAPI calls take. Each Recipient builds its own native descriptor.
' RecipientCollection gathers the recipients and hands them to InteropRecipientCollection, which
' allocates one HGlobal block, marshals each descriptor into it in list order, and frees the block
' in Dispose. The My.Resources module creates one ResourceManager for the assembly's resources on
' first use and holds an optional culture override.
Imports System.Runtime.InteropServices

#Region " Recipient "

Public Class Recipient
    Public Address As String = Nothing
    Public DisplayName As String = Nothing
    ''' <summary>
    ''' Defaults to To when a constructor does not pass a type.
    ''' </summary>
    Public RecipientType As MapiMailMessage.RecipientType = MapiMailMessage.RecipientType.To
    Public Sub New(ByVal address__1 As String)
        Me.Address = address__1
    End Sub
    Public Sub New(ByVal address__1 As String, ByVal displayName__2 As String)
        Me.Address = address__1
        Me.DisplayName = displayName__2
    End Sub
    Public Sub New(ByVal address__1 As String, ByVal recipientType__2 As MapiMailMessage.RecipientType)
        Me.Address = address__1
        Me.RecipientType = recipientType__2
    End Sub
    Public Sub New(ByVal address__1 As String, ByVal displayName__2 As String, ByVal recipientType__3 As MapiMailMessage.RecipientType)
        Me.Address = address__1
        Me.DisplayName = displayName__2
        Me.RecipientType = recipientType__3
    End Sub
    Friend Function GetInteropRepresentation() As MapiMailMessage.MAPIHelperInterop.MapiRecipDesc
        Dim Output As New MapiMailMessage.MAPIHelperInterop.MapiRecipDesc
        ' Without a display name, the address is sent as the Name and the Address field stays
        ' unset; with a display name, both fields are filled.
        If Me.DisplayName Is Nothing Then
            Output.Name = Me.Address
        Else
            Output.Name = Me.DisplayName
            Output.Address = Me.Address
        End If

        ' The enum value is stored unchanged as the descriptor's numeric recipient class.
        Output.RecipientClass = Me.RecipientType

        Return Output
    End Function
End Class
#End Region

Public Class RecipientCollection
    Inherits System.Collections.CollectionBase
    ''' <summary>
    ''' Every Add overload ends here. Duplicates are kept, and list order is the order used in the
    ''' native array.
    ''' </summary>
    Public Sub Add(ByVal value As Recipient)
        Me.List.Add(value)
    End Sub
    Public Sub Add(ByVal address As String)
        Me.Add(New Recipient(address))
    End Sub
    Public Sub Add(ByVal address As String, ByVal displayName As String)
        Me.Add(New Recipient(address, displayName))
    End Sub
    Public Sub Add(ByVal address As String, ByVal recipientType As MapiMailMessage.RecipientType)
        Me.Add(New Recipient(address, recipientType))
    End Sub
    Public Sub Add(ByVal address As String, ByVal displayName As String, ByVal recipientType As MapiMailMessage.RecipientType)
        Me.Add(New Recipient(address, displayName, recipientType))
    End Sub
    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As Recipient
        Get
            ' The Add overloads store only Recipient objects, so the cast matches what they put in
            ' the list.
            Return DirectCast(Me.List.Item(index), Recipient)
        End Get
    End Property
    Friend Function GetInteropRepresentation() As InteropRecipientCollection
        Return New InteropRecipientCollection(Me)
    End Function
    ''' <summary>
    ''' As a structure, every copy shares the same unmanaged handle, so only one copy may be
    ''' disposed; disposing two copies would free the same block twice.
    ''' </summary>
    Friend Structure InteropRecipientCollection
        Implements IDisposable
        Private _handle As System.IntPtr
        Private _count As Integer
        Public Sub New(ByVal outer As RecipientCollection)
            _count = outer.Count

            ' An empty collection allocates nothing and exposes IntPtr.Zero, which Dispose
            ' recognises and skips.
            If _count = 0 Then
                _handle = IntPtr.Zero
                Return
            End If

            Dim itemSize As Integer = Marshal.SizeOf(GetType(MapiMailMessage.MAPIHelperInterop.MapiRecipDesc))

            ' One block of Count × struct-size bytes. Example: 3 recipients of size s take 3s
            ' bytes, with entries at offsets 0, s and 2s.
            _handle = Marshal.AllocHGlobal(_count * itemSize)

            ' Addresses are stepped as Int64 so that pointers above 32 bits stay correct in 64-bit
            ' processes.
            Dim currentPtr As Long = _handle.ToInt64()

            For Each r As Recipient In outer
                Dim native = r.GetInteropRepresentation
                ' False is passed because the freshly allocated memory holds no earlier structure
                ' to free.
                Marshal.StructureToPtr(native, New IntPtr(currentPtr), False)
                currentPtr += itemSize
            Next
        End Sub
        Public ReadOnly Property Handle() As IntPtr
            Get
                Return _handle
            End Get
        End Property
        Public Sub Dispose() Implements IDisposable.Dispose
            If _handle <> IntPtr.Zero Then
                Dim t As Type = GetType(MapiMailMessage.MAPIHelperInterop.MapiRecipDesc)

                Dim size As Integer = Marshal.SizeOf(t)
                Dim current As Long = _handle.ToInt64()

                For count As Integer = 0 To _count - 1
                    ' Each entry's marshalled strings are released before the block itself,
                    ' stepping by the same size the constructor used.
                    Marshal.DestroyStructure(New IntPtr(current), t)
                    current = current + size
                Next

                Marshal.FreeHGlobal(_handle)

                ' Zeroing the handle makes a second Dispose on this same copy do nothing.
                _handle = IntPtr.Zero
                _count = 0
            End If
        End Sub
    End Structure

End Class

Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '<summary>
        '  Returns the cached ResourceManager instance used by this class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                ' Created on first access and reused for every later lookup.
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Cyrinex.Expertis.Engine.UI.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '<summary>
        '  Overrides the current thread's CurrentUICulture property for all
        '  resource lookups using this strongly typed resource class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                ' Nothing here means lookups use the current thread's UI culture.
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property
    End Module
End Namespace
