' Holds one goods line as a serializable object: its own Guid key, a Guid for the owning record,
' product codes, quantities, grades and density, wine and biofuel attributes, and loss or excess
' and rejection figures. It also holds audit fields and two public lists for operations and
' packages. Each property setter writes its backing field only when the incoming value differs
' from the stored one, with no validation, rounding or notification. Unlike the detail classes,
' this one holds no EntityRef, so its IDDaa setter has no foreign-key check. String setters use
' ordinal String.Equals, so Option Compare Text does not change their comparisons.
Option Compare Text
Imports System.Data.Linq
Imports System.Data.Linq.Mapping


<Global.System.Serializable()> _
Public Class DataDaaLinea

	''' <summary>
	''' The primary-key field has no initializer and no code in this class fills it, so the caller
	''' supplies the Guid.
	''' </summary>
	Private _IDDaaLinea As System.Guid

	Private _IDDaa As System.Guid

	Private _NumeroRegistro As String

	Private _CodigoProductoImpuestos As String

	Private _CodNC1 As String

	Private _Volumen_litros As System.Nullable(Of Decimal)

	Private _PesoBruto_Kg As System.Nullable(Of Decimal)

	Private _PesoNeto_Kg As System.Nullable(Of Decimal)

	Private _Grado As System.Nullable(Of Decimal)

	Private _GradoPlat As System.Nullable(Of Decimal)

	Private _MarcaFiscal As String

	Private _MarcaFiscalFlag As String

	Private _DiseñoOrigen As String

	Private _TamanoProductor As String

	Private _Densidad As System.Nullable(Of Decimal)

	Private _Descripcion As String

	Private _NombreMarca As String

	Private _EpigrafeProducto As String

	Private _CategoriaProductoVitivinicola As String

	Private _CodigoZonaVitivinicola As String

	Private _InfoExtraVitivinicola As String

	Private _CodigoBiocarburante As String

	Private _PorcentajeBiocarburante As System.Nullable(Of Decimal)

	Private _IDPartidaEstadistica As String

	Private _IDUdMedida As String

	''' <summary>
	''' A Boolean field starts as False, so a new line reports no losses or excesses until the flag
	''' is set.
	''' </summary>
	Private _TienePerdidasExcesos As Boolean

	Private _DescAnalisisPerExc As String

	Private _SeguimientoOrigen As String

	''' <summary>
	''' IDLinea, IDCabecera and IDBaseDatos are nullable and start empty. Unlike IDDaa they carry no
	''' NOT NULL in their DbType.
	''' </summary>
	Private _IDLinea As System.Nullable(Of Integer)

	Private _IDCabecera As System.Nullable(Of Integer)

	Private _IDBaseDatos As System.Nullable(Of System.Guid)

	Private _TipoOrigen As String

	Private _FechaCreacionAudi As System.Nullable(Of Date)

	Private _FechaModificacionAudi As System.Nullable(Of Date)

	Private _UsuarioAudi As String

	Private _IDPaisOrigen As String

	Private _OtraInformacion As String

	''' <summary>
	''' QExcesoFalta and QRechazada are plain Decimals and start at 0, not empty, which matches
	''' their NOT NULL columns.
	''' </summary>
	Private _QExcesoFalta As Decimal

	Private _QRechazada As Decimal

	Private _RazonInsatisfaccion As String

	Private _RazonInsatisfaccionInfoExtra As String

	Private _Variedad As String

	Private _Anada As String

	''' <summary>
	''' Each instance gets its own empty list when constructed, so Operaciones is never Nothing
	''' unless a caller replaces it. Being a public field with no ColumnAttribute, it is not one of
	''' the column-mapped members.
	''' </summary>
	Public Operaciones As New System.Collections.Generic.List(Of DataDaaLineaOperacion)

	''' <summary>
	''' Paquetes works like Operaciones: created empty per instance, replaceable by any caller, and
	''' outside the column attributes. Its element type, DataDaaLineaPaquete, carries a nullable
	''' IDDaaLinea Guid of the same column type as this class's key.
	''' </summary>
	Public Paquetes As New System.Collections.Generic.List(Of DataDaaLineaPaquete)

	''' <summary>
	''' Storage names the private field that LINQ to SQL reads and writes directly when it
	''' materializes a mapped object, so setter logic is skipped on that path.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDDaaLinea", DbType:="UniqueIdentifier NOT NULL", IsPrimaryKey:=True)> _
	Public Property IDDaaLinea() As System.Guid
		Get
			Return Me._IDDaaLinea
		End Get
		Set(ByVal value As System.Guid)
			' Guid equality compares all 16 bytes; the store happens only when they differ.
			If (Not (Me._IDDaaLinea = value)) Then
				Me._IDDaaLinea = value
			End If
		End Set
	End Property

	''' <summary>
	''' The IDDaa setter stores any new Guid without a reference check, because this class has no
	''' EntityRef to guard.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDDaa", DbType:="UniqueIdentifier NOT NULL")> _
	Public Property IDDaa() As System.Guid
		Get
			Return Me._IDDaa
		End Get
		Set(ByVal value As System.Guid)
			If (Not (Me._IDDaa = value)) Then
				Me._IDDaa = value
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NumeroRegistro", DbType:="NVarChar(10)")> _
	Public Property NumeroRegistro() As String
		Get
			Return Me._NumeroRegistro
		End Get
		Set(ByVal value As String)
			If (String.Equals(Me._NumeroRegistro, value) = False) Then
				Me._NumeroRegistro = value
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CodigoProductoImpuestos", DbType:="NVarChar(10)")> _
	Public Property CodigoProductoImpuestos() As String
		Get
			Return Me._CodigoProductoImpuestos
		End Get
		Set(ByVal value As String)
			If (String.Equals(Me._CodigoProductoImpuestos, value) = False) Then
				Me._CodigoProductoImpuestos = value
			End If
		End Set
	End Property

	''' <summary>
	''' The DbType and CanBeNull:=False declare the column non-nullable, yet the field starts as
	''' Nothing and the setter accepts Nothing. A value must be assigned before the line is written.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CodNC1", DbType:="NVarChar(8) NOT NULL", CanBeNull:=False)> _
	Public Property CodNC1() As String
		Get
			Return Me._CodNC1
		End Get
		Set(ByVal value As String)
			If (String.Equals(Me._CodNC1, value) = False) Then
				Me._CodNC1 = value
			End If
		End Set
	End Property

	''' <summary>
	''' Decimal(23,8) allows 15 digits before the point and 8 after. For example,
	''' 123456789012345.12345678 is the widest value the column holds. The setter keeps full Decimal
	''' precision in memory.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Volumen_litros", DbType:="Decimal(23,8)")> _
	Public Property Volumen_litros() As System.Nullable(Of Decimal)
		Get
			Return Me._Volumen_litros
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' Decimal equality compares numeric value, not scale. Setting 1.00 over a stored 1.0
			' is seen as no change, so the field keeps 1.0.
			If (Me._Volumen_litros.Equals(value) = False) Then
				Me._Volumen_litros = value
			End If
		End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PesoBruto_Kg", DbType:="Decimal(23,8)")> _
    Public Property PesoBruto_Kg() As System.Nullable(Of Decimal)
        Get
            Return Me._PesoBruto_Kg
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Gross weight follows the same rule: an empty Nullable against 0 is a change, and 0
            ' against 0.000 is not.
            If (Me._PesoBruto_Kg.Equals(value) = False) Then
                Me._PesoBruto_Kg = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PesoNeto_Kg", DbType:="Decimal(23,8)")> _
    Public Property PesoNeto_Kg() As System.Nullable(Of Decimal)
        Get
            Return Me._PesoNeto_Kg
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' No code compares net weight with gross weight. Each is stored exactly as assigned.
            If (Me._PesoNeto_Kg.Equals(value) = False) Then
                Me._PesoNeto_Kg = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Grado", DbType:="Decimal(23,8)")> _
    Public Property Grado() As System.Nullable(Of Decimal)
        Get
            Return Me._Grado
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Grado and GradoPlat are separate nullable decimals. Neither setter converts or
            ' derives one from the other.
            If (Me._Grado.Equals(value) = False) Then
                Me._Grado = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GradoPlat", DbType:="Decimal(23,8)")> _
    Public Property GradoPlat() As System.Nullable(Of Decimal)
        Get
            Return Me._GradoPlat
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If (Me._GradoPlat.Equals(value) = False) Then
                Me._GradoPlat = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MarcaFiscal", DbType:="NVarChar(25)")> _
    Public Property MarcaFiscal() As String
        Get
            Return Me._MarcaFiscal
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._MarcaFiscal, value) = False) Then
                Me._MarcaFiscal = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MarcaFiscalFlag", DbType:="NVarChar(25)")> _
	Public Property MarcaFiscalFlag() As String
		Get
			Return Me._MarcaFiscalFlag
		End Get
		Set(ByVal value As String)
			If (String.Equals(Me._MarcaFiscalFlag, value) = False) Then
				Me._MarcaFiscalFlag = value
			End If
		End Set
    End Property

    ''' <summary>
    ''' Storage must match the field name character for character, including the ñ. LINQ to SQL
    ''' locates the backing field by that string, so renaming one side alone breaks the mapping.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DiseñoOrigen", DbType:="NVarChar(25)")> _
    Public Property DiseñoOrigen() As String
        Get
            Return Me._DiseñoOrigen
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._DiseñoOrigen, value) = False) Then
                Me._DiseñoOrigen = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TamanoProductor", DbType:="NVarChar(25)")> _
    Public Property TamanoProductor() As String
        Get
            Return Me._TamanoProductor
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._TamanoProductor, value) = False) Then
                Me._TamanoProductor = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Densidad", DbType:="Decimal(23,8)")> _
    Public Property Densidad() As System.Nullable(Of Decimal)
        Get
            Return Me._Densidad
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Density is stored as given. No setter combines it with volume or weight.
            If (Me._Densidad.Equals(value) = False) Then
                Me._Densidad = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' This line description allows 1000 characters, larger than the 300 used by the
    ''' document-detail description. As elsewhere, the limit is only in the DbType.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Descripcion", DbType:="NVarChar(1000)")> _
    Public Property Descripcion() As String
        Get
            Return Me._Descripcion
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Descripcion, value) = False) Then
                Me._Descripcion = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NombreMarca", DbType:="NVarChar(300)")> _
    Public Property NombreMarca() As String
        Get
            Return Me._NombreMarca
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._NombreMarca, value) = False) Then
                Me._NombreMarca = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EpigrafeProducto", DbType:="NVarChar(10)")> _
    Public Property EpigrafeProducto() As String
        Get
            Return Me._EpigrafeProducto
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._EpigrafeProducto, value) = False) Then
                Me._EpigrafeProducto = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CategoriaProductoVitivinicola", DbType:="NVarChar(10)")> _
    Public Property CategoriaProductoVitivinicola() As String
        Get
            Return Me._CategoriaProductoVitivinicola
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._CategoriaProductoVitivinicola, value) = False) Then
                Me._CategoriaProductoVitivinicola = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CodigoZonaVitivinicola", DbType:="NVarChar(10)")> _
    Public Property CodigoZonaVitivinicola() As String
        Get
            Return Me._CodigoZonaVitivinicola
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._CodigoZonaVitivinicola, value) = False) Then
                Me._CodigoZonaVitivinicola = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The 600-character extra wine information is free text. The setter stores it unchanged next
    ''' to the 10-character category and zone codes.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InfoExtraVitivinicola", DbType:="NVarChar(600)")> _
    Public Property InfoExtraVitivinicola() As String
        Get
            Return Me._InfoExtraVitivinicola
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._InfoExtraVitivinicola, value) = False) Then
                Me._InfoExtraVitivinicola = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CodigoBiocarburante", DbType:="NVarChar(10)")> _
    Public Property CodigoBiocarburante() As String
        Get
            Return Me._CodigoBiocarburante
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._CodigoBiocarburante, value) = False) Then
                Me._CodigoBiocarburante = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' No range check applies. A percentage of 150 or -5 is stored like any other Decimal, within
    ''' the Decimal(23,8) column size.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PorcentajeBiocarburante", DbType:="Decimal(23,8)")> _
    Public Property PorcentajeBiocarburante() As System.Nullable(Of Decimal)
        Get
            Return Me._PorcentajeBiocarburante
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If (Me._PorcentajeBiocarburante.Equals(value) = False) Then
                Me._PorcentajeBiocarburante = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDPartidaEstadistica", DbType:="NVarChar(10)")> _
    Public Property IDPartidaEstadistica() As String
        Get
            Return Me._IDPartidaEstadistica
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._IDPartidaEstadistica, value) = False) Then
                Me._IDPartidaEstadistica = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDUdMedida", DbType:="NVarChar(10)")> _
    Public Property IDUdMedida() As String
        Get
            Return Me._IDUdMedida
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._IDUdMedida, value) = False) Then
                Me._IDUdMedida = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Bit NOT NULL matches a non-nullable Boolean, so the column always has a value: False by
    ''' default.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TienePerdidasExcesos", DbType:="Bit NOT NULL")> _
    Public Property TienePerdidasExcesos() As Boolean
        Get
            Return Me._TienePerdidasExcesos
        End Get
        Set(ByVal value As Boolean)
            ' "(stored = value) = False" is a Boolean inequality test; assigning True twice stores
            ' only once.
            If ((Me._TienePerdidasExcesos = value) _
                        = False) Then
                Me._TienePerdidasExcesos = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The analysis text is stored independently of TienePerdidasExcesos. No setter requires or
    ''' clears it depending on the flag.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DescAnalisisPerExc", DbType:="NVarChar(250)")> _
    Public Property DescAnalisisPerExc() As String
        Get
            Return Me._DescAnalisisPerExc
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._DescAnalisisPerExc, value) = False) Then
                Me._DescAnalisisPerExc = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SeguimientoOrigen", DbType:="NVarChar(300)")> _
    Public Property SeguimientoOrigen() As String
        Get
            Return Me._SeguimientoOrigen
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SeguimientoOrigen, value) = False) Then
                Me._SeguimientoOrigen = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDLinea", DbType:="Int")> _
    Public Property IDLinea() As System.Nullable(Of Integer)
        Get
            Return Me._IDLinea
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            ' Nullable(Of Integer).Equals treats Nothing and 0 as different. Changing an empty
            ' IDLinea to 0 is therefore stored, while Nothing to Nothing is not.
            If (Me._IDLinea.Equals(value) = False) Then
                Me._IDLinea = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDCabecera", DbType:="Int")> _
    Public Property IDCabecera() As System.Nullable(Of Integer)
        Get
            Return Me._IDCabecera
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._IDCabecera.Equals(value) = False) Then
                Me._IDCabecera = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDBaseDatos", DbType:="UniqueIdentifier")> _
    Public Property IDBaseDatos() As System.Nullable(Of System.Guid)
        Get
            Return Me._IDBaseDatos
        End Get
        Set(ByVal value As System.Nullable(Of System.Guid))
            ' A nullable Guid compares the same way: empty versus empty is equal, and empty versus
            ' any Guid is a change.
            If (Me._IDBaseDatos.Equals(value) = False) Then
                Me._IDBaseDatos = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TipoOrigen", DbType:="NVarChar(250)")> _
    Public Property TipoOrigen() As String
        Get
            Return Me._TipoOrigen
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._TipoOrigen, value) = False) Then
                Me._TipoOrigen = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FechaCreacionAudi", DbType:="DateTime")> _
    Public Property FechaCreacionAudi() As System.Nullable(Of Date)
        Get
            Return Me._FechaCreacionAudi
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If (Me._FechaCreacionAudi.Equals(value) = False) Then
                Me._FechaCreacionAudi = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FechaModificacionAudi", DbType:="DateTime")> _
    Public Property FechaModificacionAudi() As System.Nullable(Of Date)
        Get
            Return Me._FechaModificacionAudi
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If (Me._FechaModificacionAudi.Equals(value) = False) Then
                Me._FechaModificacionAudi = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UsuarioAudi", DbType:="NVarChar(75)")> _
    Public Property UsuarioAudi() As String
        Get
            Return Me._UsuarioAudi
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._UsuarioAudi, value) = False) Then
                Me._UsuarioAudi = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The origin country is a free string of up to 10 characters in the column, with no lookup
    ''' performed here.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDPaisOrigen", DbType:="NVarChar(10)")> _
    Public Property IDPaisOrigen() As String
        Get
            Return Me._IDPaisOrigen
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._IDPaisOrigen, value) = False) Then
                Me._IDPaisOrigen = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OtraInformacion", DbType:="NVarChar(350)")> _
    Public Property OtraInformacion() As String
        Get
            Return Me._OtraInformacion
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._OtraInformacion, value) = False) Then
                Me._OtraInformacion = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' NOT NULL in the DbType matches the non-nullable Decimal. Negative and positive values are
    ''' both accepted and stored unchanged.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_QExcesoFalta", DbType:="Decimal(23,8) NOT NULL")> _
	Public Property QExcesoFalta() As Decimal
		Get
			Return Me._QExcesoFalta
		End Get
		Set(ByVal value As Decimal)
			' The Decimal <> operator compares by value, so 2.5 and 2.50 count as equal and leave
			' the field as it was.
			If (Me._QExcesoFalta <> value) Then
				Me._QExcesoFalta = value
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_QRechazada", DbType:="Decimal(23,8) NOT NULL")> _
	Public Property QRechazada() As Decimal
		Get
			Return Me._QRechazada
		End Get
		Set(ByVal value As Decimal)
			' The rejected quantity is not checked against Volumen_litros or any other quantity on
			' the line.
			If (Me._QRechazada <> value) Then
				Me._QRechazada = value
			End If
		End Set
	End Property

	''' <summary>
	''' The explicit NULL in the DbType matches the field starting as Nothing. The reason code and
	''' its 350-character extra information are stored independently.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RazonInsatisfaccion", DbType:="NVarChar(10) NULL")> _
	Public Property RazonInsatisfaccion() As String
		Get
			Return Me._RazonInsatisfaccion
		End Get
		Set(ByVal value As String)
			If (String.Equals(Me._RazonInsatisfaccion, value) = False) Then
				Me._RazonInsatisfaccion = value
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RazonInsatisfaccionInfoExtra", DbType:="NVarChar(350) NULL")> _
	Public Property RazonInsatisfaccionInfoExtra() As String
		Get
			Return Me._RazonInsatisfaccionInfoExtra
		End Get
		Set(ByVal value As String)
			If (String.Equals(Me._RazonInsatisfaccionInfoExtra, value) = False) Then
				Me._RazonInsatisfaccionInfoExtra = value
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Variedad", DbType:="NVarChar(35) NULL")> _
	Public Property Variedad() As String
		Get
			Return Me._Variedad
		End Get
		Set(ByVal value As String)
			' Variety and vintage each allow 35 characters in the column and are stored as given.
			If (String.Equals(Me._Variedad, value) = False) Then
				Me._Variedad = value
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Anada", DbType:="NVarChar(35) NULL")> _
	Public Property Anada() As String
		Get
			Return Me._Anada
		End Get
		Set(ByVal value As String)
			If (String.Equals(Me._Anada, value) = False) Then
				Me._Anada = value
			End If
		End Set
	End Property

End Class
