/*
 * Adds a step on top of a SignatureXadesC pass over the same XmlDocument. Each constructor passes
 * its arguments to the matching SignatureXadesC constructor. Only if that pass reports Correcto
 * does it copy out the pass's certificate, CRL and OCSP lists and then construct a
 * SigAndRefsTimeStamp with the same document, TSA URL and credentials. The three overloads differ
 * only in how the signing certificate is supplied: not at all, as an X509Certificate2, or as a URI
 * with its password. Correcto and the three getters expose the outcome once construction returns.
 */
using System;
using System.Collections.Generic;
using System.Management;
using System.Security.Cryptography.Pkcs;
using System.Security.Cryptography.X509Certificates;
using System.Security.Cryptography.Xml;
using System.Xml;
using Org.BouncyCastle.Asn1;
using Org.BouncyCastle.Asn1.Ocsp;
using Org.BouncyCastle.Asn1.X509;
using Org.BouncyCastle.Crypto;
using Org.BouncyCastle.Ocsp;
using Org.BouncyCastle.X509;
using Org.BouncyCastle.Math;
using System.Security.Cryptography;

namespace Xades
{
    class SignatureXadesX
    {
        /// <summary>
        /// Filled from the SignatureXadesC pass; stays the empty list created in the constructor
        /// when that pass reports failure.
        /// </summary>
        private List<X509Certificate2> listaCertificados;
        private List<X509Crl> listaCRL;
        private List<OcspResp> listaOCSP;
        /// <summary>
        /// Backing field for Correcto; it becomes true only after both steps finish without an
        /// exception.
        /// </summary>
        private bool correcto;

        /// <summary>
        /// No certificate argument is passed, so certificate selection is left entirely to
        /// SignatureXadesC.
        /// </summary>
        public SignatureXadesX(XmlDocument xmlDoc, string uriDoc, string role, string urlTSA, string user, string password, bool dechated, string aplicacion)
        {
            // The lists are created before the try block, so a failed first pass still leaves the
            // getters returning empty lists rather than null.
            listaCertificados = new List<X509Certificate2>();
            listaCRL = new List<X509Crl>();
            listaOCSP = new List<OcspResp>();

            try
            {
                SignatureXadesC signatureXadesC = new SignatureXadesC(xmlDoc, uriDoc, role, urlTSA, user, password, dechated, aplicacion);

                if (!signatureXadesC.Correcto)
                {
                    Correcto = false;
                }
                else
                {
                    listaCertificados = signatureXadesC.GetCertificatesList();
                    listaCRL = signatureXadesC.GetCRLList();
                    listaOCSP = signatureXadesC.GetOCSPList();
                    // Runs only after a successful first pass, on the same XmlDocument instance.
                    // If it throws, the exception leaves the constructor and Correcto is never set
                    // to true.
                    SigAndRefsTimeStamp sigAndRefsTimeStamp = new SigAndRefsTimeStamp(xmlDoc, urlTSA, user, password);

                    Correcto = true;
                }

            }
            catch (Exception ex)
            {
                // Any exception from either step reaches the caller, so no instance exists to
                // query afterwards.
                throw ex;
            }
        }

        /// <summary>
        /// Same steps as the first overload, passing the given certificate through to
        /// SignatureXadesC.
        /// </summary>
        public SignatureXadesX(XmlDocument xmlDoc, string uriDoc, string role, string urlTSA, string user, string password, bool dechated, X509Certificate2 certificado, string aplicacion)
        {
            listaCertificados = new List<X509Certificate2>();
            listaCRL = new List<X509Crl>();
            listaOCSP = new List<OcspResp>();

            try
            {
                SignatureXadesC signatureXadesC = new SignatureXadesC(xmlDoc, uriDoc, role, urlTSA, user, password, dechated, certificado, aplicacion);

                if (!signatureXadesC.Correcto)
                {
                    Correcto = false;
                }
                else
                {
                    listaCertificados = signatureXadesC.GetCertificatesList();
                    listaCRL = signatureXadesC.GetCRLList();
                    listaOCSP = signatureXadesC.GetOCSPList();
                    SigAndRefsTimeStamp sigAndRefsTimeStamp = new SigAndRefsTimeStamp(xmlDoc, urlTSA, user, password);

                    Correcto = true;
                }

            }
            catch (Exception ex)
            {
                throw ex;
            }

        }

        /// <summary>
        /// Same steps again, passing the certificate URI and its password through to
        /// SignatureXadesC.
        /// </summary>
        public SignatureXadesX(XmlDocument xmlDoc, string uriDoc, string role, string urlTSA, string user, string password, bool dechated, string uriCertificate, string passwordCertificate, string aplicacion)
        {
            listaCertificados = new List<X509Certificate2>();
            listaCRL = new List<X509Crl>();
            listaOCSP = new List<OcspResp>();

            try
            {
                SignatureXadesC signatureXadesC = new SignatureXadesC(xmlDoc, uriDoc, role, urlTSA, user, password, dechated, uriCertificate, passwordCertificate, aplicacion);

                if (!signatureXadesC.Correcto)
                {
                    Correcto = false;
                }
                else
                {
                    listaCertificados = signatureXadesC.GetCertificatesList();
                    listaCRL = signatureXadesC.GetCRLList();
                    listaOCSP = signatureXadesC.GetOCSPList();
                    SigAndRefsTimeStamp sigAndRefsTimeStamp = new SigAndRefsTimeStamp(xmlDoc, urlTSA, user, password);

                    Correcto = true;
                }

            }
            catch (Exception ex)
            {
                throw ex;
            }


        }

        /// <summary>
        /// Returns the stored list reference itself, so changes made by a caller are seen by later
        /// calls.
        /// </summary>
        public List<X509Certificate2> GetCertificatesList()
        {
            return listaCertificados;
        }

        public List<X509Crl> GetCRLList()
        {
            return listaCRL;
        }

        public List<OcspResp> GetOCSPList()
        {
            return listaOCSP;
        }


        /// <summary>
        /// Read after construction; false means the SignatureXadesC pass reported failure and the
        /// timestamp step was skipped.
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
