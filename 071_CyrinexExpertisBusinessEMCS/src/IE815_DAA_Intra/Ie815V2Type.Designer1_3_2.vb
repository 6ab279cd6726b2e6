' Holds the data of an excise movement draft in classes that XmlSerializer writes to XML and reads
' back. Every class is private backing fields behind public properties with no logic, so data goes
' in by setting properties and comes out when a caller passes an object to XmlSerializer. Reading
' works the other way and fills the same fields. The draft-level classes hold the header,
' reference and date fields. BodyEaadType is one product line, and it holds packages, wine details
' and biofuel shares as arrays or references. Optional value-type members only reach the XML when
' their paired Specified Boolean is True, while reference members drop out when Nothing. Option
' Compare Text makes any = or Like comparison of strings in this file case-insensitive.
Option Compare Text

#Region "AppGen: Clases de DTD Ie815V2Type.Designer1.3"

Namespace IE815_DAA_Intra

    ''' <summary>
    ''' These types map to the XML of the excise movement draft. Every class uses the same XmlType
    ''' namespace, so changing it on one class alone moves only that type's elements out of the
    ''' namespace the receiver expects.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(),System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")> _
     Public Class BiocarburantesTipo

        ''' <summary>
        ''' Stores the biofuel code exactly as the caller sets it. Nothing leaves the
        ''' CodigoBiocarburante element out of the output, while an empty string writes an empty
        ''' element.
        ''' </summary>
        Private codigoBiocarburanteField As String

        ''' <summary>
        ''' No range is enforced here. Values such as 150 or -3 are stored and written unchanged, so
        ''' any limit on the percentage has to be checked by the code that fills this object.
        ''' </summary>
        Private porcentajeBiocarburanteField As Decimal

        ''' <summary>
        ''' DataType "token" declares the value as xs:token. XML Schema collapses whitespace in a
        ''' token, so leading, trailing and repeated inner spaces carry no meaning to the receiver.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property CodigoBiocarburante() As String
            Get
                Return Me.codigoBiocarburanteField
            End Get
            Set(value As String)
                Me.codigoBiocarburanteField = value
            End Set
        End Property

        ''' <summary>
        ''' A Decimal has no matching Specified property, so this element is always written, even
        ''' when it is 0. XmlSerializer writes decimals in invariant culture, so 5.75 goes out as
        ''' "5.75" whatever the thread culture is.
        ''' </summary>
        Public Property PorcentajeBiocarburante() As Decimal
            Get
                Return Me.porcentajeBiocarburanteField
            End Get
            Set(value As Decimal)
                Me.porcentajeBiocarburanteField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' This class wraps a single code so the code can appear as several repeated WineOperation
    ''' elements under WineProduct.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(),System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")> _
     Public Class WineOperationType

        ''' <summary>
        ''' This is the only data WineOperationType holds. A non-Nothing WineOperationType whose
        ''' code is Nothing still writes a WineOperation element, just without a WineOperationCode
        ''' child.
        ''' </summary>
        Private wineOperationCodeField As String

        ''' <summary>
        ''' No element name is given, so the element is named WineOperationCode after the property.
        ''' Renaming the property renames the element in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property WineOperationCode() As String
            Get
                Return Me.wineOperationCodeField
            End Get
            Set(value As String)
                Me.wineOperationCodeField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Each LSD type is written as &lt;Element language="..."&gt;text&lt;/Element&gt;. The language
    ''' goes into an attribute and Value goes into the element's own text, not into a child element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(),System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")> _
     Public Class LSDOtherInformationType

        ''' <summary>
        ''' Backs the language attribute. While it is Nothing the attribute is not written at all,
        ''' and the element carries only its text.
        ''' </summary>
        Private languageField As String

        ''' <summary>
        ''' Backs the element text. A non-Nothing LSDOtherInformationType with this field left
        ''' Nothing still produces an OtherInformation element, which is either empty or has only
        ''' its language attribute.
        ''' </summary>
        Private valueField As String

        ''' <summary>
        ''' The attribute name comes from the property name, so renaming this property to "Language"
        ''' would change the attribute written to XML.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
        Public Property language() As String
            Get
                Return Me.languageField
            End Get
            Set(value As String)
                Me.languageField = value
            End Set
        End Property

        ''' <summary>
        ''' Only one XmlText member is allowed per type. Adding another element-mapped property here
        ''' would put child elements next to the text.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute(DataType:="token")> _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set(value As String)
                ' The setter's parameter is also spelled value, and VB names are case-insensitive.
                ' Inside this block, value therefore means the incoming text and not the Value
                ' property, so the assignment does not call the property again.
                Me.valueField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' XmlSerializer writes elements in the order the properties are declared. Reordering
    ''' properties in any class in this file changes the sequence in the output, and the schema
    ''' checks that sequence.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(),System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")> _
     Public Class WineProductType

        ''' <summary>
        ''' Holds the category as a CategoryOfWineProduct value. It is declared first, so it comes
        ''' first among the children of a WineProduct element.
        ''' </summary>
        Private wineProductCategoryField As CategoryOfWineProduct

        ''' <summary>
        ''' The growing-zone code, written second when set. If it is Nothing it is simply skipped,
        ''' and the children after it keep their relative order.
        ''' </summary>
        Private wineGrowingZoneCodeField As String

        ''' <summary>
        ''' Country text stored as given. No format or length check happens here, so "AR" and
        ''' "Argentina" are both written unchanged.
        ''' </summary>
        Private thirdCountryOfOriginField As String

        ''' <summary>
        ''' Held by reference. One LSDOtherInformationType instance shared by two WineProductType
        ''' objects is written into both of their outputs.
        ''' </summary>
        Private otherInformationField As LSDOtherInformationType

        ''' <summary>
        ''' Starts as Nothing, so a new WineProductType writes no WineOperation elements until an
        ''' array is assigned.
        ''' </summary>
        Private wineOperationField() As WineOperationType

        ''' <summary>
        ''' There is no XmlElement attribute and no DataType, so the element is named
        ''' WineProductCategory and its text comes from how the CategoryOfWineProduct type itself is
        ''' mapped.
        ''' </summary>
        Public Property WineProductCategory() As CategoryOfWineProduct
            Get
                Return Me.wineProductCategoryField
            End Get
            Set(value As CategoryOfWineProduct)
                Me.wineProductCategoryField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType token only labels the schema type of a String. The serializer writes the string
        ''' as set, so any stray spaces are still sent, and it is the schema-level reading as
        ''' xs:token that discards them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property WineGrowingZoneCode() As String
            Get
                Return Me.wineGrowingZoneCodeField
            End Get
            Set(value As String)
                Me.wineGrowingZoneCodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property ThirdCountryOfOrigin() As String
            Get
                Return Me.thirdCountryOfOriginField
            End Get
            Set(value As String)
                Me.thirdCountryOfOriginField = value
            End Set
        End Property

        ''' <summary>
        ''' A Nothing reference is left out of the output entirely. No empty element and no nil
        ''' marker are written.
        ''' </summary>
        Public Property OtherInformation() As LSDOtherInformationType
            Get
                Return Me.otherInformationField
            End Get
            Set(value As LSDOtherInformationType)
                Me.otherInformationField = value
            End Set
        End Property

        ''' <summary>
        ''' An array with XmlElement is written as sibling WineOperation elements with no wrapper
        ''' element. An array that is Nothing or empty writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("WineOperation")> _
        Public Property WineOperation() As WineOperationType()
            Get
                ' Returns the stored array itself. A caller can change its items through this
                ' getter, and the next serialization sees the change.
                Return Me.wineOperationField
            End Get
            Set(value As WineOperationType())
                ' Keeps the caller's array rather than a copy. If an array of three items is
                ' assigned and item 1 is later set to Nothing, the output has two WineOperation
                ' elements, because a Nothing item writes no element.
                Me.wineOperationField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' NumberOfPackages is a String, not a number. Any token text passes through unchanged and is
    ''' never checked as numeric here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(),System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")> _
     Public Class PackageType

        ''' <summary>
        ''' The kind-of-package code is declared first, so it comes first inside each Package
        ''' element.
        ''' </summary>
        Private kindOfPackagesField As String

        ''' <summary>
        ''' Because the count is text, "012" and "12" remain different strings here and are written
        ''' differently.
        ''' </summary>
        Private numberOfPackagesField As String

        ''' <summary>
        ''' Commercial seal text, written third. It does not depend on SealInformation, and either
        ''' one can be set without the other.
        ''' </summary>
        Private commercialSealIdentificationField As String

        ''' <summary>
        ''' Language-tagged seal detail. It is the last child of a Package element when it is not
        ''' Nothing.
        ''' </summary>
        Private sealInformationField As LSDSealInformationType

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property KindOfPackages() As String
            Get
                Return Me.kindOfPackagesField
            End Get
            Set(value As String)
                Me.kindOfPackagesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property NumberOfPackages() As String
            Get
                Return Me.numberOfPackagesField
            End Get
            Set(value As String)
                Me.numberOfPackagesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property CommercialSealIdentification() As String
            Get
                Return Me.commercialSealIdentificationField
            End Get
            Set(value As String)
                Me.commercialSealIdentificationField = value
            End Set
        End Property

        ''' <summary>
        ''' If SealInformation is Nothing, no seal element is written even when
        ''' CommercialSealIdentification is set.
        ''' </summary>
        Public Property SealInformation() As LSDSealInformationType
            Get
                Return Me.sealInformationField
            End Get
            Set(value As LSDSealInformationType)
                Me.sealInformationField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Same shape as LSDOtherInformationType: a language attribute plus token text. The two are
    ''' separate types, so an instance of one cannot be assigned to a property typed as the other,
    ''' even though their members match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(),System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")> _
     Public Class LSDSealInformationType

        Private languageField As String

        Private valueField As String

        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
        Public Property language() As String
            Get
                Return Me.languageField
            End Get
            Set(value As String)
                Me.languageField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlText maps Value to the element content. For example, language "en" with Value "Lead
        ''' seal" gives a SealInformation element whose language attribute is en and whose text is
        ''' Lead seal.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute(DataType:="token")> _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set(value As String)
                Me.valueField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Used by BodyEaadType.BrandNameOfProducts. The element it produces takes its name from that
    ''' property, BrandNameOfProducts, not from this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(),System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")> _
     Public Class LSDBrandNameOfProductsType

        Private languageField As String

        Private valueField As String

        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
        Public Property language() As String
            Get
                Return Me.languageField
            End Get
            Set(value As String)
                Me.languageField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlTextAttribute(DataType:="token")> _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set(value As String)
                Me.valueField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Used by BodyEaadType.CommercialDescription. The element is named after that property, so
    ''' renaming this class leaves the element name in the XML unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(),System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")> _
     Public Class LSDCommercialDescriptionType

        Private languageField As String

        Private valueField As String

        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
        Public Property language() As String
            Get
                Return Me.languageField
            End Get
            Set(value As String)
                Me.languageField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlTextAttribute(DataType:="token")> _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set(value As String)
                Me.valueField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Used by BodyEaadType.DesignationOfOrigin, which may stay Nothing. In that case no
    ''' DesignationOfOrigin element appears in the product line.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(),System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")> _
     Public Class LSDDesignationOfOriginType

        Private languageField As String

        Private valueField As String

        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
        Public Property language() As String
            Get
                Return Me.languageField
            End Get
            Set(value As String)
                Me.languageField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlTextAttribute(DataType:="token")> _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set(value As String)
                Me.valueField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds the text for BodyEaadType.FiscalMark. Setting it does not touch FiscalMarkUsedFlag or
    ''' its Specified flag, so the mark text and the used flag are filled separately.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(),System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")> _
     Public Class LSDFiscalMarkType

        Private languageField As String

        Private valueField As String

        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
        Public Property language() As String
            Get
                Return Me.languageField
            End Get
            Set(value As String)
                Me.languageField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlTextAttribute(DataType:="token")> _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set(value As String)
                Me.valueField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' BodyEaadType is one product line of the draft. Its optional numeric and flag members use the
    ''' XxxSpecified pattern that XmlSerializer recognises.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(),System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")> _
     Public Class BodyEaadType

        ''' <summary>
        ''' The line's reference text. Uniqueness across lines is not checked in this class, so two
        ''' BodyEaadType objects may carry the same value.
        ''' </summary>
        Private bodyRecordUniqueReferenceField As String

        Private exciseProductCodeField As String

        ''' <summary>
        ''' Stored as a String, so a code that begins with 0 keeps its leading zeros, which a
        ''' numeric type would drop.
        ''' </summary>
        Private cnCodeField As String

        ''' <summary>
        ''' Starts at 0. A Decimal holds up to 28 significant digits, so a quantity such as 1234.567
        ''' is kept exactly and written as "1234.567".
        ''' </summary>
        Private quantityField As Decimal

        Private grossWeightField As Decimal

        Private netWeightField As Decimal

        ''' <summary>
        ''' This is the value half of a gated pair. The Boolean declared below it decides whether
        ''' the value is sent.
        ''' </summary>
        Private alcoholicStrengthField As Decimal

        ''' <summary>
        ''' Each xxxFieldSpecified backs a Specified property. While it is False, the matching value
        ''' is not written, whatever it holds.
        ''' </summary>
        Private alcoholicStrengthFieldSpecified As Boolean

        ''' <summary>
        ''' Value half of the DegreePlato pair, gated by degreePlatoFieldSpecified in the same way
        ''' as the alcoholic strength.
        ''' </summary>
        Private degreePlatoField As Decimal

        Private degreePlatoFieldSpecified As Boolean

        Private fiscalMarkField As LSDFiscalMarkType

        Private fiscalMarkUsedFlagField As Flag

        Private fiscalMarkUsedFlagFieldSpecified As Boolean

        Private designationOfOriginField As LSDDesignationOfOriginType

        Private sizeOfProducerField As String

        ''' <summary>
        ''' Density value. It keeps whatever was last set even while its Specified flag is False, so
        ''' turning the flag on later sends that old value.
        ''' </summary>
        Private densityField As Decimal

        Private densityFieldSpecified As Boolean

        Private commercialDescriptionField As LSDCommercialDescriptionType

        Private brandNameOfProductsField As LSDBrandNameOfProductsType

        ''' <summary>
        ''' Written after BrandNameOfProducts and before the Package elements, following declaration
        ''' order.
        ''' </summary>
        Private epigrafeProductoField As String

        ''' <summary>
        ''' Nothing by default, so a new line writes no Package element until an array is assigned.
        ''' </summary>
        Private packageField() As PackageType

        ''' <summary>
        ''' Optional wine details. If this is Nothing, the WineProduct element is left out of the
        ''' line.
        ''' </summary>
        Private wineProductField As WineProductType

        ''' <summary>
        ''' Declared last, so any Biocarburantes elements are the final children of the product
        ''' line, after WineProduct.
        ''' </summary>
        Private biocarburantesField() As BiocarburantesTipo


        ''' <summary>
        ''' For a line with every member set, the child order is BodyRecordUniqueReference,
        ''' ExciseProductCode, CnCode, Quantity, GrossWeight, NetWeight, then the gated and optional
        ''' members as declared, ending with Package, WineProduct and Biocarburantes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property BodyRecordUniqueReference() As String
            Get
                Return Me.bodyRecordUniqueReferenceField
            End Get
            Set(value As String)
                Me.bodyRecordUniqueReferenceField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property ExciseProductCode() As String
            Get
                Return Me.exciseProductCodeField
            End Get
            Set(value As String)
                Me.exciseProductCodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property CnCode() As String
            Get
                Return Me.cnCodeField
            End Get
            Set(value As String)
                Me.cnCodeField = value
            End Set
        End Property

        ''' <summary>
        ''' Quantity, GrossWeight and NetWeight have no Specified companion, so all three are always
        ''' written. A line left unset goes out with 0.
        ''' </summary>
        Public Property Quantity() As Decimal
            Get
                Return Me.quantityField
            End Get
            Set(value As Decimal)
                Me.quantityField = value
            End Set
        End Property

        ''' <summary>
        ''' Stored independently of NetWeight. A GrossWeight of 120.5 and a NetWeight of 130 are
        ''' both written unchanged, because no relation between them is checked here.
        ''' </summary>
        Public Property GrossWeight() As Decimal
            Get
                Return Me.grossWeightField
            End Get
            Set(value As Decimal)
                Me.grossWeightField = value
            End Set
        End Property

        ''' <summary>
        ''' A Decimal keeps its scale, so a weight assigned as 10.50 is written as "10.50" rather
        ''' than "10.5", in invariant culture.
        ''' </summary>
        Public Property NetWeight() As Decimal
            Get
                Return Me.netWeightField
            End Get
            Set(value As Decimal)
                Me.netWeightField = value
            End Set
        End Property

        ''' <summary>
        ''' AlcoholicStrength is written only if AlcoholicStrengthSpecified is True. Setting the
        ''' value without the flag leaves the element out.
        ''' </summary>
        Public Property AlcoholicStrength() As Decimal
            Get
                Return Me.alcoholicStrengthField
            End Get
            Set(value As Decimal)
                ' The setter never changes AlcoholicStrengthSpecified, so callers must set both.
                ' For 12.5, setting AlcoholicStrength to 12.5 and the flag to True writes the
                ' element. Setting only the flag, with the value left at 0, writes 0.
                Me.alcoholicStrengthField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. On reading, XmlSerializer sets it True when
        ''' the element was present, so a read value of 0 with the flag False means the element was
        ''' absent.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property AlcoholicStrengthSpecified() As Boolean
            Get
                Return Me.alcoholicStrengthFieldSpecified
            End Get
            Set(value As Boolean)
                ' Setting the flag back to False drops the element on the next serialization but
                ' keeps the stored number. The same value reappears if the flag is set True again.
                Me.alcoholicStrengthFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' DegreePlato works the same way as AlcoholicStrength and is gated by
        ''' DegreePlatoSpecified.
        ''' </summary>
        Public Property DegreePlato() As Decimal
            Get
                Return Me.degreePlatoField
            End Get
            Set(value As Decimal)
                ' As with AlcoholicStrength, this setter leaves DegreePlatoSpecified as it was.
                Me.degreePlatoField = value
            End Set
        End Property

        ''' <summary>
        ''' The serializer pairs this flag with DegreePlato by name, the property name followed by
        ''' Specified. If either property is renamed, the link breaks and DegreePlato is written
        ''' every time.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property DegreePlatoSpecified() As Boolean
            Get
                Return Me.degreePlatoFieldSpecified
            End Get
            Set(value As Boolean)
                Me.degreePlatoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' A reference member with no gate of its own. A non-Nothing LSDFiscalMarkType writes a
        ''' FiscalMark element even if its Value is empty.
        ''' </summary>
        Public Property FiscalMark() As LSDFiscalMarkType
            Get
                Return Me.fiscalMarkField
            End Get
            Set(value As LSDFiscalMarkType)
                Me.fiscalMarkField = value
            End Set
        End Property

        ''' <summary>
        ''' FiscalMarkUsedFlag is written only while FiscalMarkUsedFlagSpecified is True. The flag
        ''' is independent of whether FiscalMark is Nothing.
        ''' </summary>
        Public Property FiscalMarkUsedFlag() As Flag
            Get
                Return Me.fiscalMarkUsedFlagField
            End Get
            Set(value As Flag)
                Me.fiscalMarkUsedFlagField = value
            End Set
        End Property

        ''' <summary>
        ''' Paired by name with FiscalMarkUsedFlag. After XML is read, True here means a
        ''' FiscalMarkUsedFlag element was present in the input.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FiscalMarkUsedFlagSpecified() As Boolean
            Get
                Return Me.fiscalMarkUsedFlagFieldSpecified
            End Get
            Set(value As Boolean)
                Me.fiscalMarkUsedFlagFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' When not Nothing, written between FiscalMarkUsedFlag and SizeOfProducer.
        ''' </summary>
        Public Property DesignationOfOrigin() As LSDDesignationOfOriginType
            Get
                Return Me.designationOfOriginField
            End Get
            Set(value As LSDDesignationOfOriginType)
                Me.designationOfOriginField = value
            End Set
        End Property

        ''' <summary>
        ''' Token text with no Specified gate. As a String it needs none, because Nothing already
        ''' leaves the element out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property SizeOfProducer() As String
            Get
                Return Me.sizeOfProducerField
            End Get
            Set(value As String)
                Me.sizeOfProducerField = value
            End Set
        End Property

        ''' <summary>
        ''' Density is gated by DensitySpecified in the same way.
        ''' </summary>
        Public Property Density() As Decimal
            Get
                Return Me.densityField
            End Get
            Set(value As Decimal)
                ' For example, Density 0.835 with DensitySpecified True writes "0.835", while the
                ' same value with the flag False writes nothing.
                Me.densityField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property DensitySpecified() As Boolean
            Get
                Return Me.densityFieldSpecified
            End Get
            Set(value As Boolean)
                Me.densityFieldSpecified = value
            End Set
        End Property

        Public Property CommercialDescription() As LSDCommercialDescriptionType
            Get
                Return Me.commercialDescriptionField
            End Get
            Set(value As LSDCommercialDescriptionType)
                Me.commercialDescriptionField = value
            End Set
        End Property

        Public Property BrandNameOfProducts() As LSDBrandNameOfProductsType
            Get
                Return Me.brandNameOfProductsField
            End Get
            Set(value As LSDBrandNameOfProductsType)
                Me.brandNameOfProductsField = value
            End Set
        End Property

        ''' <summary>
        ''' A String, so a value made only of digits keeps any leading zeros and is written exactly
        ''' as stored.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property EpigrafeProducto() As String
            Get
                Return Me.epigrafeProductoField
            End Get
            Set(value As String)
                Me.epigrafeProductoField = value
            End Set
        End Property

        ''' <summary>
        ''' Package entries are written as repeated Package elements directly under the line, in
        ''' array order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Package")> _
        Public Property Package() As PackageType()
            Get
                Return Me.packageField
            End Get
            Set(value As PackageType())
                ' Stores the caller's array, not a copy, so later changes to its items show up in
                ' the next serialization.
                Me.packageField = value
            End Set
        End Property

        ''' <summary>
        ''' Optional wine details for the line. If Nothing, no WineProduct element is written, and
        ''' the Biocarburantes elements follow Package directly.
        ''' </summary>
        Public Property WineProduct() As WineProductType
            Get
                Return Me.wineProductField
            End Get
            Set(value As WineProductType)
                Me.wineProductField = value
            End Set
        End Property

        ''' <summary>
        ''' Biocarburantes entries are written as repeated Biocarburantes elements. Each item
        ''' carries its own code and percentage, and nothing here checks their total.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Biocarburantes")> _
        Public Property Biocarburantes() As BiocarburantesTipo()
            Get
                Return Me.biocarburantesField
            End Get
            Set(value As BiocarburantesTipo())
                ' For example, two items with percentages 70 and 20 are written as two
                ' Biocarburantes elements even though the shares add up to 90.
                Me.biocarburantesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' In GuarantorTraderType, language is an attribute on the GuarantorTrader element itself. All
    ''' the other members are written as child elements in declaration order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(),System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")> _
     Public Class GuarantorTraderType

        ''' <summary>
        ''' First child of a GuarantorTrader element. Each address part after it is its own element,
        ''' and any part left Nothing is omitted.
        ''' </summary>
        Private traderExciseNumberField As String

        Private traderNameField As String

        Private streetNameField As String

        Private streetNumberField As String

        Private cityField As String

        ''' <summary>
        ''' Postcode is text, so a code that contains letters or begins with 0 is kept as given.
        ''' </summary>
        Private postcodeField As String

        ''' <summary>
        ''' The last child element of GuarantorTrader. The language field, declared after it, is an
        ''' attribute and takes no place in the child sequence.
        ''' </summary>
        Private vatNumberField As String

        Private languageField As String

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property TraderExciseNumber() As String
            Get
                Return Me.traderExciseNumberField
            End Get
            Set(value As String)
                Me.traderExciseNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property TraderName() As String
            Get
                Return Me.traderNameField
            End Get
            Set(value As String)
                Me.traderNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property StreetName() As String
            Get
                Return Me.streetNameField
            End Get
            Set(value As String)
                Me.streetNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property StreetNumber() As String
            Get
                Return Me.streetNumberField
            End Get
            Set(value As String)
                Me.streetNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set(value As String)
                Me.cityField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property Postcode() As String
            Get
                Return Me.postcodeField
            End Get
            Set(value As String)
                Me.postcodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property VatNumber() As String
            Get
                Return Me.vatNumberField
            End Get
            Set(value As String)
                Me.vatNumberField = value
            End Set
        End Property

        ''' <summary>
        ''' The attribute name is lowercase "language" because it is taken from the property name.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
        Public Property language() As String
            Get
                Return Me.languageField
            End Get
            Set(value As String)
                Me.languageField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' GuarantorTypeCode has no Specified companion, so it is always written. If GuarantorTrader is
    ''' Nothing or empty, no trader elements follow it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(),System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")> _
     Public Class MovementGuaranteeType

        ''' <summary>
        ''' The guarantee type code comes before every GuarantorTrader element in the output.
        ''' </summary>
        Private guarantorTypeCodeField As GuarantorTypeCode

        ''' <summary>
        ''' With two items, the guarantee element holds one GuarantorTypeCode followed by two
        ''' GuarantorTrader elements, each with its own optional language attribute.
        ''' </summary>
        Private guarantorTraderField() As GuarantorTraderType

        Public Property GuarantorTypeCode() As GuarantorTypeCode
            Get
                Return Me.guarantorTypeCodeField
            End Get
            Set(value As GuarantorTypeCode)
                Me.guarantorTypeCodeField = value
            End Set
        End Property

        ''' <summary>
        ''' Each array item becomes one GuarantorTrader element, in array order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("GuarantorTrader")> _
        Public Property GuarantorTrader() As GuarantorTraderType()
            Get
                Return Me.guarantorTraderField
            End Get
            Set(value As GuarantorTraderType())
                Me.guarantorTraderField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A transport mode holds a token code followed by an optional language-tagged note.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(),System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")> _
     Public Class TransportModeType

        Private transportModeCodeField As String

        Private complementaryInformationField As LSDComplementaryInformationType

        ''' <summary>
        ''' Element named TransportModeCode after the property, and written first.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property TransportModeCode() As String
            Get
                Return Me.transportModeCodeField
            End Get
            Set(value As String)
                Me.transportModeCodeField = value
            End Set
        End Property

        ''' <summary>
        ''' If ComplementaryInformation is Nothing, only TransportModeCode is written.
        ''' </summary>
        Public Property ComplementaryInformation() As LSDComplementaryInformationType
            Get
                Return Me.complementaryInformationField
            End Get
            Set(value As LSDComplementaryInformationType)
                Me.complementaryInformationField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A language attribute plus text, held by TransportModeType.ComplementaryInformation, whose
    ''' property name gives the element its name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(),System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")> _
     Public Class LSDComplementaryInformationType

        Private languageField As String

        Private valueField As String

        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
        Public Property language() As String
            Get
                Return Me.languageField
            End Get
            Set(value As String)
                Me.languageField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlTextAttribute(DataType:="token")> _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set(value As String)
                Me.valueField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' JourneyTime is kept as a token string, not a duration type. Its text is sent exactly as set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(),System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")> _
     Public Class HeaderEaadType

        Private destinationTypeCodeField As DestinationTypeCode

        Private journeyTimeField As String

        Private transportArrangementField As TransportArrangement

        ''' <summary>
        ''' The children of this header are written in declaration order: DestinationTypeCode,
        ''' JourneyTime, TransportArrangement.
        ''' </summary>
        Public Property DestinationTypeCode() As DestinationTypeCode
            Get
                Return Me.destinationTypeCodeField
            End Get
            Set(value As DestinationTypeCode)
                Me.destinationTypeCodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property JourneyTime() As String
            Get
                Return Me.journeyTimeField
            End Get
            Set(value As String)
                Me.journeyTimeField = value
            End Set
        End Property

        Public Property TransportArrangement() As TransportArrangement
            Get
                Return Me.transportArrangementField
            End Get
            Set(value As TransportArrangement)
                Me.transportArrangementField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(),System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")> _
     Public Class ImportSadType

        ''' <summary>
        ''' The only member of ImportSadType. Wrapping it lets EaadDraftType hold several import
        ''' references as repeated ImportSad elements, each with one ImportSadNumber child.
        ''' </summary>
        Private importSadNumberField As String

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property ImportSadNumber() As String
            Get
                Return Me.importSadNumberField
            End Get
            Set(value As String)
                Me.importSadNumberField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' EaadDraftType mixes gated and ungated members. InvoiceDate and TimeOfDispatch need their
    ''' Specified flags, while DateOfDispatch and OriginTypeCode are always written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(),System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")> _
     Public Class EaadDraftType

        ''' <summary>
        ''' Local reference text. No format or length is checked here.
        ''' </summary>
        Private localReferenceNumberField As String

        Private invoiceNumberField As String

        ''' <summary>
        ''' Only the date part of this value is sent, because the date DataType writes no time of
        ''' day.
        ''' </summary>
        Private invoiceDateField As Date

        Private invoiceDateFieldSpecified As Boolean

        Private originTypeCodeField As OriginTypeCode

        Private dateOfDispatchField As Date

        ''' <summary>
        ''' Stored as a full Date, but only its time of day is sent, and whatever date part it holds
        ''' is ignored on output.
        ''' </summary>
        Private timeOfDispatchField As Date

        Private timeOfDispatchFieldSpecified As Boolean

        ''' <summary>
        ''' A plain String, unlike the token members around it. Its property shows how whitespace is
        ''' treated.
        ''' </summary>
        Private autCesionInfAgriField As String

        Private importSadField() As ImportSadType

        ''' <summary>
        ''' With all members set, the draft's child order is LocalReferenceNumber, InvoiceNumber,
        ''' InvoiceDate, OriginTypeCode, DateOfDispatch, TimeOfDispatch, AutCesionInfAgri, then the
        ''' ImportSad elements. Gated or Nothing members are skipped in place.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property LocalReferenceNumber() As String
            Get
                Return Me.localReferenceNumberField
            End Get
            Set(value As String)
                Me.localReferenceNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property InvoiceNumber() As String
            Get
                Return Me.invoiceNumberField
            End Get
            Set(value As String)
                Me.invoiceNumberField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType "date" writes only the calendar date, for example "2015-03-09", and drops the
        ''' time of day. The element is written only while InvoiceDateSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
        Public Property InvoiceDate() As Date
            Get
                Return Me.invoiceDateField
            End Get
            Set(value As Date)
                ' Assigning a date does not set InvoiceDateSpecified. Both are needed before the
                ' element appears.
                Me.invoiceDateField = value
            End Set
        End Property

        ''' <summary>
        ''' Paired by name with InvoiceDate. After reading, False here means no InvoiceDate element
        ''' was present and InvoiceDate holds the default Date.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property InvoiceDateSpecified() As Boolean
            Get
                Return Me.invoiceDateFieldSpecified
            End Get
            Set(value As Boolean)
                Me.invoiceDateFieldSpecified = value
            End Set
        End Property

        Public Property OriginTypeCode() As OriginTypeCode
            Get
                Return Me.originTypeCodeField
            End Get
            Set(value As OriginTypeCode)
                Me.originTypeCodeField = value
            End Set
        End Property

        ''' <summary>
        ''' DateOfDispatch has no Specified flag, so it is always written. An unset value goes out
        ''' as the default Date, "0001-01-01".
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
        Public Property DateOfDispatch() As Date
            Get
                Return Me.dateOfDispatchField
            End Get
            Set(value As Date)
                ' Any time part of the assigned Date is stored but not sent, because the date
                ' DataType writes only the calendar day.
                Me.dateOfDispatchField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType "time" writes only the time-of-day part of the Date. The element is written
        ''' only while TimeOfDispatchSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")> _
        Public Property TimeOfDispatch() As Date
            Get
                Return Me.timeOfDispatchField
            End Get
            Set(value As Date)
                ' Two Date values with the same time of day but different dates produce identical
                ' TimeOfDispatch text.
                Me.timeOfDispatchField = value
            End Set
        End Property

        ''' <summary>
        ''' If this is set True while TimeOfDispatch was never assigned, the time part of the
        ''' default Date, midnight, is sent.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TimeOfDispatchSpecified() As Boolean
            Get
                Return Me.timeOfDispatchFieldSpecified
            End Get
            Set(value As Boolean)
                Me.timeOfDispatchFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' AutCesionInfAgri has no DataType, so it is written as a plain string element with its
        ''' whitespace kept as given.
        ''' </summary>
        Public Property AutCesionInfAgri() As String
            Get
                Return Me.autCesionInfAgriField
            End Get
            Set(value As String)
                Me.autCesionInfAgriField = value
            End Set
        End Property

        ''' <summary>
        ''' Each ImportSad entry is written as a repeated ImportSad element. Nothing or an empty
        ''' array writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ImportSad")> _
        Public Property ImportSad() As ImportSadType()
            Get
                Return Me.importSadField
            End Get
            Set(value As ImportSadType())
                ' Keeps the caller's array. An array with one item writes one ImportSad element
                ' holding that item's number.
                Me.importSadField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A language attribute plus token text, used by DocumentCertificateType.ReferenceOfDocument,
    ''' whose property name gives the element its name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(),System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")> _
     Public Class LSDReferenceOfDocumentType

        Private languageField As String

        Private valueField As String

        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
        Public Property language() As String
            Get
                Return Me.languageField
            End Get
            Set(value As String)
                Me.languageField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlTextAttribute(DataType:="token")> _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set(value As String)
                Me.valueField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A language attribute plus token text, used by DocumentCertificateType.DocumentDescription,
    ''' which names the element after itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(),System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")> _
     Public Class LSDDocumentDescriptionType

        Private languageField As String

        Private valueField As String

        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
        Public Property language() As String
            Get
                Return Me.languageField
            End Get
            Set(value As String)
                Me.languageField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlTextAttribute(DataType:="token")> _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set(value As String)
                Me.valueField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Both parts are optional references. If either is Nothing, that child element is left out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(),System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie815V32Ent.xsd")> _
     Public Class DocumentCertificateType

        ''' <summary>
        ''' Written first within a DocumentCertificate element, ahead of ReferenceOfDocument.
        ''' </summary>
        Private documentDescriptionField As LSDDocumentDescriptionType

        Private referenceOfDocumentField As LSDReferenceOfDocumentType

        Public Property DocumentDescription() As LSDDocumentDescriptionType
            Get
                Return Me.documentDescriptionField
            End Get
            Set(value As LSDDocumentDescriptionType)
                Me.documentDescriptionField = value
            End Set
        End Property

        Public Property ReferenceOfDocument() As LSDReferenceOfDocumentType
            Get
                Return Me.referenceOfDocumentField
            End Get
            Set(value As LSDReferenceOfDocumentType)
                Me.referenceOfDocumentField = value
            End Set
        End Property
    End Class


End Namespace
#End Region
