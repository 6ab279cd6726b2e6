' Keeps a per-form list of recently used records, each identified by its primary key values plus a
' description value, and stores it as an XML file in ExpertisApp.LastUsedFolder. Deserialize loads
' that file, or when nothing is loaded builds an empty list from the entity's primary key read
' through BE.DataEngine. AddRecord inserts or refreshes an entry from the first row of a
' DataTable, sorts newest first with RecordsUsedDateComparer and trims to NumberOfList entries,
' and Serialize writes the list back. The form name plus ".xml" names the file, so it must be set
' by the constructor or Deserialize before Serialize or DeleteFile run.
Option Compare Text

Public Class RecordsUsedDateComparer
    Implements System.Collections.IComparer

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        ' Negating the date comparison reverses it, so Array.Sort puts the latest UsedDate first:
        ' 10:00 against 09:00 yields -1 and the 10:00 record comes first. Both arguments must be
        ' LastUsedRecord, or DirectCast throws.
        Compare = -DirectCast(x, LastUsedRecord).UsedDate.CompareTo(DirectCast(y, LastUsedRecord).UsedDate)
    End Function

End Class

Public Class LastUsedRecord
    Public DescFieldValue As String
    Public UsedDate As DateTime
    Public PkValues() As Object

    Public Sub New()

    End Sub
    Public Sub New(ByVal descFieldValue As String, ByVal PKValues() As Object)
        Me.DescFieldValue = descFieldValue
        Me.PkValues = PKValues
        ' The creation time is the date the comparer ranks by.
        Me.UsedDate = Now
    End Sub
End Class

Public Class LastUsedRecords
    Private _FormName As String
    Private _EntityName As String
    'Chiave primaria
    Private _PrimaryKey() As stPrimaryKey
    'Campo al quale devono essere riferiti i record Usati
    Private _LastUsedField As String
    'Record usati
    Private _LastUsed() As LastUsedRecord = New LastUsedRecord() {}

    ''' <summary>
    ''' Upper bound on the list length that AddRecord keeps.
    ''' </summary>
    Friend Const NumberOfList As Integer = 10

    Public Sub New()
        'Per permettere la serializzazione e deserializzazione
    End Sub

    ''' <summary>
    ''' One key slot per column, grown with ReDim Preserve at each ordinal; a table with no columns
    ''' leaves _PrimaryKey as Nothing.
    ''' </summary>
    Public Sub New(ByVal primaryKey As System.Data.DataTable, ByVal formName As String)
        For Each col As System.Data.DataColumn In primaryKey.Columns
            'Ridimensiono la chiave primaria e la valorizzo
            ReDim Preserve _PrimaryKey(col.Ordinal)
            _PrimaryKey(col.Ordinal).Field = col.ColumnName
            _PrimaryKey(col.Ordinal).FieldType = Filter.SystemTypeToFilterType(col.DataType)
        Next
        'Nome del file xml
        _FormName = formName & ".xml"

    End Sub

    Public Property PrimaryKey() As stPrimaryKey()
        Get
            Return Me._PrimaryKey
        End Get
        Set(ByVal Value As stPrimaryKey())
            Me._PrimaryKey = Value
        End Set
    End Property

    Public Property LastUsedField() As String
        Get
            Return Me._LastUsedField
        End Get
        Set(ByVal Value As String)
            Me._LastUsedField = Value
        End Set
    End Property

    Public Property LastUsed() As LastUsedRecord()
        Get
            Return Me._LastUsed
        End Get
        Set(ByVal Value() As LastUsedRecord)
            Me._LastUsed = Value
        End Set
    End Property

    Public Sub DeleteFile()
        Dim xmlFirstDir As String = ExpertisApp.LastUsedFolder
        Dim filePath As String = System.IO.Path.Combine(xmlFirstDir, _FormName)
        'Se il file esiste lo cancello
        If System.IO.File.Exists(filePath) Then System.IO.File.Delete(filePath)
    End Sub

    Public Sub AddRecord(ByVal data As System.Data.DataTable)
        ' Key values come only from data.Rows(0), so data needs at least one row and columns named
        ' by every key field and by LastUsedField.
        Dim pk(PrimaryKey.Length - 1) As Object
        Dim i As Integer
        For i = 0 To PrimaryKey.Length - 1
            pk(i) = data.Rows(0)(PrimaryKey(i).Field)
        Next

        Dim exist As Boolean = False
        Dim r As LastUsedRecord
        If Me._LastUsed IsNot Nothing Then
            For Each r In Me._LastUsed
                ' A matching key refreshes the existing entry's date and description instead of
                ' adding a duplicate.
                If AreEquals(r.PkValues, pk) Then
                    'Trovato aggiorna la data
                    r.UsedDate = Now
                    r.DescFieldValue = data.Rows(0)(LastUsedField).ToString
                    exist = True
                    Exit For
                End If
            Next
        End If
        'Se non c'è aggiungilo
        If Not exist Then
            ' After this block the array is sorted newest first and, when longer than
            ' NumberOfList, cut to the first ten, so an 11th distinct record drops the oldest.
            Dim arrayLenght As Integer = 0
            If Me._LastUsed IsNot Nothing Then arrayLenght = Me._LastUsed.Length
            ' Grows by one slot: with length 3, ReDim (3) gives indices 0 to 3 and the new record
            ' goes at 3.
            ReDim Preserve Me._LastUsed(arrayLenght)
            Me._LastUsed(arrayLenght) = New LastUsedRecord(data.Rows(0)(LastUsedField).ToString, pk)
        End If
        'Ordino
        Array.Sort(Me._LastUsed, New RecordsUsedDateComparer)
        'Lo tronco a 10 record 
        If Me._LastUsed.Length > NumberOfList Then ReDim Preserve Me._LastUsed(NumberOfList - 1)
    End Sub

    Public Sub Serialize()
        Dim xmlFirstDir As String = ExpertisApp.LastUsedFolder
        If Not System.IO.Directory.Exists(xmlFirstDir) Then
            System.IO.Directory.CreateDirectory(xmlFirstDir)
        End If
        'Path completo del file da scrivere 
        Dim filePath As String = System.IO.Path.Combine(xmlFirstDir, _FormName)
        ' The whole object, key layout included, is written so Deserialize can restore it.
        SerializeToXmlFile(filePath, Me)
    End Sub

    'FormName senza estensione
    Public Shared Function Deserialize(ByVal formName As String, ByVal entityName As String, ByVal lastUsedField As String) As LastUsedRecords
        'Path directory del file xml
        Dim xmlFirstDir As String = ExpertisApp.LastUsedFolder
        If Not System.IO.Directory.Exists(xmlFirstDir) Then
            System.IO.Directory.CreateDirectory(xmlFirstDir)
        End If
        'Path file completo
        Dim filePath As String = System.IO.Path.Combine(xmlFirstDir, formName & ".xml")
        Dim _lastUsed As LastUsedRecords = DeserializeFromXmlFile(Of LastUsedRecords)(filePath)
        If Not _lastUsed Is Nothing Then
            ' Sets the file name on the loaded object so later Serialize or DeleteFile calls hit
            ' the same file.
            _lastUsed._FormName = formName & ".xml"
            ' Len gives 0 for an empty or Nothing string; otherwise the stored LastUsedField is
            ' kept.
            If Len(lastUsedField) Then _lastUsed.LastUsedField = lastUsedField

            ' Drops stored entries whose key count no longer fits the key layout.
            CheckKeys(_lastUsed)
        Else
            'Ricavo la chiave primaria dalla entità e ridimensiono i record
            Dim eng As New BE.DataEngine
            Dim dtPK As DataTable = eng.GetPrimaryKey(entityName)

            ' An entity without key columns leaves the result Nothing.
            If Not dtPK Is Nothing AndAlso dtPK.Columns.Count > 0 Then
                _lastUsed = New LastUsedRecords(dtPK, formName)
                If Len(lastUsedField) = 0 Then
                    ' With no description field given, the first key column is shown.
                    _lastUsed.LastUsedField = dtPK.Columns(0).ColumnName
                Else
                    _lastUsed.LastUsedField = lastUsedField
                End If
            End If
        End If
        Return _lastUsed
    End Function

    Private Shared Sub CheckKeys(ByVal lastUsed As LastUsedRecords)
        If Not lastUsed.LastUsed Is Nothing Then
            Dim myArray() As LastUsedRecord = New LastUsedRecord() {}
            Dim i As Integer
            For i = 0 To lastUsed.LastUsed.Length - 1
                'Memorizzo i record solmente se anno le chiavi primarie
                If lastUsed.LastUsed(i).PkValues.Length = lastUsed.PrimaryKey.Length Then
                    ReDim Preserve myArray(myArray.Length)
                    myArray(myArray.Length - 1) = lastUsed.LastUsed(i)
                End If
            Next
            lastUsed.LastUsed = myArray
        End If
    End Sub

End Class
