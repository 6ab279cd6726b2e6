namespace Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosHidrocarburosConsulta.araba {
    using System.Xml.Serialization;

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://sie.araba.eus/documentos/v1/comun/Error.xsd")]
    public partial class ErrorFuncionalTipo {
        
        private string codigoErrorField;
        
        private string motivoErrorField;
        
        private string posicionErrorField;
        
        private string valorOriginalField;

        public string CodigoError {
            get {
                return this.codigoErrorField;
            }
            set {
                this.codigoErrorField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="token")]
        public string MotivoError {
            get {
                return this.motivoErrorField;
            }
            set {
                this.motivoErrorField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="token")]
        public string PosicionError {
            get {
                return this.posicionErrorField;
            }
            set {
                this.posicionErrorField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="token")]
        public string ValorOriginal {
            get {
                return this.valorOriginalField;
            }
            set {
                this.valorOriginalField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://sie.araba.eus/documentos/v1/comun/Error.xsd")]
    public partial class MensajeError {
        
        private CabeceraMensajeType cabeceraField;
        
        private MensajeErrorCuerpo cuerpoField;

        public CabeceraMensajeType Cabecera {
            get {
                return this.cabeceraField;
            }
            set {
                this.cabeceraField = value;
            }
        }

        public MensajeErrorCuerpo Cuerpo {
            get {
                return this.cuerpoField;
            }
            set {
                this.cuerpoField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="https://sie.araba.eus/documentos/v1/comun/Error.xsd")]
    public partial class MensajeErrorCuerpo {
        
        private ErrorFuncionalTipo[] contenidoErroresField;

        [System.Xml.Serialization.XmlArrayItemAttribute("ErrorFuncional", IsNullable=false)]
        public ErrorFuncionalTipo[] ContenidoErrores {
            get {
                return this.contenidoErroresField;
            }
            set {
                this.contenidoErroresField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")]
    public partial class DatosProductoTypeHidrocarburos {
        
        private string epigrafeFiscalField;
        
        private string codigoEpigrafeField;
        
        private string codigoNCField;
        
        private decimal cantidadField;
        
        private string unidadMedidaField;
        
        private string descripcionProductoField;
        
        private string refProductoField;
        
        private decimal densidadField;
        
        private bool densidadFieldSpecified;
        
        private DatosProductoTypeHidrocarburosDatosHidrocarburos datosHidrocarburosField;

        public string EpigrafeFiscal {
            get {
                return this.epigrafeFiscalField;
            }
            set {
                this.epigrafeFiscalField = value;
            }
        }

        public string CodigoEpigrafe {
            get {
                return this.codigoEpigrafeField;
            }
            set {
                this.codigoEpigrafeField = value;
            }
        }

        public string CodigoNC {
            get {
                return this.codigoNCField;
            }
            set {
                this.codigoNCField = value;
            }
        }

        public decimal Cantidad {
            get {
                return this.cantidadField;
            }
            set {
                this.cantidadField = value;
            }
        }

        public string UnidadMedida {
            get {
                return this.unidadMedidaField;
            }
            set {
                this.unidadMedidaField = value;
            }
        }

        public string DescripcionProducto {
            get {
                return this.descripcionProductoField;
            }
            set {
                this.descripcionProductoField = value;
            }
        }

        public string RefProducto {
            get {
                return this.refProductoField;
            }
            set {
                this.refProductoField = value;
            }
        }

        public decimal Densidad {
            get {
                return this.densidadField;
            }
            set {
                this.densidadField = value;
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool DensidadSpecified {
            get {
                return this.densidadFieldSpecified;
            }
            set {
                this.densidadFieldSpecified = value;
            }
        }

        public DatosProductoTypeHidrocarburosDatosHidrocarburos DatosHidrocarburos {
            get {
                return this.datosHidrocarburosField;
            }
            set {
                this.datosHidrocarburosField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")]
    public partial class DatosProductoTypeHidrocarburosDatosHidrocarburos {
        
        private decimal poderCalorificoField;

        public decimal PoderCalorifico {
            get {
                return this.poderCalorificoField;
            }
            set {
                this.poderCalorificoField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")]
    public partial class DatosRepercusionType {
        
        private string rEP_TipDocumentoIdentField;
        
        private string rEP_NUMDocumentoIdentField;
        
        private string rEP_RazonSocialField;

        public string REP_TipDocumentoIdent {
            get {
                return this.rEP_TipDocumentoIdentField;
            }
            set {
                this.rEP_TipDocumentoIdentField = value;
            }
        }

        public string REP_NUMDocumentoIdent {
            get {
                return this.rEP_NUMDocumentoIdentField;
            }
            set {
                this.rEP_NUMDocumentoIdentField = value;
            }
        }

        public string REP_RazonSocial {
            get {
                return this.rEP_RazonSocialField;
            }
            set {
                this.rEP_RazonSocialField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")]
    public partial class DatosOrigenDestinoType {
        
        private string oD_TipDocumentoIdentField;
        
        private string oD_NUMDocumentoIdentField;
        
        private string oD_RazonSocialField;
        
        private string oD_SYNOLOR_SeedField;

        public string OD_TipDocumentoIdent {
            get {
                return this.oD_TipDocumentoIdentField;
            }
            set {
                this.oD_TipDocumentoIdentField = value;
            }
        }

        public string OD_NUMDocumentoIdent {
            get {
                return this.oD_NUMDocumentoIdentField;
            }
            set {
                this.oD_NUMDocumentoIdentField = value;
            }
        }

        public string OD_RazonSocial {
            get {
                return this.oD_RazonSocialField;
            }
            set {
                this.oD_RazonSocialField = value;
            }
        }

        public string OD_SYNOLOR_Seed {
            get {
                return this.oD_SYNOLOR_SeedField;
            }
            set {
                this.oD_SYNOLOR_SeedField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")]
    public partial class DatosJustificanteType {
        
        private string tipoJustificanteField;
        
        private string numJustificanteField;

        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public string TipoJustificante {
            get {
                return this.tipoJustificanteField;
            }
            set {
                this.tipoJustificanteField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public string NumJustificante {
            get {
                return this.numJustificanteField;
            }
            set {
                this.numJustificanteField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")]
    public partial class DatosOpeTransformacionType {
        
        private string tipoOpTransformacionField;
        
        private string numOpTransformacionField;
        
        private string uniProcFracDescripcionField;
        
        private string uniProcFracCodigoField;

        public string TipoOpTransformacion {
            get {
                return this.tipoOpTransformacionField;
            }
            set {
                this.tipoOpTransformacionField = value;
            }
        }

        public string NumOpTransformacion {
            get {
                return this.numOpTransformacionField;
            }
            set {
                this.numOpTransformacionField = value;
            }
        }

        public string UniProcFracDescripcion {
            get {
                return this.uniProcFracDescripcionField;
            }
            set {
                this.uniProcFracDescripcionField = value;
            }
        }

        public string UniProcFracCodigo {
            get {
                return this.uniProcFracCodigoField;
            }
            set {
                this.uniProcFracCodigoField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")]
    public partial class DatosMovimientoType {
        
        private string tipoMovimientoField;
        
        private string diferenciasDeMenosField;
        
        private string regimenField;

        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public string TipoMovimiento {
            get {
                return this.tipoMovimientoField;
            }
            set {
                this.tipoMovimientoField = value;
            }
        }

        public string DiferenciasDeMenos {
            get {
                return this.diferenciasDeMenosField;
            }
            set {
                this.diferenciasDeMenosField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public string Regimen {
            get {
                return this.regimenField;
            }
            set {
                this.regimenField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")]
    public partial class DatosFechaType {
        
        private System.DateTime fechaMovimientoField;
        
        private System.DateTime fechaRegistroContableField;
        
        private bool fechaRegistroContableFieldSpecified;

        [System.Xml.Serialization.XmlElementAttribute(DataType="date")]
        public System.DateTime FechaMovimiento {
            get {
                return this.fechaMovimientoField;
            }
            set {
                this.fechaMovimientoField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType="date")]
        public System.DateTime FechaRegistroContable {
            get {
                return this.fechaRegistroContableField;
            }
            set {
                this.fechaRegistroContableField = value;
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool FechaRegistroContableSpecified {
            get {
                return this.fechaRegistroContableFieldSpecified;
            }
            set {
                this.fechaRegistroContableFieldSpecified = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://sie.araba.eus/documentos/v1/consultas/hid/IESH2V1Sal.xsd")]
    public partial class AsientoCompletoSH2TyPe {
        
        private AsientoCompletoSH2TyPeDatosIdentificativosAsiento datosIdentificativosAsientoField;
        
        private DatosFechaType datosFechaField;
        
        private DatosMovimientoType datosMovimientoField;
        
        private DatosOpeTransformacionType datosOpeTransformacionField;
        
        private DatosJustificanteType datosJustificanteField;
        
        private DatosOrigenDestinoType datosOrigenDestinoField;
        
        private DatosRepercusionType datosRepercusionField;
        
        private DatosProductoTypeHidrocarburos datosProductoField;
        
        private string observacionesField;
        
        private AsientoCompletoSH2TyPeDatosPresentacion datosPresentacionField;

        public AsientoCompletoSH2TyPeDatosIdentificativosAsiento DatosIdentificativosAsiento {
            get {
                return this.datosIdentificativosAsientoField;
            }
            set {
                this.datosIdentificativosAsientoField = value;
            }
        }

        public DatosFechaType DatosFecha {
            get {
                return this.datosFechaField;
            }
            set {
                this.datosFechaField = value;
            }
        }

        public DatosMovimientoType DatosMovimiento {
            get {
                return this.datosMovimientoField;
            }
            set {
                this.datosMovimientoField = value;
            }
        }

        public DatosOpeTransformacionType DatosOpeTransformacion {
            get {
                return this.datosOpeTransformacionField;
            }
            set {
                this.datosOpeTransformacionField = value;
            }
        }

        public DatosJustificanteType DatosJustificante {
            get {
                return this.datosJustificanteField;
            }
            set {
                this.datosJustificanteField = value;
            }
        }

        public DatosOrigenDestinoType DatosOrigenDestino {
            get {
                return this.datosOrigenDestinoField;
            }
            set {
                this.datosOrigenDestinoField = value;
            }
        }

        public DatosRepercusionType DatosRepercusion {
            get {
                return this.datosRepercusionField;
            }
            set {
                this.datosRepercusionField = value;
            }
        }

        public DatosProductoTypeHidrocarburos DatosProducto {
            get {
                return this.datosProductoField;
            }
            set {
                this.datosProductoField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public string Observaciones {
            get {
                return this.observacionesField;
            }
            set {
                this.observacionesField = value;
            }
        }

        public AsientoCompletoSH2TyPeDatosPresentacion DatosPresentacion {
            get {
                return this.datosPresentacionField;
            }
            set {
                this.datosPresentacionField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="https://sie.araba.eus/documentos/v1/consultas/hid/IESH2V1Sal.xsd")]
    public partial class AsientoCompletoSH2TyPeDatosIdentificativosAsiento {
        
        private string numeroAsientoField;
        
        private string numReferenciaInternoField;
        
        private string numAsientoPrevioField;
        
        private string tipoAsientoField;
        
        private string motivoAnulacionField;

        public string NumeroAsiento {
            get {
                return this.numeroAsientoField;
            }
            set {
                this.numeroAsientoField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public string NumReferenciaInterno {
            get {
                return this.numReferenciaInternoField;
            }
            set {
                this.numReferenciaInternoField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public string NumAsientoPrevio {
            get {
                return this.numAsientoPrevioField;
            }
            set {
                this.numAsientoPrevioField = value;
            }
        }

        public string TipoAsiento {
            get {
                return this.tipoAsientoField;
            }
            set {
                this.tipoAsientoField = value;
            }
        }

        public string MotivoAnulacion {
            get {
                return this.motivoAnulacionField;
            }
            set {
                this.motivoAnulacionField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="https://sie.araba.eus/documentos/v1/consultas/hid/IESH2V1Sal.xsd")]
    public partial class AsientoCompletoSH2TyPeDatosPresentacion {
        
        private System.DateTime fechaPresentacionField;
        
        private string cSVField;

        public System.DateTime FechaPresentacion {
            get {
                return this.fechaPresentacionField;
            }
            set {
                this.fechaPresentacionField = value;
            }
        }

        public string CSV {
            get {
                return this.cSVField;
            }
            set {
                this.cSVField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")]
    public partial class CabeceraConsultaTypeResponse {
        
        private string identificadorMensajeField;
        
        private DatosEstablecimientoType datosEstablecimientoField;
        
        private System.DateTime fechaConsultaField;

        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public string IdentificadorMensaje {
            get {
                return this.identificadorMensajeField;
            }
            set {
                this.identificadorMensajeField = value;
            }
        }

        public DatosEstablecimientoType DatosEstablecimiento {
            get {
                return this.datosEstablecimientoField;
            }
            set {
                this.datosEstablecimientoField = value;
            }
        }

        public System.DateTime FechaConsulta {
            get {
                return this.fechaConsultaField;
            }
            set {
                this.fechaConsultaField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://sie.araba.eus/documentos/v1/consultas/hid/IESH2V1Sal.xsd")]
    public partial class IESH2V1Sal {
        
        private CabeceraConsultaTypeResponse cabeceraField;
        
        private IESH2V1SalCuerpo cuerpoField;
        
        private string idField;
        
        private string testField;

        public CabeceraConsultaTypeResponse Cabecera {
            get {
                return this.cabeceraField;
            }
            set {
                this.cabeceraField = value;
            }
        }

        public IESH2V1SalCuerpo Cuerpo {
            get {
                return this.cuerpoField;
            }
            set {
                this.cuerpoField = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string Id {
            get {
                return this.idField;
            }
            set {
                this.idField = value;
            }
        }

        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string Test {
            get {
                return this.testField;
            }
            set {
                this.testField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="https://sie.araba.eus/documentos/v1/consultas/hid/IESH2V1Sal.xsd")]
    public partial class IESH2V1SalCuerpo {
        
        private AsientoCompletoSH2TyPe[] asientoField;
        
        private IESH2V1SalCuerpoPaginacion paginacionField;

        [System.Xml.Serialization.XmlElementAttribute("Asiento")]
        public AsientoCompletoSH2TyPe[] Asiento {
            get {
                return this.asientoField;
            }
            set {
                this.asientoField = value;
            }
        }

        public IESH2V1SalCuerpoPaginacion Paginacion {
            get {
                return this.paginacionField;
            }
            set {
                this.paginacionField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="https://sie.araba.eus/documentos/v1/consultas/hid/IESH2V1Sal.xsd")]
    public partial class IESH2V1SalCuerpoPaginacion {
        
        private decimal paginaActualField;
        
        private string existenMasRegistrosField;

        public decimal PaginaActual {
            get {
                return this.paginaActualField;
            }
            set {
                this.paginaActualField = value;
            }
        }

        public string ExistenMasRegistros {
            get {
                return this.existenMasRegistrosField;
            }
            set {
                this.existenMasRegistrosField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://sie.araba.eus/documentos/v1/consultas/hid/IESH2V1.wsdl")]
    public partial class IESH2V1SalType {
        
        private object itemField;

        [System.Xml.Serialization.XmlElementAttribute("IESH2V1Sal", typeof(IESH2V1Sal), Namespace="https://sie.araba.eus/documentos/v1/consultas/hid/IESH2V1Sal.xsd")]
        [System.Xml.Serialization.XmlElementAttribute("ErrorSalida", typeof(MensajeError), Namespace="https://sie.araba.eus/documentos/v1/comun/Error.xsd")]
        public object Item {
            get {
                return this.itemField;
            }
            set {
                this.itemField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")]
    public partial class CuerpoConsultaTyPe {
        
        private CuerpoConsultaTyPeClavePaginacion clavePaginacionField;
        
        private CuerpoConsultaTyPeFiltro filtroField;

        public CuerpoConsultaTyPeClavePaginacion ClavePaginacion {
            get {
                return this.clavePaginacionField;
            }
            set {
                this.clavePaginacionField = value;
            }
        }

        public CuerpoConsultaTyPeFiltro Filtro {
            get {
                return this.filtroField;
            }
            set {
                this.filtroField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")]
    public partial class CuerpoConsultaTyPeClavePaginacion {
        
        private decimal paginaField;

        public decimal Pagina {
            get {
                return this.paginaField;
            }
            set {
                this.paginaField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")]
    public partial class CuerpoConsultaTyPeFiltro {
        
        private CuerpoConsultaTyPeFiltroDatosProductoConsulta datosProductoConsultaField;
        
        private CuerpoConsultaTyPeFiltroDatosMovimiento datosMovimientoField;
        
        private CuerpoConsultaTyPeFiltroDatosJustificante datosJustificanteField;
        
        private CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento datosIdentificativosAsientoField;
        
        private CuerpoConsultaTyPeFiltroFiltroFecha filtroFechaField;

        public CuerpoConsultaTyPeFiltroDatosProductoConsulta DatosProductoConsulta {
            get {
                return this.datosProductoConsultaField;
            }
            set {
                this.datosProductoConsultaField = value;
            }
        }

        public CuerpoConsultaTyPeFiltroDatosMovimiento DatosMovimiento {
            get {
                return this.datosMovimientoField;
            }
            set {
                this.datosMovimientoField = value;
            }
        }

        public CuerpoConsultaTyPeFiltroDatosJustificante DatosJustificante {
            get {
                return this.datosJustificanteField;
            }
            set {
                this.datosJustificanteField = value;
            }
        }

        public CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento DatosIdentificativosAsiento {
            get {
                return this.datosIdentificativosAsientoField;
            }
            set {
                this.datosIdentificativosAsientoField = value;
            }
        }

        public CuerpoConsultaTyPeFiltroFiltroFecha FiltroFecha {
            get {
                return this.filtroFechaField;
            }
            set {
                this.filtroFechaField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")]
    public partial class CuerpoConsultaTyPeFiltroDatosProductoConsulta {
        
        private string epigrafeFiscalField;
        
        private string codigoEpigrafeField;
        
        private string codigoNCField;
        
        private string claveField;
        
        private string refProductoField;

        public string EpigrafeFiscal {
            get {
                return this.epigrafeFiscalField;
            }
            set {
                this.epigrafeFiscalField = value;
            }
        }

        public string CodigoEpigrafe {
            get {
                return this.codigoEpigrafeField;
            }
            set {
                this.codigoEpigrafeField = value;
            }
        }

        public string CodigoNC {
            get {
                return this.codigoNCField;
            }
            set {
                this.codigoNCField = value;
            }
        }

        public string Clave {
            get {
                return this.claveField;
            }
            set {
                this.claveField = value;
            }
        }

        public string RefProducto {
            get {
                return this.refProductoField;
            }
            set {
                this.refProductoField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")]
    public partial class CuerpoConsultaTyPeFiltroDatosMovimiento {
        
        private string tipoMovimientoField;

        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public string TipoMovimiento {
            get {
                return this.tipoMovimientoField;
            }
            set {
                this.tipoMovimientoField = value;
            }
        }
    }
}
