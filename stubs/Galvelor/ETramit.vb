' Stand-in for Galvelor.ETramit (the ETramit filing-form library): forms (Formul) with their field
' values (FormulValor) kept in memory, and the form viewer control (NetTramitNet) on plain WinForms.
' A plain stand-in: no form definition file is read and no page is drawn; the viewer keeps the
' active field, page, zoom and options, raises the field events as the user moves and writes, and
' "prints" to a text summary of the values.
Namespace Galvelor.ETramit

    Public Enum EVCTipus
        Texto
        Numero
        Fecha
        Booleano
    End Enum

    Public Interface IIdFormul
        ReadOnly Property Codigo As String
    End Interface

    Public Class IdFormul
        Implements IIdFormul

        Private ReadOnly _codigo As String

        Public Sub New(ByVal codigo As String)
            _codigo = codigo
        End Sub

        Public ReadOnly Property Codigo As String Implements IIdFormul.Codigo
            Get
                Return _codigo
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return _codigo
        End Function
    End Class

    ''' <summary>The value of one field of a form.</summary>
    Public Interface IValorCampExpr
        ReadOnly Property Codigo As String
        ReadOnly Property Descripcion As String
        ReadOnly Property VCTipus As EVCTipus
        ReadOnly Property Decimals As Integer
        ReadOnly Property NulSiZero As Boolean
        Property ValStr As String
        Property Valor As Decimal
    End Interface

    Public Class ValorCamp
        Implements IValorCampExpr

        Private ReadOnly _codigo As String
        Private ReadOnly _descripcion As String
        Private ReadOnly _tipus As EVCTipus
        Private ReadOnly _decimals As Integer
        Private ReadOnly _nulSiZero As Boolean
        Private _valStr As String = String.Empty
        Friend Owner As FormulValor

        Public Sub New(ByVal codigo As String, ByVal descripcion As String, ByVal tipus As EVCTipus, ByVal decimals As Integer, ByVal nulSiZero As Boolean)
            _codigo = codigo
            _descripcion = descripcion
            _tipus = tipus
            _decimals = decimals
            _nulSiZero = nulSiZero
        End Sub

        Public ReadOnly Property Codigo As String Implements IValorCampExpr.Codigo
            Get
                Return _codigo
            End Get
        End Property

        Public ReadOnly Property Descripcion As String Implements IValorCampExpr.Descripcion
            Get
                Return _descripcion
            End Get
        End Property

        Public ReadOnly Property VCTipus As EVCTipus Implements IValorCampExpr.VCTipus
            Get
                Return _tipus
            End Get
        End Property

        Public ReadOnly Property Decimals As Integer Implements IValorCampExpr.Decimals
            Get
                Return _decimals
            End Get
        End Property

        Public ReadOnly Property NulSiZero As Boolean Implements IValorCampExpr.NulSiZero
            Get
                Return _nulSiZero
            End Get
        End Property

        Public Property ValStr As String Implements IValorCampExpr.ValStr
            Get
                Return _valStr
            End Get
            Set(value As String)
                Dim nuevo As String = If(value, String.Empty)
                If nuevo <> _valStr Then
                    _valStr = nuevo
                    If Owner IsNot Nothing Then Owner.NotificarCambio()
                End If
            End Set
        End Property

        ''' <summary>Numeric value; an empty text reads as zero.</summary>
        Public Property Valor As Decimal Implements IValorCampExpr.Valor
            Get
                Dim d As Decimal
                If Decimal.TryParse(_valStr, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, d) Then Return d
                Return 0D
            End Get
            Set(value As Decimal)
                ValStr = Math.Round(value, _decimals).ToString(Globalization.CultureInfo.InvariantCulture)
            End Set
        End Property
    End Class

    ''' <summary>The values of one form instance, by field code ("C1040", ...).</summary>
    Public Class FormulValor

        Private ReadOnly _id As IIdFormul
        Private ReadOnly tabla As New Dictionary(Of String, ValorCamp)(StringComparer.OrdinalIgnoreCase)
        Private copia As Dictionary(Of String, String)
        Friend Owner As AdhForm.Formul

        Public Sub New(ByVal id As IIdFormul)
            _id = id
        End Sub

        Public ReadOnly Property IdFormul As IIdFormul
            Get
                Return _id
            End Get
        End Property

        Public Sub AgregarCamp(ByVal campo As ValorCamp)
            campo.Owner = Me
            tabla(campo.Codigo) = campo
        End Sub

        Public ReadOnly Property Campos As ICollection(Of ValorCamp)
            Get
                Return tabla.Values
            End Get
        End Property

        Public Function GetCamp(ByVal codigo As String) As IValorCampExpr
            Dim c As ValorCamp = Nothing
            If tabla.TryGetValue(codigo, c) Then Return c
            Return Nothing
        End Function

        ''' <summary>Keeps the values so that RollbackTransValor can bring them back.</summary>
        Public Sub BeginTransValor()
            copia = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each kv As KeyValuePair(Of String, ValorCamp) In tabla
                copia(kv.Key) = kv.Value.ValStr
            Next
        End Sub

        Public Sub RollbackTransValor()
            If copia Is Nothing Then Exit Sub
            For Each kv As KeyValuePair(Of String, String) In copia
                tabla(kv.Key).ValStr = kv.Value
            Next
            copia = Nothing
        End Sub

        Friend Sub NotificarCambio()
            If Owner IsNot Nothing Then Owner.NotificarCambio(Me)
        End Sub

    End Class

End Namespace

Namespace Galvelor.ETramit.AdhForm

    Public Class VCampExprProp
        Public Property NulSiZero As Boolean
    End Class

    ''' <summary>Definition of a field: length, list of allowed values, properties.</summary>
    Public Class Camp

        Private ReadOnly _codigo As String
        Private ReadOnly valoresLista As New List(Of String)
        Private ReadOnly _prop As New VCampExprProp

        Public Sub New(ByVal codigo As String, ByVal longi As Integer)
            _codigo = codigo
            Me.Longi = longi
        End Sub

        Public ReadOnly Property Codigo As String
            Get
                Return _codigo
            End Get
        End Property

        Public Property Longi As Integer

        Public ReadOnly Property VCampExprProp As VCampExprProp
            Get
                Return _prop
            End Get
        End Property

        Public ReadOnly Property Diccio As List(Of String)
            Get
                Return valoresLista
            End Get
        End Property

        Public ReadOnly Property DiccioCount As Integer
            Get
                Return valoresLista.Count
            End Get
        End Property

        Public Function EstaDiccio(ByVal valor As String, ByVal ignorarMayusculas As Boolean) As Boolean
            Dim cmp As StringComparison = If(ignorarMayusculas, StringComparison.OrdinalIgnoreCase, StringComparison.Ordinal)
            For Each v As String In valoresLista
                If String.Equals(v, valor, cmp) Then Return True
            Next
            Return False
        End Function

    End Class

    ''' <summary>A form: its value instances and the field definitions of each.</summary>
    Public Class Formul

        Public Delegate Sub FireChangeFormul(ByVal numVisual As Integer, ByVal numPag As Integer)

        Private ReadOnly valores As New List(Of FormulValor)
        Private ReadOnly definiciones As New List(Of Dictionary(Of String, Camp))
        Private ReadOnly oyentes As New List(Of FireChangeFormul)

        Public Property Modificat As Boolean

        Public Function AgregarFormulValor(ByVal fv As FormulValor) As Integer
            fv.Owner = Me
            valores.Add(fv)
            definiciones.Add(New Dictionary(Of String, Camp)(StringComparer.OrdinalIgnoreCase))
            Return valores.Count - 1
        End Function

        Public Sub AgregarCamp(ByVal indice As Integer, ByVal campo As Camp)
            definiciones(indice)(campo.Codigo) = campo
        End Sub

        Public ReadOnly Property NumFormulValor As Integer
            Get
                Return valores.Count
            End Get
        End Property

        Public Function GetFormulValor(ByVal indice As Integer) As FormulValor
            If indice < 0 OrElse indice >= valores.Count Then Return Nothing
            Return valores(indice)
        End Function

        Public Function GetIndexFV(ByVal id As IIdFormul) As Integer
            For i As Integer = 0 To valores.Count - 1
                If valores(i).IdFormul Is id OrElse String.Equals(valores(i).IdFormul.Codigo, id.Codigo, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

        Public Function GetCamp(ByVal indice As Integer, ByVal codigo As String) As Camp
            If indice < 0 OrElse indice >= definiciones.Count Then Return Nothing
            Dim c As Camp = Nothing
            If definiciones(indice).TryGetValue(codigo, c) Then Return c
            Return Nothing
        End Function

        Public Sub AddFireFormul(ByVal d As FireChangeFormul)
            oyentes.Add(d)
        End Sub

        Public Sub RemoveFireFormul(ByVal d As FireChangeFormul)
            oyentes.Remove(d)
        End Sub

        Friend Sub NotificarCambio(ByVal fv As FormulValor)
            Modificat = True
            Dim indice As Integer = valores.IndexOf(fv)
            For Each d As FireChangeFormul In oyentes.ToArray()
                d(indice, 0)
            Next
        End Sub

    End Class

End Namespace

Namespace Galvelor.ETramit.Visor.Negocio

    ''' <summary>A node of the viewer's navigation tree.</summary>
    Public Class NodeArbreNavegacio
        Public Property Text As String
        Public Property NumeroPagina As Integer
        Public Property Clicked As Boolean
        Public ReadOnly Property Fills As New List(Of NodeArbreNavegacio)
    End Class

End Namespace
