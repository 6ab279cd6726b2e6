' Declares plain data classes that the .NET XmlSerializer maps to and from elements of one excise
' movement output schema, each class tied to its XML type by an XmlTypeAttribute that gives the
' type name and namespace explicitly. Data moves only through get/set pairs that store and return
' backing fields unchanged, with no validation or conversion. BodyEaadType1 is the richest node:
' it gathers package arrays, a wine product with its operations, biofuel entries and several
' language-tagged text types. MovementGuaranteeType1 nests guarantor traders, and
' TransportModeType1 nests complementary text. Optional decimal and enum elements depend on paired
' Specified flags, which callers must set before serializing. Option Compare Text would make
' string comparisons in the file case-insensitive, but no member here compares strings.
Option Compare Text

Namespace IE815_DAA_Intra

'''<remarks/>
<System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="BiocarburantesTipo", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e" & _
    "s/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class BiocarburantesTipo1

    ''' <summary>
    ''' Holds one biofuel entry, which BodyEaadType1 writes as a repeated Biocarburantes element.
    ''' The XML type name comes from the attribute above, so renaming this class does not change the
    ''' XML.
    ''' </summary>
    Private codigoBiocarburanteField As String

    ''' <summary>
    ''' This decimal has no Specified flag, so the serializer writes it every time the object is
    ''' written, and an unset percentage goes out as 0.
    ''' </summary>
    Private porcentajeBiocarburanteField As Decimal

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property CodigoBiocarburante() As String
        Get
            ' DataType token tells the serializer to treat the string as xs:token. The getter
            ' returns the stored text exactly as it was set.
            Return Me.codigoBiocarburanteField
        End Get
        Set(ByVal value As String)
            Me.codigoBiocarburanteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property PorcentajeBiocarburante() As Decimal
        Get
            ' An entry that was created but never given a percentage returns 0 here, and that
            ' cannot be told apart from an explicit 0.
            Return Me.porcentajeBiocarburanteField
        End Get
        Set(ByVal value As Decimal)
            ' No range check happens here, so negative values or values above 100 pass through
            ' unchanged.
            Me.porcentajeBiocarburanteField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="WineOperationType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas" & _
    "/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class WineOperationType1

    ''' <summary>
    ''' Wraps a single operation code. WineProductType1 carries an array of these and writes each
    ''' one as a WineOperation element.
    ''' </summary>
    Private wineOperationCodeField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property WineOperationCode() As String
        Get
            Return Me.wineOperationCodeField
        End Get
        Set(ByVal value As String)
            ' A null code makes the serializer omit the WineOperationCode child, which leaves an
            ' empty WineOperation element.
            Me.wineOperationCodeField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="LSDOtherInformationType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/a" & _
    "duanas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class LSDOtherInformationType1

    ''' <summary>
    ''' Models language-tagged text: language is written as an attribute and Value as the element's
    ''' text content, so the resulting element has no child elements.
    ''' WineProductType1.OtherInformation uses this shape.
    ''' </summary>
    Private languageField As String

    ''' <summary>
    ''' Because Value is bound with XmlText, a null value yields an element with no text, and the
    ''' element still carries the language attribute if that is set.
    ''' </summary>
    Private valueField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
    Public Property language() As String
        Get
            Return Me.languageField
        End Get
        Set(ByVal value As String)
            ' Setting language to Nothing makes the serializer drop the attribute entirely instead
            ' of writing an empty one.
            Me.languageField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlTextAttribute(DataType:="token")> _
    Public Property Value() As String
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As String)
            ' Whitespace in the text is stored exactly as given, because nothing here trims it.
            Me.valueField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="WineProductType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas" & _
    "/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class WineProductType1

    ''' <summary>
    ''' This enum has no Specified flag, so WineProductCategory is always written, and a field that
    ''' was never assigned sends the enum's zero value.
    ''' </summary>
    Private wineProductCategoryField As CategoryOfWineProduct

    ''' <summary>
    ''' WineGrowingZoneCode and ThirdCountryOfOrigin are token strings, and a null value omits its
    ''' element, so both act as optional without needing a Specified flag.
    ''' </summary>
    Private wineGrowingZoneCodeField As String

    Private thirdCountryOfOriginField As String

    ''' <summary>
    ''' The setter stores the reference it is given. If two products are assigned the same
    ''' LSDOtherInformationType1, an edit through one shows in both.
    ''' </summary>
    Private otherInformationField As LSDOtherInformationType1

    ''' <summary>
    ''' The array is bound with no wrapper element: each item becomes a sibling WineOperation
    ''' element in array order. A null or empty array writes none, and reading builds a fresh array
    ''' from every WineOperation element found.
    ''' </summary>
    Private wineOperationField() As WineOperationType1

    '''<remarks/>
    Public Property WineProductCategory() As CategoryOfWineProduct
        Get
            Return Me.wineProductCategoryField
        End Get
        Set(ByVal value As CategoryOfWineProduct)
            Me.wineProductCategoryField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property WineGrowingZoneCode() As String
        Get
            Return Me.wineGrowingZoneCodeField
        End Get
        Set(ByVal value As String)
            Me.wineGrowingZoneCodeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property ThirdCountryOfOrigin() As String
        Get
            Return Me.thirdCountryOfOriginField
        End Get
        Set(ByVal value As String)
            Me.thirdCountryOfOriginField = value
        End Set
    End Property

    '''<remarks/>
    Public Property OtherInformation() As LSDOtherInformationType1
        Get
            Return Me.otherInformationField
        End Get
        Set(ByVal value As LSDOtherInformationType1)
            Me.otherInformationField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("WineOperation")> _
    Public Property WineOperation() As WineOperationType1()
        Get
            Return Me.wineOperationField
        End Get
        Set(ByVal value As WineOperationType1())
            ' The setter keeps the caller's array, so later changes to that array's items show up
            ' in this object.
            Me.wineOperationField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="PackageType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e" & _
    "s/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class PackageType1

    ''' <summary>
    ''' Describes one package group. BodyEaadType1 keeps an array of these and writes each one as a
    ''' Package element in array order.
    ''' </summary>
    Private kindOfPackagesField As String

    ''' <summary>
    ''' The count is held as a token string, not a number, so nothing here checks that it is
    ''' numeric. Code that sums or compares package counts must parse it and handle bad text.
    ''' </summary>
    Private numberOfPackagesField As String

    Private commercialSealIdentificationField As String

    ''' <summary>
    ''' Seal details use the same language-plus-text shape as LSDOtherInformationType1, and a null
    ''' reference leaves the SealInformation element out.
    ''' </summary>
    Private sealInformationField As LSDSealInformationType1

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property KindOfPackages() As String
        Get
            Return Me.kindOfPackagesField
        End Get
        Set(ByVal value As String)
            ' KindOfPackages is stored as given and is not checked against any code list here.
            Me.kindOfPackagesField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property NumberOfPackages() As String
        Get
            Return Me.numberOfPackagesField
        End Get
        Set(ByVal value As String)
            Me.numberOfPackagesField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property CommercialSealIdentification() As String
        Get
            Return Me.commercialSealIdentificationField
        End Get
        Set(ByVal value As String)
            ' CommercialSealIdentification is independent of SealInformation, so either, both or
            ' neither may be set.
            Me.commercialSealIdentificationField = value
        End Set
    End Property

    '''<remarks/>
    Public Property SealInformation() As LSDSealInformationType1
        Get
            Return Me.sealInformationField
        End Get
        Set(ByVal value As LSDSealInformationType1)
            Me.sealInformationField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="LSDSealInformationType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/" & _
    "aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class LSDSealInformationType1

    ''' <summary>
    ''' Uses the same attribute-plus-text layout as LSDOtherInformationType1.
    ''' PackageType1.SealInformation is its only user in this file.
    ''' </summary>
    Private languageField As String

    Private valueField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
    Public Property language() As String
        Get
            Return Me.languageField
        End Get
        Set(ByVal value As String)
            Me.languageField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlTextAttribute(DataType:="token")> _
    Public Property Value() As String
        Get
            ' Value is written as element content. If an instance is attached with both Value and
            ' language null, the SealInformation element is still written, just empty.
            Return Me.valueField
        End Get
        Set(ByVal value As String)
            Me.valueField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="LSDBrandNameOfProductsType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d" & _
    "ep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class LSDBrandNameOfProductsType1

    ''' <summary>
    ''' Same language-attribute-plus-text layout. BodyEaadType1.BrandNameOfProducts is its only user
    ''' in this file.
    ''' </summary>
    Private languageField As String

    Private valueField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
    Public Property language() As String
        Get
            Return Me.languageField
        End Get
        Set(ByVal value As String)
            Me.languageField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlTextAttribute(DataType:="token")> _
    Public Property Value() As String
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As String)
            Me.valueField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="LSDCommercialDescriptionType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/interne" & _
    "t/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class LSDCommercialDescriptionType1

    ''' <summary>
    ''' Same language-attribute-plus-text layout. BodyEaadType1.CommercialDescription is its only
    ''' user in this file.
    ''' </summary>
    Private languageField As String

    Private valueField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
    Public Property language() As String
        Get
            Return Me.languageField
        End Get
        Set(ByVal value As String)
            Me.languageField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlTextAttribute(DataType:="token")> _
    Public Property Value() As String
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As String)
            Me.valueField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="LSDDesignationOfOriginType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/" & _
    "dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class LSDDesignationOfOriginType1

    ''' <summary>
    ''' Same language-attribute-plus-text layout. BodyEaadType1.DesignationOfOrigin is its only user
    ''' in this file.
    ''' </summary>
    Private languageField As String

    Private valueField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
    Public Property language() As String
        Get
            Return Me.languageField
        End Get
        Set(ByVal value As String)
            Me.languageField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlTextAttribute(DataType:="token")> _
    Public Property Value() As String
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As String)
            Me.valueField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="LSDFiscalMarkType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adua" & _
    "nas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class LSDFiscalMarkType1

    ''' <summary>
    ''' Same language-attribute-plus-text layout. BodyEaadType1.FiscalMark is its only user, and it
    ''' sits next to FiscalMarkUsedFlag there.
    ''' </summary>
    Private languageField As String

    Private valueField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
    Public Property language() As String
        Get
            Return Me.languageField
        End Get
        Set(ByVal value As String)
            Me.languageField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlTextAttribute(DataType:="token")> _
    Public Property Value() As String
        Get
            ' This text is separate from FiscalMarkUsedFlag in BodyEaadType1. Setting it does not
            ' change that flag or the flag's Specified switch.
            Return Me.valueField
        End Get
        Set(ByVal value As String)
            Me.valueField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="BodyEaadType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e" & _
    "s/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class BodyEaadType1

    ''' <summary>
    ''' Holds one product line: identifying codes, quantity and weights, optional measures guarded
    ''' by Specified flags, language-tagged descriptions, arrays of packages and biofuel entries,
    ''' and a single wine product. The properties are independent, and nothing here keeps weights,
    ''' quantity or package counts consistent with each other.
    ''' </summary>
    Private bodyRecordUniqueReferenceField As String

    Private exciseProductCodeField As String

    Private cnCodeField As String

    ''' <summary>
    ''' Quantity, GrossWeight and NetWeight have no Specified flag, so all three are written on
    ''' every serialization, as 0 when unset. No check ties NetWeight to GrossWeight.
    ''' </summary>
    Private quantityField As Decimal

    Private grossWeightField As Decimal

    Private netWeightField As Decimal

    Private alcoholicStrengthField As Decimal

    ''' <summary>
    ''' This is the serializer's switch for AlcoholicStrength: on writing, the element appears only
    ''' when this is True, and on reading, the serializer sets it True when the element is present.
    ''' For example, AlcoholicStrength = 12.5 with this left False produces no AlcoholicStrength
    ''' element at all.
    ''' </summary>
    Private alcoholicStrengthFieldSpecified As Boolean

    Private degreePlatoField As Decimal

    ''' <summary>
    ''' The same rule applies to DegreePlato: assign the value and set this flag True, or the
    ''' element is dropped.
    ''' </summary>
    Private degreePlatoFieldSpecified As Boolean

    Private fiscalMarkField As LSDFiscalMarkType1

    ''' <summary>
    ''' Flag is an enum. Like the other optional values, it is written only when
    ''' FiscalMarkUsedFlagSpecified is True, so an unset zero value never reaches the XML.
    ''' </summary>
    Private fiscalMarkUsedFlagField As Flag

    Private fiscalMarkUsedFlagFieldSpecified As Boolean

    Private designationOfOriginField As LSDDesignationOfOriginType1

    Private sizeOfProducerField As String

    Private densityField As Decimal

    ''' <summary>
    ''' Controls whether Density is written. Density = 0.83 with this flag False is omitted, while
    ''' Density = 0 with this flag True writes a zero.
    ''' </summary>
    Private densityFieldSpecified As Boolean

    Private commercialDescriptionField As LSDCommercialDescriptionType1

    Private brandNameOfProductsField As LSDBrandNameOfProductsType1

    Private epigrafeProductoField As String

    ''' <summary>
    ''' Each PackageType1 becomes its own Package element, in array order and with no wrapper.
    ''' Nothing or an empty array writes none.
    ''' </summary>
    Private packageField() As PackageType1

    ''' <summary>
    ''' A single optional wine block, and a null reference omits it.
    ''' </summary>
    Private wineProductField As WineProductType1

    ''' <summary>
    ''' Biofuel entries repeat as Biocarburantes elements, and reading fills a new array sized to
    ''' the number of elements found.
    ''' </summary>
    Private biocarburantesField() As BiocarburantesTipo1

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property BodyRecordUniqueReference() As String
        Get
            Return Me.bodyRecordUniqueReferenceField
        End Get
        Set(ByVal value As String)
            ' The reference is held as a token string, and nothing here checks that it is unique
            ' across the lines of a movement.
            Me.bodyRecordUniqueReferenceField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property ExciseProductCode() As String
        Get
            Return Me.exciseProductCodeField
        End Get
        Set(ByVal value As String)
            Me.exciseProductCodeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property CnCode() As String
        Get
            Return Me.cnCodeField
        End Get
        Set(ByVal value As String)
            Me.cnCodeField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Quantity() As Decimal
        Get
            Return Me.quantityField
        End Get
        Set(ByVal value As Decimal)
            Me.quantityField = value
        End Set
    End Property

    '''<remarks/>
    Public Property GrossWeight() As Decimal
        Get
            Return Me.grossWeightField
        End Get
        Set(ByVal value As Decimal)
            Me.grossWeightField = value
        End Set
    End Property

    '''<remarks/>
    Public Property NetWeight() As Decimal
        Get
            Return Me.netWeightField
        End Get
        Set(ByVal value As Decimal)
            Me.netWeightField = value
        End Set
    End Property

    '''<remarks/>
    Public Property AlcoholicStrength() As Decimal
        Get
            Return Me.alcoholicStrengthField
        End Get
        Set(ByVal value As Decimal)
            ' This setter does not touch AlcoholicStrengthSpecified, so a caller that sets only
            ' the value sends nothing.
            Me.alcoholicStrengthField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property AlcoholicStrengthSpecified() As Boolean
        Get
            ' XmlIgnore keeps the flag itself out of the XML. It exists only to decide whether
            ' AlcoholicStrength is written.
            Return Me.alcoholicStrengthFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.alcoholicStrengthFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property DegreePlato() As Decimal
        Get
            Return Me.degreePlatoField
        End Get
        Set(ByVal value As Decimal)
            Me.degreePlatoField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property DegreePlatoSpecified() As Boolean
        Get
            Return Me.degreePlatoFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.degreePlatoFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property FiscalMark() As LSDFiscalMarkType1
        Get
            Return Me.fiscalMarkField
        End Get
        Set(ByVal value As LSDFiscalMarkType1)
            Me.fiscalMarkField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FiscalMarkUsedFlag() As Flag
        Get
            Return Me.fiscalMarkUsedFlagField
        End Get
        Set(ByVal value As Flag)
            ' Assigning a value does not set FiscalMarkUsedFlagSpecified, so both must be set for
            ' the flag to appear in the output.
            Me.fiscalMarkUsedFlagField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property FiscalMarkUsedFlagSpecified() As Boolean
        Get
            Return Me.fiscalMarkUsedFlagFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.fiscalMarkUsedFlagFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property DesignationOfOrigin() As LSDDesignationOfOriginType1
        Get
            Return Me.designationOfOriginField
        End Get
        Set(ByVal value As LSDDesignationOfOriginType1)
            Me.designationOfOriginField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property SizeOfProducer() As String
        Get
            Return Me.sizeOfProducerField
        End Get
        Set(ByVal value As String)
            Me.sizeOfProducerField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Density() As Decimal
        Get
            Return Me.densityField
        End Get
        Set(ByVal value As Decimal)
            Me.densityField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property DensitySpecified() As Boolean
        Get
            Return Me.densityFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.densityFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property CommercialDescription() As LSDCommercialDescriptionType1
        Get
            Return Me.commercialDescriptionField
        End Get
        Set(ByVal value As LSDCommercialDescriptionType1)
            Me.commercialDescriptionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property BrandNameOfProducts() As LSDBrandNameOfProductsType1
        Get
            Return Me.brandNameOfProductsField
        End Get
        Set(ByVal value As LSDBrandNameOfProductsType1)
            Me.brandNameOfProductsField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property EpigrafeProducto() As String
        Get
            Return Me.epigrafeProductoField
        End Get
        Set(ByVal value As String)
            Me.epigrafeProductoField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("Package")> _
    Public Property [Package]() As PackageType1()
        Get
            Return Me.packageField
        End Get
        Set(ByVal value As PackageType1())
            Me.packageField = value
        End Set
    End Property

    '''<remarks/>
    Public Property WineProduct() As WineProductType1
        Get
            Return Me.wineProductField
        End Get
        Set(ByVal value As WineProductType1)
            Me.wineProductField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("Biocarburantes")> _
    Public Property Biocarburantes() As BiocarburantesTipo1()
        Get
            Return Me.biocarburantesField
        End Get
        Set(ByVal value As BiocarburantesTipo1())
            Me.biocarburantesField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="GuarantorTraderType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/a" & _
    "duanas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class GuarantorTraderType1

    ''' <summary>
    ''' Identity and address of one guarantor. Every element is a token string and a null one is
    ''' omitted, while language is written as an attribute on the GuarantorTrader element itself.
    ''' </summary>
    Private traderExciseNumberField As String

    Private traderNameField As String

    Private streetNameField As String

    Private streetNumberField As String

    Private cityField As String

    Private postcodeField As String

    ''' <summary>
    ''' VatNumber and TraderExciseNumber are independent strings, and nothing here requires either
    ''' one to be present.
    ''' </summary>
    Private vatNumberField As String

    Private languageField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property TraderExciseNumber() As String
        Get
            Return Me.traderExciseNumberField
        End Get
        Set(ByVal value As String)
            Me.traderExciseNumberField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property TraderName() As String
        Get
            Return Me.traderNameField
        End Get
        Set(ByVal value As String)
            Me.traderNameField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property StreetName() As String
        Get
            Return Me.streetNameField
        End Get
        Set(ByVal value As String)
            Me.streetNameField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property StreetNumber() As String
        Get
            Return Me.streetNumberField
        End Get
        Set(ByVal value As String)
            Me.streetNumberField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property City() As String
        Get
            Return Me.cityField
        End Get
        Set(ByVal value As String)
            Me.cityField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property Postcode() As String
        Get
            Return Me.postcodeField
        End Get
        Set(ByVal value As String)
            Me.postcodeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property VatNumber() As String
        Get
            Return Me.vatNumberField
        End Get
        Set(ByVal value As String)
            Me.vatNumberField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
    Public Property language() As String
        Get
            ' This attribute applies to the whole GuarantorTrader element, not to any single field
            ' such as City.
            Return Me.languageField
        End Get
        Set(ByVal value As String)
            Me.languageField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="MovementGuaranteeType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep" & _
    "/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class MovementGuaranteeType1

    ''' <summary>
    ''' This enum has no Specified flag, so GuarantorTypeCode is written every time, and it holds
    ''' the enum's zero value if never assigned.
    ''' </summary>
    Private guarantorTypeCodeField As GuarantorTypeCode

    ''' <summary>
    ''' Guarantors repeat as GuarantorTrader siblings in array order. A null array writes no
    ''' guarantor elements, but GuarantorTypeCode is still written.
    ''' </summary>
    Private guarantorTraderField() As GuarantorTraderType1

    '''<remarks/>
    Public Property GuarantorTypeCode() As GuarantorTypeCode
        Get
            Return Me.guarantorTypeCodeField
        End Get
        Set(ByVal value As GuarantorTypeCode)
            Me.guarantorTypeCodeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("GuarantorTrader")> _
    Public Property GuarantorTrader() As GuarantorTraderType1()
        Get
            Return Me.guarantorTraderField
        End Get
        Set(ByVal value As GuarantorTraderType1())
            Me.guarantorTraderField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="TransportModeType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/ad" & _
    "uanas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class TransportModeType1

    ''' <summary>
    ''' Pairs a transport mode code with optional complementary text, and a null
    ''' ComplementaryInformation is left out of the XML.
    ''' </summary>
    Private transportModeCodeField As String

    Private complementaryInformationField As LSDComplementaryInformationType1

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property TransportModeCode() As String
        Get
            Return Me.transportModeCodeField
        End Get
        Set(ByVal value As String)
            Me.transportModeCodeField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ComplementaryInformation() As LSDComplementaryInformationType1
        Get
            Return Me.complementaryInformationField
        End Get
        Set(ByVal value As LSDComplementaryInformationType1)
            Me.complementaryInformationField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="LSDComplementaryInformationType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/inter" & _
    "net/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class LSDComplementaryInformationType1

    ''' <summary>
    ''' Same language-attribute-plus-text layout. TransportModeType1.ComplementaryInformation is its
    ''' only user in this file.
    ''' </summary>
    Private languageField As String

    Private valueField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
    Public Property language() As String
        Get
            Return Me.languageField
        End Get
        Set(ByVal value As String)
            Me.languageField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlTextAttribute(DataType:="token")> _
    Public Property Value() As String
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As String)
            Me.valueField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="HeaderEaadType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adua" & _
    "nas/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class HeaderEaadType1

    ''' <summary>
    ''' SequenceNumber and JourneyTime are kept as token strings, so any numeric or duration meaning
    ''' is left to the code that reads them.
    ''' </summary>
    Private sequenceNumberField As String

    ''' <summary>
    ''' A Date with no DataType is serialized as xs:dateTime, including its time part. It has no
    ''' Specified flag, so an unset header writes Date.MinValue instead of omitting the element.
    ''' </summary>
    Private dateOfUpdateValidationField As Date

    ''' <summary>
    ''' DestinationTypeCode and TransportArrangement are enums with no Specified flag, so both are
    ''' always written, and an unassigned field holds the enum's zero value.
    ''' </summary>
    Private destinationTypeCodeField As DestinationTypeCode

    Private journeyTimeField As String

    Private transportArrangementField As TransportArrangement

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property SequenceNumber() As String
        Get
            Return Me.sequenceNumberField
        End Get
        Set(ByVal value As String)
            Me.sequenceNumberField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DateOfUpdateValidation() As Date
        Get
            ' The value is returned as stored, and the Date's Kind affects whether the serializer
            ' writes a time-zone offset.
            Return Me.dateOfUpdateValidationField
        End Get
        Set(ByVal value As Date)
            Me.dateOfUpdateValidationField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DestinationTypeCode() As DestinationTypeCode
        Get
            Return Me.destinationTypeCodeField
        End Get
        Set(ByVal value As DestinationTypeCode)
            Me.destinationTypeCodeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property JourneyTime() As String
        Get
            Return Me.journeyTimeField
        End Get
        Set(ByVal value As String)
            Me.journeyTimeField = value
        End Set
    End Property

    '''<remarks/>
    Public Property TransportArrangement() As TransportArrangement
        Get
            Return Me.transportArrangementField
        End Get
        Set(ByVal value As TransportArrangement)
            Me.transportArrangementField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="ImportSadType", Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana" & _
    "s/es/aeat/dit/adu/adi1/emcssw/Ie801V32Sal.xsd"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class ImportSadType1

    ''' <summary>
    ''' Carries one import document number as a token string. A null value omits the element, which
    ''' leaves the parent's element with no child.
    ''' </summary>
    Private importSadNumberField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
    Public Property ImportSadNumber() As String
        Get
            Return Me.importSadNumberField
        End Get
        Set(ByVal value As String)
            Me.importSadNumberField = value
        End Set
    End Property
End Class

End Namespace
