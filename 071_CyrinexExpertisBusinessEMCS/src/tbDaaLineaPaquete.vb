' Represents one package entry of a line record, as a LINQ to SQL entity whose Column attributes
' map each property to a column. Scalar setters compare with the stored value and, only on a real
' change, raise PropertyChanging, store, and raise PropertyChanged with the property name. The
' nullable IDDaaLinea key and the tbDaaLinea association are kept in step: assigning the line sets
' or clears the key and moves this entry between the lines' collections, and after that the key
' cannot be set on its own.
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

Partial Public Class tbDaaLineaPaquete
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' Shared, reused arguments with an empty property name, so PropertyChanging handlers learn
    ''' only that something on this entity is about to change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _IDDaaLineaPaquete As System.Guid

    ''' <summary>
    ''' Nullable, unlike the header key in tbDaaControlEMCS, so a package entry may exist with no
    ''' line attached.
    ''' </summary>
    Private _IDDaaLinea As System.Nullable(Of System.Guid)

    Private _IDTipoEmbalaje As String

    Private _NumeroBultos As System.Nullable(Of Integer)

    Private _IdentificadorPrecinto As String

    Private _InformacionPrecinto As String

    Private _FechaCreacionAudi As System.Nullable(Of Date)

    Private _FechaModificacionAudi As System.Nullable(Of Date)

    Private _UsuarioAudi As String

    ''' <summary>
    ''' Line reference; its HasLoadedOrAssignedValue flag is what blocks direct edits of IDDaaLinea.
    ''' </summary>
    Private _tbDaaLinea As EntityRef(Of tbDaaLinea)

    Public Sub New()
        MyBase.New()
        ' Default reference with nothing loaded or assigned, so the key is freely settable on a
        ' new instance.
        Me._tbDaaLinea = CType(Nothing, EntityRef(Of tbDaaLinea))
    End Sub

    <Column(Storage:="_IDDaaLineaPaquete", DbType:="UniqueIdentifier NOT NULL", IsPrimaryKey:=True)>
    Public Property IDDaaLineaPaquete() As System.Guid
        Get
            Return Me._IDDaaLineaPaquete
        End Get
        Set(ByVal value As System.Guid)
            If ((Me._IDDaaLineaPaquete = value) = False) Then
                Me.SendPropertyChanging()
                Me._IDDaaLineaPaquete = value
                Me.SendPropertyChanged("IDDaaLineaPaquete")
            End If
        End Set
    End Property

    <Column(Storage:="_IDDaaLinea", DbType:="UniqueIdentifier")>
    Public Property IDDaaLinea() As System.Nullable(Of System.Guid)
        Get
            Return Me._IDDaaLinea
        End Get
        Set(ByVal value As System.Nullable(Of System.Guid))
            ' Nullable equality: empty to empty is no change; empty to a Guid, or one Guid to a
            ' different one, is.
            If (Me._IDDaaLinea.Equals(value) = False) Then
                ' After the line has been loaded or assigned, a direct key change would disagree
                ' with the referenced entity, so it throws
                ' ForeignKeyReferenceAlreadyHasValueException; reassign tbDaaLinea instead.
                If Me._tbDaaLinea.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging()
                Me._IDDaaLinea = value
                Me.SendPropertyChanged("IDDaaLinea")
            End If
        End Set
    End Property

    <Column(Storage:="_IDTipoEmbalaje", DbType:="NVarChar(10)")>
    Public Property IDTipoEmbalaje() As String
        Get
            Return Me._IDTipoEmbalaje
        End Get
        Set(ByVal value As String)
            ' NVarChar(10) is only a column mapping; the setter stores longer strings without
            ' complaint.
            If (String.Equals(Me._IDTipoEmbalaje, value) = False) Then
                Me.SendPropertyChanging()
                Me._IDTipoEmbalaje = value
                Me.SendPropertyChanged("IDTipoEmbalaje")
            End If
        End Set
    End Property

    <Column(Storage:="_NumeroBultos", DbType:="Int")>
    Public Property NumeroBultos() As System.Nullable(Of Integer)
        Get
            Return Me._NumeroBultos
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            ' Package count is nullable and unchecked here: zero, negative or empty values are
            ' stored as given.
            If (Me._NumeroBultos.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._NumeroBultos = value
                Me.SendPropertyChanged("NumeroBultos")
            End If
        End Set
    End Property

    <Column(Storage:="_IdentificadorPrecinto", DbType:="NVarChar(80)")>
    Public Property IdentificadorPrecinto() As String
        Get
            Return Me._IdentificadorPrecinto
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._IdentificadorPrecinto, value) = False) Then
                Me.SendPropertyChanging()
                Me._IdentificadorPrecinto = value
                Me.SendPropertyChanged("IdentificadorPrecinto")
            End If
        End Set
    End Property

    <Column(Storage:="_InformacionPrecinto", DbType:="NVarChar(300)")>
    Public Property InformacionPrecinto() As String
        Get
            Return Me._InformacionPrecinto
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._InformacionPrecinto, value) = False) Then
                Me.SendPropertyChanging()
                Me._InformacionPrecinto = value
                Me.SendPropertyChanged("InformacionPrecinto")
            End If
        End Set
    End Property

    <Column(Storage:="_FechaCreacionAudi", DbType:="DateTime")>
    Public Property FechaCreacionAudi() As System.Nullable(Of Date)
        Get
            Return Me._FechaCreacionAudi
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If (Me._FechaCreacionAudi.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._FechaCreacionAudi = value
                Me.SendPropertyChanged("FechaCreacionAudi")
            End If
        End Set
    End Property

    <Column(Storage:="_FechaModificacionAudi", DbType:="DateTime")>
    Public Property FechaModificacionAudi() As System.Nullable(Of Date)
        Get
            Return Me._FechaModificacionAudi
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If (Me._FechaModificacionAudi.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._FechaModificacionAudi = value
                Me.SendPropertyChanged("FechaModificacionAudi")
            End If
        End Set
    End Property

    <Column(Storage:="_UsuarioAudi", DbType:="NVarChar(75)")>
    Public Property UsuarioAudi() As String
        Get
            Return Me._UsuarioAudi
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._UsuarioAudi, value) = False) Then
                Me.SendPropertyChanging()
                Me._UsuarioAudi = value
                Me.SendPropertyChanged("UsuarioAudi")
            End If
        End Set
    End Property

    ''' <summary>
    ''' ThisKey IDDaaLinea here matches IDDaaLinea on tbDaaLinea, whose tbDaaLineaPaquete collection
    ''' holds this entry from the other side.
    ''' </summary>
    <Association(Name:="tbDaaLinea_tbDaaLineaPaquete", Storage:="_tbDaaLinea", ThisKey:="IDDaaLinea", OtherKey:="IDDaaLinea", IsForeignKey:=True)>
    Public Property tbDaaLinea() As tbDaaLinea
        Get
            Return Me._tbDaaLinea.Entity
        End Get
        Set(ByVal value As tbDaaLinea)
            Dim previousValue As tbDaaLinea = Me._tbDaaLinea.Entity
            ' Also proceeds when the reference was never loaded or assigned, so a first assignment
            ' always runs, even of the value already there.
            If ((Object.Equals(previousValue, value) = False) OrElse (Me._tbDaaLinea.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                If ((previousValue Is Nothing) = False) Then
                    ' Detaching clears this side first, then removes the entry from the previous
                    ' line's collection before any new line is set.
                    Me._tbDaaLinea.Entity = Nothing
                    previousValue.tbDaaLineaPaquete.Remove(Me)
                End If
                Me._tbDaaLinea.Entity = value
                If ((value Is Nothing) = False) Then
                    value.tbDaaLineaPaquete.Add(Me)
                    ' The key is wrapped from the line's IDDaaLinea and written to the field
                    ' directly, bypassing the setter that would throw now that the reference is
                    ' assigned; example: assigning line L moves the entry into L's collection and
                    ' sets the key to L.IDDaaLinea.
                    Me._IDDaaLinea = New System.Nullable(Of System.Guid)(value.IDDaaLinea)
                Else
                    ' Without a line the key becomes empty (no value), which the nullable
                    ' UniqueIdentifier column allows.
                    Me._IDDaaLinea = CType(Nothing, System.Nullable(Of System.Guid))
                End If
                ' Only the association name is announced; no separate IDDaaLinea notification is
                ' raised for the key change.
                Me.SendPropertyChanged("tbDaaLinea")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Called before each field write so the change tracker can capture the old state; does nothing
    ''' when no handler is attached.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing) = False) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Called after the write with the changed property's name, creating fresh arguments each time.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If ((Me.PropertyChangedEvent Is Nothing) = False) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
