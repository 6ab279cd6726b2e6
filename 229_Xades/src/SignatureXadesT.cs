/*
 * Produces a XAdES-T level signature. It first builds a XAdES-EPES signature on the given
 * XmlDocument through SignatureXadesEpes. If that reports success, it adds an UnsignedProperties
 * container and then a SignatureTimeStamp inside it. The order matters, because SignatureTimeStamp
 * looks for the UnsignedSignatureProperties element that UnsignedProperties creates. The three
 * constructors differ only in how the signing certificate is given.
 */
using System;
using System.Security.Cryptography.X509Certificates;
using System.Xml;
using Org.BouncyCastle.Utilities.Encoders;

namespace Xades
{
    class SignatureXadesT
    {
        /// <summary>
        /// Defaults to false, which is the value Correcto reports when the absorbed exception below
        /// stops a constructor early.
        /// </summary>
        private bool correcto;

        #region CONSTRUCTORES
        public SignatureXadesT(XmlDocument xmlDoc, string uriDoc, string role, string urlTSA, string user, string password, bool detached, string aplicacion)
        {

            try
            {
                SignatureXadesEpes sigEpes = new SignatureXadesEpes(xmlDoc, uriDoc, role, detached, aplicacion);
                if (!sigEpes.Correcto)
                {
                    this.Correcto = false;
                }
                else
                {
                    //Añadir UnsignetProperties 
                    UnsignedProperties up = new UnsignedProperties(xmlDoc, urlTSA);
                    // Reached only after the EPES signature exists, so the time stamp is computed
                    // over the SignatureValue it wrote; user and password are passed on to the
                    // time-stamping request.
                    SignatureTimeStamp sts = new SignatureTimeStamp(xmlDoc, urlTSA, user, password);

                    this.Correcto = true;
                }
            }
            catch (Exception ex)
            {
                // An exception whose message equals Consts.ErrorNotIsFactOffice is absorbed,
                // leaving Correcto false; every other exception is rethrown.
                if (!ex.Message.Equals(Consts.ErrorNotIsFactOffice))
                {
                    throw ex;
                }
            }
        }

        public SignatureXadesT(XmlDocument xmlDoc, string uriDoc, string role, string urlTSA, string user, string password, bool detached, X509Certificate2 certificado, string aplicacion)
        {

            try
            {
                // Same steps, with the signing certificate passed in directly.
                SignatureXadesEpes sigEpes = new SignatureXadesEpes(xmlDoc, uriDoc, role, detached, certificado, aplicacion);
                if (!sigEpes.Correcto)
                {
                    this.Correcto = false;
                }
                else
                {
                    //Añadir UnsignetProperties 
                    UnsignedProperties up = new UnsignedProperties(xmlDoc, urlTSA);
                    SignatureTimeStamp sts = new SignatureTimeStamp(xmlDoc, urlTSA, user, password);

                    this.Correcto = true;
                }
            }
            catch (Exception ex)
            {
                if (!ex.Message.Equals(Consts.ErrorNotIsFactOffice))
                {
                    throw ex;
                }
            }
        }

        public SignatureXadesT(XmlDocument xmlDoc, string uriDoc, string role, string urlTSA, string user, string password, bool detached, string uriCertificate, string passwordCertificate, string aplicacion)
        {
            try
            {
                // Same steps, with the certificate given by a location and its password.
                SignatureXadesEpes sigEpes = new SignatureXadesEpes(xmlDoc, uriDoc, role, detached, uriCertificate, passwordCertificate, aplicacion);
                if (!sigEpes.Correcto)
                {
                    this.Correcto = false;
                }
                else
                {
                    //Añadir UnsignetProperties 
                    UnsignedProperties up = new UnsignedProperties(xmlDoc, urlTSA);
                    SignatureTimeStamp sts = new SignatureTimeStamp(xmlDoc, urlTSA, user, password);

                    this.Correcto = true;
                }
            }
            catch (Exception ex)
            {
                if (!ex.Message.Equals(Consts.ErrorNotIsFactOffice))
                {
                    throw ex;
                }
            }
        }
        #endregion
       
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
