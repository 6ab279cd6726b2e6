Namespace XMLGenerator

    ''' <summary>
    ''' Writes a sample document of an XML schema (XSD): the global element given as root, each of
    ''' its attributes and child elements in schema order (a choice by its first branch), every
    ''' repeatable element up to MaxThreshold times, and a sample value of each simple type (its
    ''' first enumerated value where it has some). XSDToXML.GenerarPlantillaXML reads the sample
    ''' back to build a file model's XML layout, one row per node.
    ''' </summary>
    Public Class XmlSampleGenerator

        Private Const MaxDepth As Integer = 32
        Private ReadOnly mSchemas As XmlSchemaSet
        Private ReadOnly mRootElement As XmlQualifiedName
        Private mMaxThreshold As Integer = 2

        Public Sub New(ByVal url As String, ByVal rootElement As XmlQualifiedName)
            mSchemas = New XmlSchemaSet
            mSchemas.Add(Nothing, url)
            mRootElement = rootElement
        End Sub

        ''' <summary>How many times at most a repeatable element is written (at least once).</summary>
        Public Property MaxThreshold() As Integer
            Get
                Return mMaxThreshold
            End Get
            Set(ByVal value As Integer)
                mMaxThreshold = value
            End Set
        End Property

        Public Sub WriteXml(ByVal writer As XmlWriter)
            mSchemas.Compile()
            Dim root As XmlSchemaElement = TryCast(mSchemas.GlobalElements(mRootElement), XmlSchemaElement)
            If root Is Nothing Then
                ' The root may be declared with no target namespace.
                root = TryCast(mSchemas.GlobalElements(New XmlQualifiedName(mRootElement.Name)), XmlSchemaElement)
            End If
            If root Is Nothing Then
                Throw New XmlSchemaException(String.Format("El esquema no declara el elemento raíz '{0}'.", mRootElement.Name))
            End If
            writer.WriteStartDocument()
            WriteElement(root, writer, 0)
            writer.WriteEndDocument()
            writer.Flush()
        End Sub

        Private Sub WriteElement(ByVal element As XmlSchemaElement, ByVal writer As XmlWriter, ByVal depth As Integer)
            If element.IsAbstract OrElse depth > MaxDepth Then Exit Sub
            writer.WriteStartElement(element.QualifiedName.Name, element.QualifiedName.Namespace)
            Dim complexType As XmlSchemaComplexType = TryCast(element.ElementSchemaType, XmlSchemaComplexType)
            If Not complexType Is Nothing Then
                For Each attribute As XmlSchemaAttribute In complexType.AttributeUses.Values
                    If attribute.Use <> XmlSchemaUse.Prohibited Then
                        writer.WriteAttributeString(attribute.QualifiedName.Name, attribute.QualifiedName.Namespace, SampleValue(attribute.AttributeSchemaType, attribute.FixedValue, attribute.DefaultValue))
                    End If
                Next
                If complexType.ContentType = XmlSchemaContentType.TextOnly Then
                    writer.WriteString(SampleValue(complexType, element.FixedValue, element.DefaultValue))
                ElseIf Not complexType.ContentTypeParticle Is Nothing Then
                    WriteParticle(complexType.ContentTypeParticle, writer, depth + 1)
                End If
            Else
                writer.WriteString(SampleValue(element.ElementSchemaType, element.FixedValue, element.DefaultValue))
            End If
            writer.WriteEndElement()
        End Sub

        Private Sub WriteParticle(ByVal particle As XmlSchemaParticle, ByVal writer As XmlWriter, ByVal depth As Integer)
            If particle.MaxOccurs = 0 Then Exit Sub
            Dim veces As Integer = CInt(Math.Max(1D, Math.Min(particle.MaxOccurs, CDec(mMaxThreshold))))
            For i As Integer = 1 To veces
                If TypeOf particle Is XmlSchemaElement Then
                    WriteElement(DirectCast(particle, XmlSchemaElement), writer, depth)
                ElseIf TypeOf particle Is XmlSchemaChoice Then
                    Dim items As XmlSchemaObjectCollection = DirectCast(particle, XmlSchemaChoice).Items
                    If items.Count > 0 Then WriteParticle(DirectCast(items(0), XmlSchemaParticle), writer, depth)
                ElseIf TypeOf particle Is XmlSchemaGroupBase Then
                    For Each item As XmlSchemaObject In DirectCast(particle, XmlSchemaGroupBase).Items
                        If TypeOf item Is XmlSchemaParticle Then WriteParticle(DirectCast(item, XmlSchemaParticle), writer, depth)
                    Next
                End If
            Next
        End Sub

        Private Shared Function SampleValue(ByVal type As XmlSchemaType, ByVal fixedValue As String, ByVal defaultValue As String) As String
            If Not fixedValue Is Nothing Then Return fixedValue
            If Not defaultValue Is Nothing Then Return defaultValue
            ' A restriction with enumerated values takes the first one.
            Dim t As XmlSchemaType = type
            While Not t Is Nothing
                Dim simple As XmlSchemaSimpleType = TryCast(t, XmlSchemaSimpleType)
                If Not simple Is Nothing AndAlso TypeOf simple.Content Is XmlSchemaSimpleTypeRestriction Then
                    For Each facet As XmlSchemaObject In DirectCast(simple.Content, XmlSchemaSimpleTypeRestriction).Facets
                        If TypeOf facet Is XmlSchemaEnumerationFacet Then Return DirectCast(facet, XmlSchemaEnumerationFacet).Value
                    Next
                End If
                t = t.BaseXmlSchemaType
            End While
            If type Is Nothing OrElse type.Datatype Is Nothing Then Return String.Empty
            Select Case type.Datatype.TypeCode
                Case XmlTypeCode.Boolean
                    Return "true"
                Case XmlTypeCode.Date
                    Return "2000-01-01"
                Case XmlTypeCode.DateTime
                    Return "2000-01-01T00:00:00"
                Case XmlTypeCode.Time
                    Return "00:00:00"
                Case XmlTypeCode.GYear
                    Return "2000"
                Case XmlTypeCode.Decimal, XmlTypeCode.Double, XmlTypeCode.Float
                    Return "1.0"
                Case XmlTypeCode.Integer, XmlTypeCode.Int, XmlTypeCode.Long, XmlTypeCode.Short, XmlTypeCode.Byte, _
                     XmlTypeCode.NonNegativeInteger, XmlTypeCode.PositiveInteger, XmlTypeCode.UnsignedInt, _
                     XmlTypeCode.UnsignedLong, XmlTypeCode.UnsignedShort, XmlTypeCode.UnsignedByte
                    Return "1"
                Case Else
                    Return "texto"
            End Select
        End Function

    End Class

End Namespace
