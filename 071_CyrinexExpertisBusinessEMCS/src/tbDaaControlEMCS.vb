' Represents one control record linked to a header row through the IDDaa foreign key, as a LINQ to
' SQL entity whose Column attributes map each property to a database column of the stated type.
' Every scalar setter follows the same sequence: compare with the stored value, raise
' PropertyChanging, store, then raise PropertyChanged with the property name, so listeners hear
' only about real changes. The tbDaaCabecera association and the IDDaa key share state: assigning
' the header updates the key and both sides' collections, and once a header is loaded or assigned
' the key can no longer be set directly.
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

Partial Public Class tbDaaControlEMCS
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' One shared instance is reused for every PropertyChanging notification, so its property name
    ''' is empty and handlers cannot tell which property is about to change; only PropertyChanged
    ''' carries the name.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _IDDaaControl As System.Guid

    Private _IDDaa As System.Guid

    Private _Fichero As String

    Private _FicheroProcesado As String

    Private _MessageIdentifierExpertis As String

    Private _MessageIdentifierAEAT As String

    Private _CodigoError As String

    Private _DescError As String

    Private _LocalizacionError As String

    Private _ValorOriginal As String

    Private _FechaCreacionAudi As System.Nullable(Of Date)

    Private _FechaModificacionAudi As System.Nullable(Of Date)

    Private _UsuarioAudi As String

    ''' <summary>
    ''' Holds the loaded or assigned header entity; its HasLoadedOrAssignedValue flag decides
    ''' whether IDDaa may still be set directly.
    ''' </summary>
    Private _tbDaaCabecera As EntityRef(Of tbDaaCabecera)

    Public Sub New()
        MyBase.New()
        ' Starts the reference in its default state with nothing loaded or assigned, so IDDaa can
        ' be set freely until a header is read or assigned.
        Me._tbDaaCabecera = CType(Nothing, EntityRef(Of tbDaaCabecera))
    End Sub

    ''' <summary>
    ''' Primary key; unlike IDDaa, its setter has no association check.
    ''' </summary>
    <Column(Storage:="_IDDaaControl", DbType:="UniqueIdentifier NOT NULL", IsPrimaryKey:=True)>
    Public Property IDDaaControl() As System.Guid
        Get
            Return Me._IDDaaControl
        End Get
        Set(ByVal value As System.Guid)
            ' Guid comparison is by value, so reassigning the same key raises no events and marks
            ' nothing as changed.
            If ((Me._IDDaaControl = value) = False) Then
                Me.SendPropertyChanging()
                Me._IDDaaControl = value
                Me.SendPropertyChanged("IDDaaControl")
            End If
        End Set
    End Property

    <Column(Storage:="_IDDaa", DbType:="UniqueIdentifier NOT NULL")>
    Public Property IDDaa() As System.Guid
        Get
            Return Me._IDDaa
        End Get
        Set(ByVal value As System.Guid)
            If ((Me._IDDaa = value) = False) Then
                ' Once the header reference has been loaded or assigned, changing the key alone
                ' would leave key and reference out of step, so the setter throws
                ' ForeignKeyReferenceAlreadyHasValueException; change the key through
                ' tbDaaCabecera instead.
                If Me._tbDaaCabecera.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging()
                Me._IDDaa = value
                Me.SendPropertyChanged("IDDaa")
            End If
        End Set
    End Property

    <Column(Storage:="_Fichero", DbType:="NVarChar(200)")>
    Public Property Fichero() As String
        Get
            Return Me._Fichero
        End Get
        Set(ByVal value As String)
            ' String.Equals copes with Nothing on either side: Nothing to Nothing is no change,
            ' while Nothing to a value such as "a.xml" raises both events. The NVarChar(200)
            ' length is not checked here.
            If (String.Equals(Me._Fichero, value) = False) Then
                Me.SendPropertyChanging()
                Me._Fichero = value
                Me.SendPropertyChanged("Fichero")
            End If
        End Set
    End Property

    <Column(Storage:="_FicheroProcesado", DbType:="NVarChar(200)")>
    Public Property FicheroProcesado() As String
        Get
            Return Me._FicheroProcesado
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._FicheroProcesado, value) = False) Then
                Me.SendPropertyChanging()
                Me._FicheroProcesado = value
                Me.SendPropertyChanged("FicheroProcesado")
            End If
        End Set
    End Property

    <Column(Storage:="_MessageIdentifierExpertis", DbType:="NVarChar(50)")>
    Public Property MessageIdentifierExpertis() As String
        Get
            Return Me._MessageIdentifierExpertis
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._MessageIdentifierExpertis, value) = False) Then
                Me.SendPropertyChanging()
                Me._MessageIdentifierExpertis = value
                Me.SendPropertyChanged("MessageIdentifierExpertis")
            End If
        End Set
    End Property

    <Column(Storage:="_MessageIdentifierAEAT", DbType:="NVarChar(50)")>
    Public Property MessageIdentifierAEAT() As String
        Get
            Return Me._MessageIdentifierAEAT
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._MessageIdentifierAEAT, value) = False) Then
                Me.SendPropertyChanging()
                Me._MessageIdentifierAEAT = value
                Me.SendPropertyChanged("MessageIdentifierAEAT")
            End If
        End Set
    End Property

    <Column(Storage:="_CodigoError", DbType:="NVarChar(200)")>
    Public Property CodigoError() As String
        Get
            Return Me._CodigoError
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._CodigoError, value) = False) Then
                Me.SendPropertyChanging()
                Me._CodigoError = value
                Me.SendPropertyChanged("CodigoError")
            End If
        End Set
    End Property

    <Column(Storage:="_DescError", DbType:="NVarChar(500)")>
    Public Property DescError() As String
        Get
            Return Me._DescError
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._DescError, value) = False) Then
                Me.SendPropertyChanging()
                Me._DescError = value
                Me.SendPropertyChanged("DescError")
            End If
        End Set
    End Property

    <Column(Storage:="_LocalizacionError", DbType:="NVarChar(200)")>
    Public Property LocalizacionError() As String
        Get
            Return Me._LocalizacionError
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._LocalizacionError, value) = False) Then
                Me.SendPropertyChanging()
                Me._LocalizacionError = value
                Me.SendPropertyChanged("LocalizacionError")
            End If
        End Set
    End Property

    <Column(Storage:="_ValorOriginal", DbType:="NVarChar(200)")>
    Public Property ValorOriginal() As String
        Get
            Return Me._ValorOriginal
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._ValorOriginal, value) = False) Then
                Me.SendPropertyChanging()
                Me._ValorOriginal = value
                Me.SendPropertyChanged("ValorOriginal")
            End If
        End Set
    End Property

    <Column(Storage:="_FechaCreacionAudi", DbType:="DateTime")>
    Public Property FechaCreacionAudi() As System.Nullable(Of Date)
        Get
            Return Me._FechaCreacionAudi
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            ' Nullable equality treats two empty values as equal and otherwise compares the dates,
            ' so setting Nothing over Nothing is silent.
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
    ''' Foreign key side of the link: ThisKey IDDaa here matches IDDaa on tbDaaCabecera, whose
    ''' tbDaaControlEMCS collection holds the other side.
    ''' </summary>
    <Association(Name:="tbDaaCabecera_tbDaaControlEMCS", Storage:="_tbDaaCabecera", ThisKey:="IDDaa", OtherKey:="IDDaa", IsForeignKey:=True)>
    Public Property tbDaaCabecera() As tbDaaCabecera
        Get
            Return Me._tbDaaCabecera.Entity
        End Get
        Set(ByVal value As tbDaaCabecera)
            Dim previousValue As tbDaaCabecera = Me._tbDaaCabecera.Entity
            ' Runs when the header actually changes or when the reference has never been loaded or
            ' assigned, so even assigning Nothing to an untouched reference goes through and marks
            ' it as assigned.
            If ((Object.Equals(previousValue, value) = False) OrElse (Me._tbDaaCabecera.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                If ((previousValue Is Nothing) = False) Then
                    ' The reference is cleared before Remove, so the old header is no longer this
                    ' row's parent while its collection is being updated.
                    Me._tbDaaCabecera.Entity = Nothing
                    previousValue.tbDaaControlEMCS.Remove(Me)
                End If
                ' Example: moving the row from header P to header H removes it from P's
                ' collection, adds it to H's and copies H.IDDaa into the key.
                Me._tbDaaCabecera.Entity = value
                If ((value Is Nothing) = False) Then
                    value.tbDaaControlEMCS.Add(Me)
                    ' The field is written directly rather than through IDDaa, whose setter would
                    ' now throw because the reference is assigned; no separate IDDaa change
                    ' notification is raised.
                    Me._IDDaa = value.IDDaa
                Else
                    ' With no header, the non-nullable key falls back to the Guid default value.
                    Me._IDDaa = CType(Nothing, System.Guid)
                End If
                Me.SendPropertyChanged("tbDaaCabecera")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raised before each field write so listeners can record the old state; skipped when no
    ''' handler is attached. Overridable so a subclass can change how notifications are sent.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing) = False) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Raised after the write with the property's name, allocating new event arguments each time.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If ((Me.PropertyChangedEvent Is Nothing) = False) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
