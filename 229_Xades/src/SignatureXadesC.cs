/*
 * Produces a XAdES-C level signature by first building a XAdES-T signature on the same
 * XmlDocument. Only if that step reports success does it add complete certificate references and
 * complete revocation references. The certificates gathered by CompleteCertificateRefs feed
 * CompleteRevocationRefs, and the resulting certificate, CRL and OCSP lists are kept for callers
 * through the getters. The three constructors differ only in how the signing certificate is
 * supplied and otherwise follow the same steps. Correcto reports whether the whole chain
 * succeeded.
 */
using System;
using System.Collections.Generic;
using System.Xml;
using Org.BouncyCastle.X509;
using Org.BouncyCastle.Ocsp;
using System.Security.Cryptography.X509Certificates;

namespace Xades
{
    class SignatureXadesC
    {
        /// <summary>
        /// The three lists start empty in every constructor, so the getters return empty lists
        /// rather than null when the XAdES-T step fails.
        /// </summary>
        private List<X509Certificate2> listaCertificados;
        private List<X509Crl> listaCRL;
        private List<OcspResp> listaOCSP;

        /// <summary>
        /// Backing field for Correcto; it stays false until a constructor sets it.
        /// </summary>
        private bool correcto;
        #region CONSTRUCTORES

        public SignatureXadesC(XmlDocument xmlDoc, string uriDoc, string role, string urlTSA, string user, string password, bool detached, string aplicacion)
        {
            listaCertificados = new List<X509Certificate2>();
            listaCRL = new List<X509Crl>();
            listaOCSP = new List<OcspResp>();

            try
            {
                // All changes are made to xmlDoc in place; this variant passes no certificate down
                // the chain.
                SignatureXadesT sigT = new SignatureXadesT(xmlDoc, uriDoc, role, urlTSA, user, password, detached, aplicacion);
                // SignatureXadesT can also end with Correcto false without throwing, when it
                // absorbs its one expected error, so this check covers both cases.
                if (sigT.Correcto == false)
                {
                    this.Correcto = false;
                }
                else
                {
                    // Añadir Completecertificate ref

                    CompleteCertificateRefs cCertificateRefs = new CompleteCertificateRefs(xmlDoc);
                    // Certificates must be collected before the revocation references are built,
                    // because CompleteRevocationRefs receives this list.
                    this.listaCertificados = cCertificateRefs.GetCertificatesList();
                    CompleteRevocationRefs cRevocationRefs = new CompleteRevocationRefs(xmlDoc,listaCertificados);
                    this.listaCRL = cRevocationRefs.GetCRLList();
                    this.listaOCSP = cRevocationRefs.GetOCSPList();

                    this.Correcto = true;
                }
            }
            catch (Exception ex)
            {
                // Exceptions from any step reach the caller, and the object is not returned in
                // that case.
                throw ex;
            }
        }

        /// <summary>
        /// Same steps as the first constructor, with the signing certificate passed in as an
        /// X509Certificate2.
        /// </summary>
        public SignatureXadesC(XmlDocument xmlDoc, string uriDoc, string role, string urlTSA, string user, string password, bool detached, X509Certificate2 certificado, string aplicacion)
        {
            listaCertificados = new List<X509Certificate2>();
            listaCRL = new List<X509Crl>();
            listaOCSP = new List<OcspResp>();
            try
            {
                SignatureXadesT sigT = new SignatureXadesT(xmlDoc, uriDoc, role, urlTSA, user, password, detached, certificado, aplicacion);
                if (sigT.Correcto == false)
                {
                    this.Correcto = false;
                }
                else
                {
                    // Añadir Completecertificate ref

                    CompleteCertificateRefs cCertificateRefs = new CompleteCertificateRefs(xmlDoc);
                    this.listaCertificados = cCertificateRefs.GetCertificatesList();
                    CompleteRevocationRefs cRevocationRefs = new CompleteRevocationRefs(xmlDoc,listaCertificados);
                    this.listaCRL = cRevocationRefs.GetCRLList();
                    this.listaOCSP = cRevocationRefs.GetOCSPList();

                    this.Correcto = true;
                }
            }
            catch (Exception ex)
            {
                throw ex;
            }


        }

        /// <summary>
        /// Same steps again, with the certificate given by a location and its password, both handed
        /// to SignatureXadesT.
        /// </summary>
        public SignatureXadesC(XmlDocument xmlDoc, string uriDoc, string role, string urlTSA, string user, string password, bool detached, string uriCertificate, string passwordCertificate, string aplicacion)
        {
            listaCertificados = new List<X509Certificate2>();
            listaCRL = new List<X509Crl>();
            listaOCSP = new List<OcspResp>();
            try
            {
                SignatureXadesT sigT = new SignatureXadesT(xmlDoc, uriDoc, role, urlTSA, user, password, detached, uriCertificate, passwordCertificate, aplicacion);
                if (sigT.Correcto == false)
                {
                    this.Correcto = false;
                }
                else
                {
                    // Añadir Completecertificate ref

                    CompleteCertificateRefs cCertificateRefs = new CompleteCertificateRefs(xmlDoc);
                    this.listaCertificados = cCertificateRefs.GetCertificatesList();
                    CompleteRevocationRefs cRevocationRefs = new CompleteRevocationRefs(xmlDoc,listaCertificados);
                    this.listaCRL = cRevocationRefs.GetCRLList();
                    this.listaOCSP = cRevocationRefs.GetOCSPList();

                    this.Correcto = true;
                }
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }

        #endregion

        /// <summary>
        /// Obtener Lista de certificados
        /// </summary>
        /// <returns>Lista de certificados</returns>
        public List<X509Certificate2> GetCertificatesList()
        {
            // Returns the field itself, so changes the caller makes to the list show up in this
            // object.
            return this.listaCertificados;
        }

        /// <summary>
        /// Obtener Lista de CRL
        /// </summary>
        /// <returns>Lista de CRLs</returns>
        public List<X509Crl> GetCRLList()
        {
            return this.listaCRL;
        }

        /// <summary>
        /// Obtener Lista de OCSP
        /// </summary>
        /// <returns>Lista de OCSP</returns>
        public List<OcspResp> GetOCSPList()
        {
            return this.listaOCSP;
        }

        /// <summary>
        /// Publicly settable; the constructors set it true only after all references have been
        /// added.
        /// </summary>
        public bool Correcto
        {
            get
            {
                return correcto;
            }
            set
            {
                correcto = value;
            }
        }
    }
}
